<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FAddCallendar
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FAddCallendar))
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Date_Datum = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.RadioButton_Snidane = New System.Windows.Forms.RadioButton
        Me.RadioButton_Obed = New System.Windows.Forms.RadioButton
        Me.RadioButton_Vecere = New System.Windows.Forms.RadioButton
        Me.ListBox_Recipes = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Text_ID = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Cancel_Button.Location = New System.Drawing.Point(261, 167)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 16
        Me.Cancel_Button.Tag = "GLO00020"
        Me.Cancel_Button.Text = "_Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.OK_Button.Location = New System.Drawing.Point(334, 167)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 15
        Me.OK_Button.Tag = "GLO00001"
        Me.OK_Button.Text = "_OK"
        Me.OK_Button.UseVisualStyleBackColor = True
        '
        'Date_Datum
        '
        Me.Date_Datum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Date_Datum.Location = New System.Drawing.Point(85, 15)
        Me.Date_Datum.Name = "Date_Datum"
        Me.Date_Datum.Size = New System.Drawing.Size(96, 20)
        Me.Date_Datum.TabIndex = 17
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 18
        Me.Label1.Tag = "CAL00021"
        Me.Label1.Text = "_Datum:"
        '
        'RadioButton_Snidane
        '
        Me.RadioButton_Snidane.AutoSize = True
        Me.RadioButton_Snidane.Checked = True
        Me.RadioButton_Snidane.Location = New System.Drawing.Point(16, 49)
        Me.RadioButton_Snidane.Name = "RadioButton_Snidane"
        Me.RadioButton_Snidane.Size = New System.Drawing.Size(72, 17)
        Me.RadioButton_Snidane.TabIndex = 19
        Me.RadioButton_Snidane.TabStop = True
        Me.RadioButton_Snidane.Tag = "CAL00022"
        Me.RadioButton_Snidane.Text = "_Snídaně"
        Me.RadioButton_Snidane.UseVisualStyleBackColor = True
        '
        'RadioButton_Obed
        '
        Me.RadioButton_Obed.AutoSize = True
        Me.RadioButton_Obed.Location = New System.Drawing.Point(136, 49)
        Me.RadioButton_Obed.Name = "RadioButton_Obed"
        Me.RadioButton_Obed.Size = New System.Drawing.Size(57, 17)
        Me.RadioButton_Obed.TabIndex = 20
        Me.RadioButton_Obed.TabStop = True
        Me.RadioButton_Obed.Tag = "CAL00023"
        Me.RadioButton_Obed.Text = "_Oběd"
        Me.RadioButton_Obed.UseVisualStyleBackColor = True
        '
        'RadioButton_Vecere
        '
        Me.RadioButton_Vecere.AutoSize = True
        Me.RadioButton_Vecere.Location = New System.Drawing.Point(249, 49)
        Me.RadioButton_Vecere.Name = "RadioButton_Vecere"
        Me.RadioButton_Vecere.Size = New System.Drawing.Size(66, 17)
        Me.RadioButton_Vecere.TabIndex = 21
        Me.RadioButton_Vecere.TabStop = True
        Me.RadioButton_Vecere.Tag = "CAL00024"
        Me.RadioButton_Vecere.Text = "_Večeře"
        Me.RadioButton_Vecere.UseVisualStyleBackColor = True
        '
        'ListBox_Recipes
        '
        Me.ListBox_Recipes.FormattingEnabled = True
        Me.ListBox_Recipes.Location = New System.Drawing.Point(10, 96)
        Me.ListBox_Recipes.Name = "ListBox_Recipes"
        Me.ListBox_Recipes.Size = New System.Drawing.Size(391, 56)
        Me.ListBox_Recipes.TabIndex = 22
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 79)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 13)
        Me.Label2.TabIndex = 23
        Me.Label2.Tag = "CAL00025"
        Me.Label2.Text = "Recept(y):"
        '
        'Text_ID
        '
        Me.Text_ID.Location = New System.Drawing.Point(122, 175)
        Me.Text_ID.Name = "Text_ID"
        Me.Text_ID.Size = New System.Drawing.Size(34, 20)
        Me.Text_ID.TabIndex = 24
        Me.Text_ID.Visible = False
        '
        'FAddCallendar
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(413, 202)
        Me.Controls.Add(Me.Text_ID)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ListBox_Recipes)
        Me.Controls.Add(Me.RadioButton_Vecere)
        Me.Controls.Add(Me.RadioButton_Obed)
        Me.Controls.Add(Me.RadioButton_Snidane)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Date_Datum)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FAddCallendar"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "CAL00020"
        Me.Text = "_Pridani receptu(u) do kalendare"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Date_Datum As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RadioButton_Snidane As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Obed As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Vecere As System.Windows.Forms.RadioButton
    Friend WithEvents ListBox_Recipes As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Text_ID As System.Windows.Forms.TextBox

End Class
