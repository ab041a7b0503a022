<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FEditNutrition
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FEditNutrition))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.FReturnID = New System.Windows.Forms.TextBox()
        Me.FEditID = New System.Windows.Forms.TextBox()
        Me.FBOK = New System.Windows.Forms.Button()
        Me.FBStorno = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.FFatValue = New System.Windows.Forms.NumericUpDown()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.FCarbohydrateValue = New System.Windows.Forms.NumericUpDown()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.FProteinValue = New System.Windows.Forms.NumericUpDown()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.FEnergyValue = New System.Windows.Forms.NumericUpDown()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FPieceOfValue = New System.Windows.Forms.NumericUpDown()
        Me.LabelX = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.FFatValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FCarbohydrateValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FProteinValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FEnergyValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FPieceOfValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(429, 272)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.FReturnID)
        Me.Panel1.Controls.Add(Me.FEditID)
        Me.Panel1.Controls.Add(Me.FBOK)
        Me.Panel1.Controls.Add(Me.FBStorno)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 235)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(423, 34)
        Me.Panel1.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(9, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(67, 23)
        Me.Button1.TabIndex = 24
        Me.Button1.Tag = "GLO00030"
        Me.Button1.Text = "_Smazat"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'FReturnID
        '
        Me.FReturnID.Location = New System.Drawing.Point(115, 13)
        Me.FReturnID.Name = "FReturnID"
        Me.FReturnID.Size = New System.Drawing.Size(71, 20)
        Me.FReturnID.TabIndex = 23
        Me.FReturnID.Visible = False
        '
        'FEditID
        '
        Me.FEditID.Location = New System.Drawing.Point(11, 9)
        Me.FEditID.Name = "FEditID"
        Me.FEditID.Size = New System.Drawing.Size(87, 20)
        Me.FEditID.TabIndex = 22
        Me.FEditID.Visible = False
        '
        'FBOK
        '
        Me.FBOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.FBOK.Location = New System.Drawing.Point(347, 3)
        Me.FBOK.Name = "FBOK"
        Me.FBOK.Size = New System.Drawing.Size(67, 23)
        Me.FBOK.TabIndex = 21
        Me.FBOK.Tag = "GLO00003"
        Me.FBOK.Text = "_Ok"
        Me.FBOK.UseVisualStyleBackColor = True
        '
        'FBStorno
        '
        Me.FBStorno.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.FBStorno.Location = New System.Drawing.Point(274, 3)
        Me.FBStorno.Name = "FBStorno"
        Me.FBStorno.Size = New System.Drawing.Size(67, 23)
        Me.FBStorno.TabIndex = 20
        Me.FBStorno.Tag = "GLO00004"
        Me.FBStorno.Text = "_Storno"
        Me.FBStorno.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.FPieceOfValue)
        Me.Panel2.Controls.Add(Me.LabelX)
        Me.Panel2.Controls.Add(Me.TextBox4)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(423, 226)
        Me.Panel2.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.FFatValue)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.FCarbohydrateValue)
        Me.GroupBox1.Controls.Add(Me.Label33)
        Me.GroupBox1.Controls.Add(Me.FProteinValue)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.FEnergyValue)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 55)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(402, 130)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Tag = "NUT00016"
        Me.GroupBox1.Text = "_Nutriční hodnoty"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(17, 25)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(115, 13)
        Me.Label18.TabIndex = 102
        Me.Label18.Tag = "EDR00075"
        Me.Label18.Text = "_Energetická hodnota:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(224, 25)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(18, 13)
        Me.Label19.TabIndex = 103
        Me.Label19.Text = "kJ"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(17, 51)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(60, 13)
        Me.Label28.TabIndex = 104
        Me.Label28.Tag = "EDR00083"
        Me.Label28.Text = "_Bílkoviny:"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(224, 51)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(13, 13)
        Me.Label32.TabIndex = 105
        Me.Label32.Text = "g"
        '
        'FFatValue
        '
        Me.FFatValue.DecimalPlaces = 2
        Me.FFatValue.Location = New System.Drawing.Point(150, 101)
        Me.FFatValue.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.FFatValue.Name = "FFatValue"
        Me.FFatValue.Size = New System.Drawing.Size(67, 20)
        Me.FFatValue.TabIndex = 5
        Me.FFatValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(17, 77)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(63, 13)
        Me.Label29.TabIndex = 106
        Me.Label29.Tag = "EDR00084"
        Me.Label29.Text = "_Sacharidy:"
        '
        'FCarbohydrateValue
        '
        Me.FCarbohydrateValue.DecimalPlaces = 2
        Me.FCarbohydrateValue.Location = New System.Drawing.Point(150, 75)
        Me.FCarbohydrateValue.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.FCarbohydrateValue.Name = "FCarbohydrateValue"
        Me.FCarbohydrateValue.Size = New System.Drawing.Size(67, 20)
        Me.FCarbohydrateValue.TabIndex = 4
        Me.FCarbohydrateValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(224, 77)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(13, 13)
        Me.Label33.TabIndex = 107
        Me.Label33.Text = "g"
        '
        'FProteinValue
        '
        Me.FProteinValue.DecimalPlaces = 2
        Me.FProteinValue.Location = New System.Drawing.Point(150, 49)
        Me.FProteinValue.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.FProteinValue.Name = "FProteinValue"
        Me.FProteinValue.Size = New System.Drawing.Size(67, 20)
        Me.FProteinValue.TabIndex = 3
        Me.FProteinValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(17, 103)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(40, 13)
        Me.Label30.TabIndex = 108
        Me.Label30.Tag = "EDR00085"
        Me.Label30.Text = "_Tuky:"
        '
        'FEnergyValue
        '
        Me.FEnergyValue.DecimalPlaces = 2
        Me.FEnergyValue.Location = New System.Drawing.Point(150, 23)
        Me.FEnergyValue.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.FEnergyValue.Name = "FEnergyValue"
        Me.FEnergyValue.Size = New System.Drawing.Size(67, 20)
        Me.FEnergyValue.TabIndex = 2
        Me.FEnergyValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(224, 103)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(13, 13)
        Me.Label34.TabIndex = 109
        Me.Label34.Text = "g"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(235, 198)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(13, 13)
        Me.Label3.TabIndex = 112
        Me.Label3.Text = "g"
        '
        'FPieceOfValue
        '
        Me.FPieceOfValue.DecimalPlaces = 2
        Me.FPieceOfValue.Location = New System.Drawing.Point(161, 196)
        Me.FPieceOfValue.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.FPieceOfValue.Name = "FPieceOfValue"
        Me.FPieceOfValue.Size = New System.Drawing.Size(67, 20)
        Me.FPieceOfValue.TabIndex = 3
        Me.FPieceOfValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX
        '
        Me.LabelX.AutoSize = True
        Me.LabelX.Location = New System.Drawing.Point(28, 198)
        Me.LabelX.Name = "LabelX"
        Me.LabelX.Size = New System.Drawing.Size(96, 13)
        Me.LabelX.TabIndex = 110
        Me.LabelX.Tag = "NUT00013"
        Me.LabelX.Text = "_Hmotnost 1 kusu:"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(98, 16)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(315, 20)
        Me.TextBox4.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 100
        Me.Label1.Tag = "EDR00027"
        Me.Label1.Text = "_Surovina:"
        '
        'FEditNutrition
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(429, 272)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FEditNutrition"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "NUT00002"
        Me.Text = "_Nutriční hodnoty"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.FFatValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FCarbohydrateValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FProteinValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FEnergyValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FPieceOfValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents FBStorno As System.Windows.Forms.Button
    Friend WithEvents FBOK As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FEditID As System.Windows.Forms.TextBox
    Friend WithEvents FFatValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents FCarbohydrateValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents FProteinValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents FEnergyValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents FReturnID As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents FPieceOfValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelX As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
