<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FAdmin
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Button_AgreePictures = New System.Windows.Forms.Button()
        Me.FBLoadRecipePacks = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Button_AgreePictures
        '
        Me.Button_AgreePictures.Location = New System.Drawing.Point(12, 12)
        Me.Button_AgreePictures.Name = "Button_AgreePictures"
        Me.Button_AgreePictures.Size = New System.Drawing.Size(220, 27)
        Me.Button_AgreePictures.TabIndex = 0
        Me.Button_AgreePictures.Tag = "ADM00002"
        Me.Button_AgreePictures.Text = "_Schválení obrázků receptů"
        Me.Button_AgreePictures.UseVisualStyleBackColor = True
        '
        'FBLoadRecipePacks
        '
        Me.FBLoadRecipePacks.Location = New System.Drawing.Point(12, 45)
        Me.FBLoadRecipePacks.Name = "FBLoadRecipePacks"
        Me.FBLoadRecipePacks.Size = New System.Drawing.Size(220, 27)
        Me.FBLoadRecipePacks.TabIndex = 1
        Me.FBLoadRecipePacks.Tag = "ADM00003"
        Me.FBLoadRecipePacks.Text = "_Načtení zaslaných balíčků"
        Me.FBLoadRecipePacks.UseVisualStyleBackColor = True
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Cancel_Button.Location = New System.Drawing.Point(165, 84)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 2
        Me.Cancel_Button.Tag = "GLO00002"
        Me.Cancel_Button.Text = "_Zavřít"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'FAdmin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(244, 119)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.FBLoadRecipePacks)
        Me.Controls.Add(Me.Button_AgreePictures)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FAdmin"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "ADM00001"
        Me.Text = "_Administrace"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button_AgreePictures As System.Windows.Forms.Button
    Friend WithEvents FBLoadRecipePacks As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

End Class
