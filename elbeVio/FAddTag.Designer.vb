<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FAddTag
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FAddTag))
        Me.FTagList = New System.Windows.Forms.CheckedListBox()
        Me.FBStorno = New System.Windows.Forms.Button()
        Me.FBOK = New System.Windows.Forms.Button()
        Me.FOK = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'FTagList
        '
        Me.FTagList.CheckOnClick = True
        Me.FTagList.FormattingEnabled = True
        Me.FTagList.Location = New System.Drawing.Point(12, 12)
        Me.FTagList.Name = "FTagList"
        Me.FTagList.Size = New System.Drawing.Size(419, 289)
        Me.FTagList.TabIndex = 0
        '
        'FBStorno
        '
        Me.FBStorno.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.FBStorno.Location = New System.Drawing.Point(284, 317)
        Me.FBStorno.Name = "FBStorno"
        Me.FBStorno.Size = New System.Drawing.Size(71, 23)
        Me.FBStorno.TabIndex = 7
        Me.FBStorno.Tag = "GLO00004"
        Me.FBStorno.Text = "_Zavřít"
        Me.FBStorno.UseVisualStyleBackColor = True
        '
        'FBOK
        '
        Me.FBOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.FBOK.Location = New System.Drawing.Point(360, 317)
        Me.FBOK.Name = "FBOK"
        Me.FBOK.Size = New System.Drawing.Size(71, 23)
        Me.FBOK.TabIndex = 6
        Me.FBOK.Tag = "EDR00033"
        Me.FBOK.Text = "_Vložit"
        Me.FBOK.UseVisualStyleBackColor = True
        '
        'FOK
        '
        Me.FOK.AutoSize = True
        Me.FOK.Location = New System.Drawing.Point(13, 322)
        Me.FOK.Name = "FOK"
        Me.FOK.Size = New System.Drawing.Size(15, 14)
        Me.FOK.TabIndex = 8
        Me.FOK.UseVisualStyleBackColor = True
        Me.FOK.Visible = False
        '
        'FAddTag
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(443, 352)
        Me.Controls.Add(Me.FOK)
        Me.Controls.Add(Me.FBStorno)
        Me.Controls.Add(Me.FBOK)
        Me.Controls.Add(Me.FTagList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FAddTag"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "ADT00000"
        Me.Text = "_Vložení štítku"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FTagList As System.Windows.Forms.CheckedListBox
    Friend WithEvents FBStorno As System.Windows.Forms.Button
    Friend WithEvents FBOK As System.Windows.Forms.Button
    Friend WithEvents FOK As System.Windows.Forms.CheckBox
End Class
