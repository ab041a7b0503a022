<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FEditField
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FEditField))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Text_Name = New System.Windows.Forms.TextBox()
        Me.Text_Owner = New System.Windows.Forms.ComboBox()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Check_IsNew = New System.Windows.Forms.CheckBox()
        Me.TextID = New System.Windows.Forms.TextBox()
        Me.TextDefItem = New System.Windows.Forms.TextBox()
        Me.TextOwnerName = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Tag = "EUF00002"
        Me.Label1.Text = "_Název:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Tag = "EUF00003"
        Me.Label2.Text = "_Nadřazený:"
        '
        'Text_Name
        '
        Me.Text_Name.Location = New System.Drawing.Point(140, 19)
        Me.Text_Name.MaxLength = 255
        Me.Text_Name.Name = "Text_Name"
        Me.Text_Name.Size = New System.Drawing.Size(310, 20)
        Me.Text_Name.TabIndex = 2
        '
        'Text_Owner
        '
        Me.Text_Owner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Text_Owner.FormattingEnabled = True
        Me.Text_Owner.Location = New System.Drawing.Point(140, 54)
        Me.Text_Owner.Name = "Text_Owner"
        Me.Text_Owner.Size = New System.Drawing.Size(309, 21)
        Me.Text_Owner.TabIndex = 3
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Cancel_Button.Location = New System.Drawing.Point(311, 103)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 6
        Me.Cancel_Button.Tag = "GLO00002"
        Me.Cancel_Button.Text = "_Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.OK_Button.Location = New System.Drawing.Point(384, 103)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 5
        Me.OK_Button.Tag = "GLO00001"
        Me.OK_Button.Text = "_OK"
        Me.OK_Button.UseVisualStyleBackColor = True
        '
        'Check_IsNew
        '
        Me.Check_IsNew.AutoSize = True
        Me.Check_IsNew.Location = New System.Drawing.Point(16, 97)
        Me.Check_IsNew.Name = "Check_IsNew"
        Me.Check_IsNew.Size = New System.Drawing.Size(93, 17)
        Me.Check_IsNew.TabIndex = 7
        Me.Check_IsNew.Text = "Check_IsNew"
        Me.Check_IsNew.UseVisualStyleBackColor = True
        Me.Check_IsNew.Visible = False
        '
        'TextID
        '
        Me.TextID.Location = New System.Drawing.Point(140, 97)
        Me.TextID.Name = "TextID"
        Me.TextID.Size = New System.Drawing.Size(152, 20)
        Me.TextID.TabIndex = 8
        Me.TextID.Visible = False
        '
        'TextDefItem
        '
        Me.TextDefItem.Location = New System.Drawing.Point(138, 117)
        Me.TextDefItem.Name = "TextDefItem"
        Me.TextDefItem.Size = New System.Drawing.Size(156, 20)
        Me.TextDefItem.TabIndex = 9
        Me.TextDefItem.Visible = False
        '
        'TextOwnerName
        '
        Me.TextOwnerName.Location = New System.Drawing.Point(32, 120)
        Me.TextOwnerName.Name = "TextOwnerName"
        Me.TextOwnerName.Size = New System.Drawing.Size(84, 20)
        Me.TextOwnerName.TabIndex = 10
        Me.TextOwnerName.Visible = False
        '
        'FEditField
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(463, 138)
        Me.Controls.Add(Me.TextOwnerName)
        Me.Controls.Add(Me.TextDefItem)
        Me.Controls.Add(Me.TextID)
        Me.Controls.Add(Me.Check_IsNew)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Text_Owner)
        Me.Controls.Add(Me.Text_Name)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FEditField"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "EUF00001"
        Me.Text = "_Definice uzivatelske polozky"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Text_Name As System.Windows.Forms.TextBox
    Friend WithEvents Text_Owner As System.Windows.Forms.ComboBox
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Check_IsNew As System.Windows.Forms.CheckBox
    Friend WithEvents TextID As System.Windows.Forms.TextBox
    Friend WithEvents TextDefItem As System.Windows.Forms.TextBox
    Friend WithEvents TextOwnerName As System.Windows.Forms.TextBox
End Class
