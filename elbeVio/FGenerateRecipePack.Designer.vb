<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FGenerateRecipePack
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
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("cxcxcxc")
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("dsdsds")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FGenerateRecipePack))
        Me.Text_Where = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Text_CountRecipes = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Text_Name = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Text_Note = New System.Windows.Forms.TextBox()
        Me.Text_IsPublic = New System.Windows.Forms.CheckBox()
        Me.Button_Generate = New System.Windows.Forms.Button()
        Me.Text_Date = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Check_Nahrat = New System.Windows.Forms.CheckBox()
        Me.FList = New System.Windows.Forms.ListBox()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Text_CountNutritions = New System.Windows.Forms.NumericUpDown()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.FBLoadRecipePacks = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        CType(Me.Text_CountRecipes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_CountNutritions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Text_Where
        '
        Me.Text_Where.Location = New System.Drawing.Point(125, 147)
        Me.Text_Where.Name = "Text_Where"
        Me.Text_Where.Size = New System.Drawing.Size(361, 20)
        Me.Text_Where.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 150)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Podmínka:"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(492, 143)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(107, 27)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "&Počet záznamů"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Počet receptů:"
        '
        'Text_CountRecipes
        '
        Me.Text_CountRecipes.Location = New System.Drawing.Point(125, 19)
        Me.Text_CountRecipes.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_CountRecipes.Name = "Text_CountRecipes"
        Me.Text_CountRecipes.Size = New System.Drawing.Size(74, 20)
        Me.Text_CountRecipes.TabIndex = 4
        Me.Text_CountRecipes.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Název:"
        '
        'Text_Name
        '
        Me.Text_Name.Location = New System.Drawing.Point(125, 69)
        Me.Text_Name.Name = "Text_Name"
        Me.Text_Name.Size = New System.Drawing.Size(92, 20)
        Me.Text_Name.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(223, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = ".ecf"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Poznámka:"
        '
        'Text_Note
        '
        Me.Text_Note.Location = New System.Drawing.Point(125, 121)
        Me.Text_Note.Name = "Text_Note"
        Me.Text_Note.Size = New System.Drawing.Size(361, 20)
        Me.Text_Note.TabIndex = 9
        '
        'Text_IsPublic
        '
        Me.Text_IsPublic.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Text_IsPublic.Checked = True
        Me.Text_IsPublic.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Text_IsPublic.Location = New System.Drawing.Point(297, 72)
        Me.Text_IsPublic.Name = "Text_IsPublic"
        Me.Text_IsPublic.Size = New System.Drawing.Size(123, 20)
        Me.Text_IsPublic.TabIndex = 11
        Me.Text_IsPublic.Text = "Zveřejnit"
        Me.Text_IsPublic.UseVisualStyleBackColor = True
        '
        'Button_Generate
        '
        Me.Button_Generate.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button_Generate.Location = New System.Drawing.Point(494, 252)
        Me.Button_Generate.Name = "Button_Generate"
        Me.Button_Generate.Size = New System.Drawing.Size(117, 32)
        Me.Button_Generate.TabIndex = 12
        Me.Button_Generate.Text = "&Generovat"
        Me.Button_Generate.UseVisualStyleBackColor = False
        '
        'Text_Date
        '
        Me.Text_Date.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Text_Date.Location = New System.Drawing.Point(159, 95)
        Me.Text_Date.Name = "Text_Date"
        Me.Text_Date.Size = New System.Drawing.Size(101, 20)
        Me.Text_Date.TabIndex = 14
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 98)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(95, 13)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Datum zveřejnění:"
        '
        'Check_Nahrat
        '
        Me.Check_Nahrat.AutoSize = True
        Me.Check_Nahrat.Checked = True
        Me.Check_Nahrat.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Nahrat.Location = New System.Drawing.Point(232, 22)
        Me.Check_Nahrat.Name = "Check_Nahrat"
        Me.Check_Nahrat.Size = New System.Drawing.Size(173, 17)
        Me.Check_Nahrat.TabIndex = 38
        Me.Check_Nahrat.Text = "Nahrát na web recipe-portal.example"
        Me.Check_Nahrat.UseVisualStyleBackColor = True
        '
        'FList
        '
        Me.FList.FormattingEnabled = True
        Me.FList.Location = New System.Drawing.Point(23, 202)
        Me.FList.Name = "FList"
        Me.FList.Size = New System.Drawing.Size(372, 82)
        Me.FList.TabIndex = 42
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(282, 95)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(55, 19)
        Me.Button10.TabIndex = 43
        Me.Button10.Text = "&Přidat"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 47)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(95, 13)
        Me.Label7.TabIndex = 44
        Me.Label7.Text = "Počet nutr.hodnot:"
        '
        'Text_CountNutritions
        '
        Me.Text_CountNutritions.Location = New System.Drawing.Point(125, 45)
        Me.Text_CountNutritions.Name = "Text_CountNutritions"
        Me.Text_CountNutritions.Size = New System.Drawing.Size(74, 20)
        Me.Text_CountNutritions.TabIndex = 45
        Me.Text_CountNutritions.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(343, 95)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(87, 19)
        Me.Button2.TabIndex = 46
        Me.Button2.Text = "Smazat frontu"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'FBLoadRecipePacks
        '
        Me.FBLoadRecipePacks.Location = New System.Drawing.Point(25, 305)
        Me.FBLoadRecipePacks.Name = "FBLoadRecipePacks"
        Me.FBLoadRecipePacks.Size = New System.Drawing.Size(192, 27)
        Me.FBLoadRecipePacks.TabIndex = 47
        Me.FBLoadRecipePacks.Text = "Načtení zaslaných balíčků"
        Me.FBLoadRecipePacks.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(231, 310)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(132, 21)
        Me.Button3.TabIndex = 48
        Me.Button3.Text = "Administrace"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        ListViewItem5.StateImageIndex = 0
        ListViewItem6.StateImageIndex = 0
        Me.ListView1.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem5, ListViewItem6})
        Me.ListView1.Location = New System.Drawing.Point(39, 356)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(491, 152)
        Me.ListView1.TabIndex = 49
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(497, 306)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(113, 25)
        Me.Button4.TabIndex = 50
        Me.Button4.Text = "ExportXML"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(542, 430)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(57, 31)
        Me.Button5.TabIndex = 51
        Me.Button5.Text = "Button5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(452, 188)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(106, 27)
        Me.Button6.TabIndex = 52
        Me.Button6.Text = "Test"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'FGenerateRecipePack
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(623, 533)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.FBLoadRecipePacks)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Text_CountNutritions)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.FList)
        Me.Controls.Add(Me.Check_Nahrat)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Text_Date)
        Me.Controls.Add(Me.Button_Generate)
        Me.Controls.Add(Me.Text_IsPublic)
        Me.Controls.Add(Me.Text_Note)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Text_Name)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Text_CountRecipes)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Text_Where)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FGenerateRecipePack"
        Me.Text = "Generování balíčků receptů"
        CType(Me.Text_CountRecipes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_CountNutritions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Text_Where As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Text_CountRecipes As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Text_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Text_Note As System.Windows.Forms.TextBox
    Friend WithEvents Text_IsPublic As System.Windows.Forms.CheckBox
    Friend WithEvents Button_Generate As System.Windows.Forms.Button
    Friend WithEvents Text_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Check_Nahrat As System.Windows.Forms.CheckBox
    Friend WithEvents FList As System.Windows.Forms.ListBox
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Text_CountNutritions As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents FBLoadRecipePacks As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
End Class
