<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FBMI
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FBMI))
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Text_PohlaviM = New System.Windows.Forms.RadioButton()
        Me.Text_PohlaviZ = New System.Windows.Forms.RadioButton()
        Me.Text_Vyska = New System.Windows.Forms.NumericUpDown()
        Me.Text_Hmotnost = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label_Riziko = New System.Windows.Forms.Label()
        Me.Label_Vaha = New System.Windows.Forms.Label()
        Me.Label_BMIIndex = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Text_Vyska, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Hmotnost, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Cancel_Button.Location = New System.Drawing.Point(406, 257)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 12
        Me.Cancel_Button.Tag = "GLO00002"
        Me.Cancel_Button.Text = "_Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Text_PohlaviM)
        Me.GroupBox1.Controls.Add(Me.Text_PohlaviZ)
        Me.GroupBox1.Controls.Add(Me.Text_Vyska)
        Me.GroupBox1.Controls.Add(Me.Text_Hmotnost)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(152, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(321, 112)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Tag = "BMI00002"
        Me.GroupBox1.Text = "_Vaše údaje:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(238, 59)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(21, 13)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "cm"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(238, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(19, 13)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "kg"
        '
        'Text_PohlaviM
        '
        Me.Text_PohlaviM.AutoSize = True
        Me.Text_PohlaviM.Location = New System.Drawing.Point(250, 82)
        Me.Text_PohlaviM.Name = "Text_PohlaviM"
        Me.Text_PohlaviM.Size = New System.Drawing.Size(50, 17)
        Me.Text_PohlaviM.TabIndex = 4
        Me.Text_PohlaviM.Tag = "BMI00007"
        Me.Text_PohlaviM.Text = "_muž"
        Me.Text_PohlaviM.UseVisualStyleBackColor = True
        '
        'Text_PohlaviZ
        '
        Me.Text_PohlaviZ.AutoSize = True
        Me.Text_PohlaviZ.Checked = True
        Me.Text_PohlaviZ.Location = New System.Drawing.Point(153, 82)
        Me.Text_PohlaviZ.Name = "Text_PohlaviZ"
        Me.Text_PohlaviZ.Size = New System.Drawing.Size(54, 17)
        Me.Text_PohlaviZ.TabIndex = 3
        Me.Text_PohlaviZ.TabStop = True
        Me.Text_PohlaviZ.Tag = "BMI00006"
        Me.Text_PohlaviZ.Text = "_žena"
        Me.Text_PohlaviZ.UseVisualStyleBackColor = True
        '
        'Text_Vyska
        '
        Me.Text_Vyska.Location = New System.Drawing.Point(166, 57)
        Me.Text_Vyska.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.Text_Vyska.Name = "Text_Vyska"
        Me.Text_Vyska.Size = New System.Drawing.Size(65, 20)
        Me.Text_Vyska.TabIndex = 2
        '
        'Text_Hmotnost
        '
        Me.Text_Hmotnost.Location = New System.Drawing.Point(166, 29)
        Me.Text_Hmotnost.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.Text_Hmotnost.Name = "Text_Hmotnost"
        Me.Text_Hmotnost.Size = New System.Drawing.Size(66, 20)
        Me.Text_Hmotnost.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(55, 85)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 19
        Me.Label3.Tag = "BMI00005"
        Me.Label3.Text = "_Pohlaví:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(55, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 18
        Me.Label2.Tag = "BMI00004"
        Me.Label2.Text = "_Výška:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(55, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 17
        Me.Label1.Tag = "BMI00003"
        Me.Label1.Text = "_Hmotnost:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label_Riziko)
        Me.GroupBox2.Controls.Add(Me.Label_Vaha)
        Me.GroupBox2.Controls.Add(Me.Label_BMIIndex)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Location = New System.Drawing.Point(152, 130)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(320, 121)
        Me.GroupBox2.TabIndex = 18
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Tag = "BMI00008"
        Me.GroupBox2.Text = "_Výsledek:"
        '
        'Label_Riziko
        '
        Me.Label_Riziko.AutoSize = True
        Me.Label_Riziko.Location = New System.Drawing.Point(212, 52)
        Me.Label_Riziko.Name = "Label_Riziko"
        Me.Label_Riziko.Size = New System.Drawing.Size(19, 13)
        Me.Label_Riziko.TabIndex = 5
        Me.Label_Riziko.Text = "...."
        '
        'Label_Vaha
        '
        Me.Label_Vaha.AutoSize = True
        Me.Label_Vaha.Location = New System.Drawing.Point(212, 80)
        Me.Label_Vaha.Name = "Label_Vaha"
        Me.Label_Vaha.Size = New System.Drawing.Size(19, 13)
        Me.Label_Vaha.TabIndex = 4
        Me.Label_Vaha.Text = "...."
        '
        'Label_BMIIndex
        '
        Me.Label_BMIIndex.AutoSize = True
        Me.Label_BMIIndex.Location = New System.Drawing.Point(212, 25)
        Me.Label_BMIIndex.Name = "Label_BMIIndex"
        Me.Label_BMIIndex.Size = New System.Drawing.Size(19, 13)
        Me.Label_BMIIndex.TabIndex = 3
        Me.Label_BMIIndex.Text = "...."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(57, 80)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(124, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Tag = "BMI00010"
        Me.Label8.Text = "_Vaše optimální váha je:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(57, 52)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(111, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Tag = "BMI00011"
        Me.Label7.Text = "_Patříte do kategorie:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(57, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(95, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Tag = "BMI00009"
        Me.Label6.Text = "_Váš index BMI je:"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.FBMI
        Me.PictureBox1.Location = New System.Drawing.Point(-5, -19)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(148, 320)
        Me.PictureBox1.TabIndex = 19
        Me.PictureBox1.TabStop = False
        '
        'FBMI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(485, 295)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FBMI"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "BMI00001"
        Me.Text = "_Index telesne hmostnosti (BMI)"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Text_Vyska, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Hmotnost, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Text_Vyska As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Hmotnost As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Text_PohlaviM As System.Windows.Forms.RadioButton
    Friend WithEvents Text_PohlaviZ As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label_Riziko As System.Windows.Forms.Label
    Friend WithEvents Label_Vaha As System.Windows.Forms.Label
    Friend WithEvents Label_BMIIndex As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

End Class
