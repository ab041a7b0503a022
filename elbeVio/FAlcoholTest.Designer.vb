<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FAlcoholTest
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
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Text_Hmotnost = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Text_PohlaviZ = New System.Windows.Forms.RadioButton()
        Me.Text_PohlaviM = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Text_Objem = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Text_Procenta = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Text_Doba = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label_Promile = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label_Hodiny = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.Text_Hmotnost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Objem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Procenta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Doba, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Cancel_Button.Location = New System.Drawing.Point(406, 330)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 12
        Me.Cancel_Button.Tag = "GLO00002"
        Me.Cancel_Button.Text = "_Zavřít"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Text_Hmotnost)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Text_PohlaviZ)
        Me.GroupBox1.Controls.Add(Me.Text_PohlaviM)
        Me.GroupBox1.Location = New System.Drawing.Point(152, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(321, 85)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Tag = "BMI00002"
        Me.GroupBox1.Text = "_Vaše údaje:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 10
        Me.Label1.Tag = "BMI00003"
        Me.Label1.Text = "_Hmotnost:"
        '
        'Text_Hmotnost
        '
        Me.Text_Hmotnost.Location = New System.Drawing.Point(166, 24)
        Me.Text_Hmotnost.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.Text_Hmotnost.Name = "Text_Hmotnost"
        Me.Text_Hmotnost.Size = New System.Drawing.Size(66, 20)
        Me.Text_Hmotnost.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(238, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "kg"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 12
        Me.Label3.Tag = "BMI00005"
        Me.Label3.Text = "_Pohlaví:"
        '
        'Text_PohlaviZ
        '
        Me.Text_PohlaviZ.AutoSize = True
        Me.Text_PohlaviZ.Checked = True
        Me.Text_PohlaviZ.Location = New System.Drawing.Point(166, 52)
        Me.Text_PohlaviZ.Name = "Text_PohlaviZ"
        Me.Text_PohlaviZ.TabIndex = 2
        Me.Text_PohlaviZ.TabStop = True
        Me.Text_PohlaviZ.Tag = "BMI00006"
        Me.Text_PohlaviZ.Text = "_žena"
        Me.Text_PohlaviZ.UseVisualStyleBackColor = True
        '
        'Text_PohlaviM
        '
        Me.Text_PohlaviM.AutoSize = True
        Me.Text_PohlaviM.Location = New System.Drawing.Point(250, 52)
        Me.Text_PohlaviM.Name = "Text_PohlaviM"
        Me.Text_PohlaviM.TabIndex = 3
        Me.Text_PohlaviM.Tag = "BMI00007"
        Me.Text_PohlaviM.Text = "_muž"
        Me.Text_PohlaviM.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Text_Objem)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Text_Procenta)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Text_Doba)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Location = New System.Drawing.Point(152, 103)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(321, 112)
        Me.GroupBox3.TabIndex = 18
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Tag = "ALC00002"
        Me.GroupBox3.Text = "_Vypité nápoje:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 10
        Me.Label2.Tag = "ALC00003"
        Me.Label2.Text = "_Objem nápojů:"
        '
        'Text_Objem
        '
        Me.Text_Objem.Location = New System.Drawing.Point(166, 24)
        Me.Text_Objem.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Objem.Name = "Text_Objem"
        Me.Text_Objem.Size = New System.Drawing.Size(66, 20)
        Me.Text_Objem.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(238, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "ml"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(15, 54)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 12
        Me.Label9.Tag = "ALC00004"
        Me.Label9.Text = "_Obsah alkoholu:"
        '
        'Text_Procenta
        '
        Me.Text_Procenta.DecimalPlaces = 1
        Me.Text_Procenta.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.Text_Procenta.Location = New System.Drawing.Point(166, 52)
        Me.Text_Procenta.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Text_Procenta.Name = "Text_Procenta"
        Me.Text_Procenta.Size = New System.Drawing.Size(66, 20)
        Me.Text_Procenta.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(238, 54)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "%"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(15, 82)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 14
        Me.Label11.Tag = "ALC00005"
        Me.Label11.Text = "_Doba od začátku pití:"
        '
        'Text_Doba
        '
        Me.Text_Doba.DecimalPlaces = 1
        Me.Text_Doba.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.Text_Doba.Location = New System.Drawing.Point(166, 80)
        Me.Text_Doba.Maximum = New Decimal(New Integer() {72, 0, 0, 0})
        Me.Text_Doba.Name = "Text_Doba"
        Me.Text_Doba.Size = New System.Drawing.Size(66, 20)
        Me.Text_Doba.TabIndex = 6
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(238, 82)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "h"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label_Promile)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label_Hodiny)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Location = New System.Drawing.Point(152, 221)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(321, 100)
        Me.GroupBox2.TabIndex = 19
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Tag = "BMI00008"
        Me.GroupBox2.Text = "_Výsledek:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 0
        Me.Label6.Tag = "ALC00006"
        Me.Label6.Text = "_Hladina alkoholu v krvi:"
        '
        'Label_Promile
        '
        Me.Label_Promile.AutoSize = True
        Me.Label_Promile.Location = New System.Drawing.Point(212, 25)
        Me.Label_Promile.Name = "Label_Promile"
        Me.Label_Promile.TabIndex = 1
        Me.Label_Promile.Text = "...."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(15, 50)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 2
        Me.Label7.Tag = "ALC00007"
        Me.Label7.Text = "_Alkohol odbouráte za:"
        '
        'Label_Hodiny
        '
        Me.Label_Hodiny.AutoSize = True
        Me.Label_Hodiny.Location = New System.Drawing.Point(212, 50)
        Me.Label_Hodiny.Name = "Label_Hodiny"
        Me.Label_Hodiny.TabIndex = 3
        Me.Label_Hodiny.Text = "...."
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(15, 75)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(295, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Tag = "ALC00008"
        Me.Label8.Text = "_Výsledek je jen orientační odhad."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.FAlcoholTest
        Me.PictureBox1.Location = New System.Drawing.Point(-5, -19)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(148, 390)
        Me.PictureBox1.TabIndex = 20
        Me.PictureBox1.TabStop = False
        '
        'FAlcoholTest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(485, 365)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FAlcoholTest"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "ALC00001"
        Me.Text = "_Alkohol test"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.Text_Hmotnost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Objem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Procenta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Doba, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Text_Hmotnost As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Text_PohlaviZ As System.Windows.Forms.RadioButton
    Friend WithEvents Text_PohlaviM As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Text_Objem As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Text_Procenta As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Text_Doba As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label_Promile As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label_Hodiny As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

End Class
