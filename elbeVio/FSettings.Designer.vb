<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FSettings))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("_Základní")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("_Předvolby")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("_Balíčky")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("_Kategorie receptů")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("_Kategorie menu")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("_Položky Start panelu")
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("_Vlastní položky")
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("_Import")
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("_Oblíbené")
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("_Ostatní")
        Me.TextBox_ID = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Combo_Language = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Check_AutoUpdate = New System.Windows.Forms.CheckBox()
        Me.Text_ConnectionInternet = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.FTLanguage = New System.Windows.Forms.ComboBox()
        Me.Check_ValidateDuplicity = New System.Windows.Forms.CheckBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Text_RemindCallendar = New System.Windows.Forms.NumericUpDown()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.FTCountry = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Text_Unit = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Text_NewRecipe = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Check_NutritionEditImport = New System.Windows.Forms.CheckBox()
        Me.Check_RecPackImportHodnoceni = New System.Windows.Forms.CheckBox()
        Me.Check_RecPackImportNaimp = New System.Windows.Forms.CheckBox()
        Me.Check_RecPackImportOpravy = New System.Windows.Forms.CheckBox()
        Me.Check_RecPackImportMyOpravy = New System.Windows.Forms.CheckBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Text_NameUserFieldDef = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TreeView_UserFields = New System.Windows.Forms.TreeView()
        Me.ImageList_UserFields = New System.Windows.Forms.ImageList(Me.components)
        Me.CheckBox_UseUserFieldPack = New System.Windows.Forms.CheckBox()
        Me.ComboBox_UserFieldPack = New System.Windows.Forms.ComboBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.FTextWWWFavorite = New System.Windows.Forms.TextBox()
        Me.FListWWWFavorite = New System.Windows.Forms.ListBox()
        Me.Button_AddFavourite = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.Text_Email = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.FBCopy = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.FPTemplate = New System.Windows.Forms.PictureBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.FTTemplate = New System.Windows.Forms.ComboBox()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.Check_ShowStartPage = New System.Windows.Forms.CheckBox()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolButtonIngredients = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.FCategory_IsSystem = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.FCategory_Name = New System.Windows.Forms.TextBox()
        Me.FTreeCategory = New System.Windows.Forms.TreeView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ToolStrip200 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.FCategory2_IsSystem = New System.Windows.Forms.CheckBox()
        Me.Label220 = New System.Windows.Forms.Label()
        Me.FCategory2_Name = New System.Windows.Forms.TextBox()
        Me.FTreeCategory2 = New System.Windows.Forms.TreeView()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton18 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton()
        Me.FGridStartItem = New System.Windows.Forms.DataGridView()
        Me.rID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.Button_Down = New System.Windows.Forms.Button()
        Me.Button_UP = New System.Windows.Forms.Button()
        Me.TabPage16 = New System.Windows.Forms.TabPage()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TabPage17 = New System.Windows.Forms.TabPage()
        Me.TabPage18 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.FButtonDefaultPath = New System.Windows.Forms.Button()
        Me.FDataNoCopy = New System.Windows.Forms.CheckBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.FButtonOpenDialog = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.FDataPath = New System.Windows.Forms.TextBox()
        Me.TabPage19 = New System.Windows.Forms.TabPage()
        Me.TabPage20 = New System.Windows.Forms.TabPage()
        Me.FStrom = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.Text_RemindCallendar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_NewRecipe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        CType(Me.FPTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage12.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.ToolStrip200.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.FGridStartItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage15.SuspendLayout()
        Me.TabPage16.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage17.SuspendLayout()
        Me.TabPage18.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox_ID
        '
        Me.TextBox_ID.Location = New System.Drawing.Point(177, 20)
        Me.TextBox_ID.Multiline = True
        Me.TextBox_ID.Name = "TextBox_ID"
        Me.TextBox_ID.Size = New System.Drawing.Size(339, 18)
        Me.TextBox_ID.TabIndex = 11
        '
        'Button4
        '
        Me.Button4.Image = My.Resources.Resources.edit16
        Me.Button4.Location = New System.Drawing.Point(442, 71)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(23, 23)
        Me.Button4.TabIndex = 14
        Me.Button4.Tag = ""
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Combo_Language
        '
        Me.Combo_Language.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Language.FormattingEnabled = True
        Me.Combo_Language.Location = New System.Drawing.Point(178, 71)
        Me.Combo_Language.Name = "Combo_Language"
        Me.Combo_Language.Size = New System.Drawing.Size(258, 21)
        Me.Combo_Language.TabIndex = 13
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(19, 74)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(93, 13)
        Me.Label26.TabIndex = 19
        Me.Label26.Tag = "SET00086"
        Me.Label26.Text = "_Jazyk lokalizace:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(148, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Tag = "SET00006"
        Me.Label3.Text = "_Identifikační číslo programu:"
        '
        'Check_AutoUpdate
        '
        Me.Check_AutoUpdate.AutoSize = True
        Me.Check_AutoUpdate.Location = New System.Drawing.Point(22, 262)
        Me.Check_AutoUpdate.Name = "Check_AutoUpdate"
        Me.Check_AutoUpdate.Size = New System.Drawing.Size(328, 17)
        Me.Check_AutoUpdate.TabIndex = 22
        Me.Check_AutoUpdate.Tag = "SET00104"
        Me.Check_AutoUpdate.Text = "_Povolit automatickou aktualizaci receptů po spuštění počítače"
        Me.Check_AutoUpdate.UseVisualStyleBackColor = True
        Me.Check_AutoUpdate.Visible = False
        '
        'Text_ConnectionInternet
        '
        Me.Text_ConnectionInternet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Text_ConnectionInternet.FormattingEnabled = True
        Me.Text_ConnectionInternet.Location = New System.Drawing.Point(266, 305)
        Me.Text_ConnectionInternet.Name = "Text_ConnectionInternet"
        Me.Text_ConnectionInternet.Size = New System.Drawing.Size(177, 21)
        Me.Text_ConnectionInternet.TabIndex = 21
        Me.Text_ConnectionInternet.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(21, 308)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(168, 13)
        Me.Label20.TabIndex = 21
        Me.Label20.Tag = "SET00082"
        Me.Label20.Text = "_Kontrolovat připojení k internetu:"
        Me.Label20.Visible = False
        '
        'FTLanguage
        '
        Me.FTLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FTLanguage.FormattingEnabled = True
        Me.FTLanguage.Location = New System.Drawing.Point(201, 43)
        Me.FTLanguage.MaxLength = 255
        Me.FTLanguage.Name = "FTLanguage"
        Me.FTLanguage.Size = New System.Drawing.Size(241, 21)
        Me.FTLanguage.TabIndex = 6
        '
        'Check_ValidateDuplicity
        '
        Me.Check_ValidateDuplicity.AutoSize = True
        Me.Check_ValidateDuplicity.Location = New System.Drawing.Point(22, 183)
        Me.Check_ValidateDuplicity.Name = "Check_ValidateDuplicity"
        Me.Check_ValidateDuplicity.Size = New System.Drawing.Size(167, 17)
        Me.Check_ValidateDuplicity.TabIndex = 20
        Me.Check_ValidateDuplicity.Tag = "SET00035"
        Me.Check_ValidateDuplicity.Text = "_Kontrolovat duplicitu receptu"
        Me.Check_ValidateDuplicity.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(410, 144)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(29, 13)
        Me.Label32.TabIndex = 19
        Me.Label32.Tag = "SET00009"
        Me.Label32.Text = "_dní"
        '
        'Text_RemindCallendar
        '
        Me.Text_RemindCallendar.Location = New System.Drawing.Point(359, 142)
        Me.Text_RemindCallendar.Name = "Text_RemindCallendar"
        Me.Text_RemindCallendar.Size = New System.Drawing.Size(45, 20)
        Me.Text_RemindCallendar.TabIndex = 9
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(19, 144)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(220, 13)
        Me.Label31.TabIndex = 17
        Me.Label31.Tag = "SET00052"
        Me.Label31.Text = "_Upozorňovat na recept v kalendáři předem:"
        '
        'FTCountry
        '
        Me.FTCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FTCountry.FormattingEnabled = True
        Me.FTCountry.Location = New System.Drawing.Point(201, 72)
        Me.FTCountry.MaxLength = 255
        Me.FTCountry.Name = "FTCountry"
        Me.FTCountry.Size = New System.Drawing.Size(240, 21)
        Me.FTCountry.TabIndex = 7
        Me.FTCountry.Tag = "EDR00019"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(19, 75)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(122, 13)
        Me.Label9.TabIndex = 9
        Me.Label9.Tag = "SET00012"
        Me.Label9.Text = "_Výchozí země receptu:"
        '
        'Text_Unit
        '
        Me.Text_Unit.FormattingEnabled = True
        Me.Text_Unit.Location = New System.Drawing.Point(359, 16)
        Me.Text_Unit.MaxLength = 255
        Me.Text_Unit.Name = "Text_Unit"
        Me.Text_Unit.Size = New System.Drawing.Size(82, 21)
        Me.Text_Unit.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(19, 19)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(129, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Tag = "SET00011"
        Me.Label8.Text = "_Výchozí jednotka porce:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(19, 46)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(121, 13)
        Me.Label7.TabIndex = 4
        Me.Label7.Tag = "SET00010"
        Me.Label7.Text = "_Výchozí jazyk receptu:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(411, 120)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Tag = "SET00009"
        Me.Label6.Text = "_dní"
        '
        'Text_NewRecipe
        '
        Me.Text_NewRecipe.Location = New System.Drawing.Point(359, 118)
        Me.Text_NewRecipe.Name = "Text_NewRecipe"
        Me.Text_NewRecipe.Size = New System.Drawing.Size(46, 20)
        Me.Text_NewRecipe.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 120)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(226, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Tag = "SET00008"
        Me.Label1.Text = "_Recept je považován za ""nový"" - maximálně:"
        '
        'Check_NutritionEditImport
        '
        Me.Check_NutritionEditImport.AutoSize = True
        Me.Check_NutritionEditImport.Location = New System.Drawing.Point(24, 123)
        Me.Check_NutritionEditImport.Name = "Check_NutritionEditImport"
        Me.Check_NutritionEditImport.Size = New System.Drawing.Size(217, 17)
        Me.Check_NutritionEditImport.TabIndex = 22
        Me.Check_NutritionEditImport.Tag = "SET00121"
        Me.Check_NutritionEditImport.Text = "_Povolit import opravy nutričních hodnot"
        Me.Check_NutritionEditImport.UseVisualStyleBackColor = True
        '
        'Check_RecPackImportHodnoceni
        '
        Me.Check_RecPackImportHodnoceni.AutoSize = True
        Me.Check_RecPackImportHodnoceni.Location = New System.Drawing.Point(24, 100)
        Me.Check_RecPackImportHodnoceni.Name = "Check_RecPackImportHodnoceni"
        Me.Check_RecPackImportHodnoceni.Size = New System.Drawing.Size(171, 17)
        Me.Check_RecPackImportHodnoceni.TabIndex = 21
        Me.Check_RecPackImportHodnoceni.Tag = "SET00081"
        Me.Check_RecPackImportHodnoceni.Text = "_Povolit importovat hodnocení"
        Me.Check_RecPackImportHodnoceni.UseVisualStyleBackColor = True
        '
        'Check_RecPackImportNaimp
        '
        Me.Check_RecPackImportNaimp.AutoSize = True
        Me.Check_RecPackImportNaimp.Location = New System.Drawing.Point(24, 50)
        Me.Check_RecPackImportNaimp.Name = "Check_RecPackImportNaimp"
        Me.Check_RecPackImportNaimp.Size = New System.Drawing.Size(253, 17)
        Me.Check_RecPackImportNaimp.TabIndex = 19
        Me.Check_RecPackImportNaimp.Tag = "SET00033"
        Me.Check_RecPackImportNaimp.Text = "_Povolit import opravy naimportovaných receptů"
        Me.Check_RecPackImportNaimp.UseVisualStyleBackColor = True
        '
        'Check_RecPackImportOpravy
        '
        Me.Check_RecPackImportOpravy.AutoSize = True
        Me.Check_RecPackImportOpravy.Location = New System.Drawing.Point(24, 75)
        Me.Check_RecPackImportOpravy.Name = "Check_RecPackImportOpravy"
        Me.Check_RecPackImportOpravy.Size = New System.Drawing.Size(269, 17)
        Me.Check_RecPackImportOpravy.TabIndex = 20
        Me.Check_RecPackImportOpravy.Tag = "SET00034"
        Me.Check_RecPackImportOpravy.Text = "_Povolit import opravy již mnou opravených receptů"
        Me.Check_RecPackImportOpravy.UseVisualStyleBackColor = True
        '
        'Check_RecPackImportMyOpravy
        '
        Me.Check_RecPackImportMyOpravy.AutoSize = True
        Me.Check_RecPackImportMyOpravy.Location = New System.Drawing.Point(24, 25)
        Me.Check_RecPackImportMyOpravy.Name = "Check_RecPackImportMyOpravy"
        Me.Check_RecPackImportMyOpravy.Size = New System.Drawing.Size(216, 17)
        Me.Check_RecPackImportMyOpravy.TabIndex = 18
        Me.Check_RecPackImportMyOpravy.Tag = "SET00032"
        Me.Check_RecPackImportMyOpravy.Text = "_Povolit import opravy vlastních receptů"
        Me.Check_RecPackImportMyOpravy.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Blue
        Me.Label24.Location = New System.Drawing.Point(18, 259)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(315, 13)
        Me.Label24.TabIndex = 10
        Me.Label24.Tag = "EUF00010"
        Me.Label24.Text = "_Provedené změny ve vlastních položkách se okamžitě ukládají."
        '
        'Text_NameUserFieldDef
        '
        Me.Text_NameUserFieldDef.Location = New System.Drawing.Point(120, 23)
        Me.Text_NameUserFieldDef.MaxLength = 255
        Me.Text_NameUserFieldDef.Name = "Text_NameUserFieldDef"
        Me.Text_NameUserFieldDef.Size = New System.Drawing.Size(454, 20)
        Me.Text_NameUserFieldDef.TabIndex = 41
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button3.Location = New System.Drawing.Point(20, 277)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(80, 23)
        Me.Button3.TabIndex = 46
        Me.Button3.Tag = "EUF00006"
        Me.Button3.Text = "_Vymazat"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.Location = New System.Drawing.Point(474, 277)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 23)
        Me.Button2.TabIndex = 45
        Me.Button2.Tag = "EUF00008"
        Me.Button2.Text = "_Opravit"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Location = New System.Drawing.Point(387, 277)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 23)
        Me.Button1.TabIndex = 44
        Me.Button1.Tag = "EUF00007"
        Me.Button1.Text = "_Přidat"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TreeView_UserFields
        '
        Me.TreeView_UserFields.ImageIndex = 0
        Me.TreeView_UserFields.ImageList = Me.ImageList_UserFields
        Me.TreeView_UserFields.Location = New System.Drawing.Point(19, 74)
        Me.TreeView_UserFields.Name = "TreeView_UserFields"
        Me.TreeView_UserFields.SelectedImageIndex = 0
        Me.TreeView_UserFields.Size = New System.Drawing.Size(535, 182)
        Me.TreeView_UserFields.TabIndex = 43
        '
        'ImageList_UserFields
        '
        Me.ImageList_UserFields.ImageStream = CType(resources.GetObject("ImageList_UserFields.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_UserFields.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_UserFields.Images.SetKeyName(0, "DefPolozky1.ico")
        Me.ImageList_UserFields.Images.SetKeyName(1, "DefPolozky3.ico")
        Me.ImageList_UserFields.Images.SetKeyName(2, "DefPolozky2.ico")
        '
        'CheckBox_UseUserFieldPack
        '
        Me.CheckBox_UseUserFieldPack.AutoSize = True
        Me.CheckBox_UseUserFieldPack.Location = New System.Drawing.Point(20, 49)
        Me.CheckBox_UseUserFieldPack.Name = "CheckBox_UseUserFieldPack"
        Me.CheckBox_UseUserFieldPack.Size = New System.Drawing.Size(75, 17)
        Me.CheckBox_UseUserFieldPack.TabIndex = 42
        Me.CheckBox_UseUserFieldPack.Tag = "EUF00009"
        Me.CheckBox_UseUserFieldPack.Text = "_Používat"
        Me.CheckBox_UseUserFieldPack.UseVisualStyleBackColor = True
        '
        'ComboBox_UserFieldPack
        '
        Me.ComboBox_UserFieldPack.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_UserFieldPack.FormattingEnabled = True
        Me.ComboBox_UserFieldPack.Location = New System.Drawing.Point(20, 22)
        Me.ComboBox_UserFieldPack.Name = "ComboBox_UserFieldPack"
        Me.ComboBox_UserFieldPack.Size = New System.Drawing.Size(94, 21)
        Me.ComboBox_UserFieldPack.TabIndex = 40
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Location = New System.Drawing.Point(39, 199)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(56, 17)
        Me.CheckBox10.TabIndex = 8
        Me.CheckBox10.Tag = "EDR00076"
        Me.CheckBox10.Text = "_Tags"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Location = New System.Drawing.Point(39, 274)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(136, 17)
        Me.CheckBox9.TabIndex = 11
        Me.CheckBox9.Text = "_Uživatelská položka 3"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Location = New System.Drawing.Point(39, 249)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(133, 17)
        Me.CheckBox8.TabIndex = 10
        Me.CheckBox8.Text = "_Uživatelská položka2"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Location = New System.Drawing.Point(39, 224)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(133, 17)
        Me.CheckBox7.TabIndex = 9
        Me.CheckBox7.Text = "_Uživatelská položka1"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(39, 174)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(59, 17)
        Me.CheckBox6.TabIndex = 7
        Me.CheckBox6.Tag = "EDR00065"
        Me.CheckBox6.Text = "_Jazyk"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(39, 149)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(95, 17)
        Me.CheckBox5.TabIndex = 6
        Me.CheckBox5.Tag = "EDR00064"
        Me.CheckBox5.Text = "_Podkategorie"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(39, 124)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(47, 17)
        Me.CheckBox4.TabIndex = 5
        Me.CheckBox4.Tag = "EDR00020"
        Me.CheckBox4.Text = "_Bio"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(39, 99)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(59, 17)
        Me.CheckBox3.TabIndex = 4
        Me.CheckBox3.Tag = "EDR00019"
        Me.CheckBox3.Text = "_Země"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(39, 74)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(81, 17)
        Me.CheckBox2.TabIndex = 3
        Me.CheckBox2.Tag = "EDR00018"
        Me.CheckBox2.Text = "_Náročnost"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(39, 49)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(86, 17)
        Me.CheckBox1.TabIndex = 2
        Me.CheckBox1.Tag = "EDR00017"
        Me.CheckBox1.Text = "_Hodnocení"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(20, 22)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(283, 13)
        Me.Label21.TabIndex = 0
        Me.Label21.Tag = "SET00092"
        Me.Label21.Text = "_V panelu importu receptů z internetu zobrazovat položky: "
        '
        'Button5
        '
        Me.Button5.Image = My.Resources.Resources.delete16
        Me.Button5.Location = New System.Drawing.Point(536, 339)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(25, 25)
        Me.Button5.TabIndex = 53
        Me.Button5.TabStop = False
        Me.Button5.UseVisualStyleBackColor = True
        '
        'FTextWWWFavorite
        '
        Me.FTextWWWFavorite.Location = New System.Drawing.Point(17, 340)
        Me.FTextWWWFavorite.Name = "FTextWWWFavorite"
        Me.FTextWWWFavorite.Size = New System.Drawing.Size(485, 20)
        Me.FTextWWWFavorite.TabIndex = 52
        '
        'FListWWWFavorite
        '
        Me.FListWWWFavorite.FormattingEnabled = True
        Me.FListWWWFavorite.Location = New System.Drawing.Point(17, 20)
        Me.FListWWWFavorite.Name = "FListWWWFavorite"
        Me.FListWWWFavorite.Size = New System.Drawing.Size(540, 316)
        Me.FListWWWFavorite.TabIndex = 51
        '
        'Button_AddFavourite
        '
        Me.Button_AddFavourite.Image = My.Resources.Resources.add16
        Me.Button_AddFavourite.Location = New System.Drawing.Point(509, 339)
        Me.Button_AddFavourite.Name = "Button_AddFavourite"
        Me.Button_AddFavourite.Size = New System.Drawing.Size(25, 25)
        Me.Button_AddFavourite.TabIndex = 48
        Me.Button_AddFavourite.Tag = ""
        Me.Button_AddFavourite.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.LinkLabel5)
        Me.GroupBox2.Controls.Add(Me.LinkLabel4)
        Me.GroupBox2.Controls.Add(Me.LinkLabel2)
        Me.GroupBox2.Controls.Add(Me.LinkLabel3)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 222)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(546, 131)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Tag = "SET00120"
        Me.GroupBox2.Text = "_Zobrazit adresář"
        '
        'LinkLabel5
        '
        Me.LinkLabel5.AutoSize = True
        Me.LinkLabel5.Location = New System.Drawing.Point(19, 100)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(105, 13)
        Me.LinkLabel5.TabIndex = 3
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Tag = "SET00119"
        Me.LinkLabel5.Text = "_Umístění kuchařky"
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Location = New System.Drawing.Point(19, 75)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(179, 13)
        Me.LinkLabel4.TabIndex = 2
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Tag = "SET00118"
        Me.LinkLabel4.Text = "_Databáze a obrázky receptů (Data)"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(19, 28)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(193, 13)
        Me.LinkLabel2.TabIndex = 0
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Tag = "SET00116"
        Me.LinkLabel2.Text = "_Nové recepty k importu (NewRecipes)"
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Location = New System.Drawing.Point(19, 51)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(109, 13)
        Me.LinkLabel3.TabIndex = 1
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Tag = "SET00117"
        Me.LinkLabel3.Text = "_Šablony (Templates)"
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog1"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.OK_Button.Location = New System.Drawing.Point(507, 5)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 60
        Me.OK_Button.Tag = "GLO00001"
        Me.OK_Button.Text = "_OK"
        Me.OK_Button.UseVisualStyleBackColor = True
        '
        'Cancel_Button
        '
        Me.Cancel_Button.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Cancel_Button.Location = New System.Drawing.Point(439, 5)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 61
        Me.Cancel_Button.Tag = "GLO00002"
        Me.Cancel_Button.Text = "_Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 188.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.FStrom, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 454.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(777, 454)
        Me.TableLayoutPanel1.TabIndex = 62
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TabControl2, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(191, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(583, 448)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.OK_Button)
        Me.Panel1.Controls.Add(Me.Cancel_Button)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 411)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(577, 34)
        Me.Panel1.TabIndex = 0
        '
        'TabControl2
        '
        Me.TabControl2.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl2.Controls.Add(Me.TabPage10)
        Me.TabControl2.Controls.Add(Me.TabPage12)
        Me.TabControl2.Controls.Add(Me.TabPage13)
        Me.TabControl2.Controls.Add(Me.TabPage1)
        Me.TabControl2.Controls.Add(Me.TabPage2)
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage15)
        Me.TabControl2.Controls.Add(Me.TabPage16)
        Me.TabControl2.Controls.Add(Me.TabPage17)
        Me.TabControl2.Controls.Add(Me.TabPage18)
        Me.TabControl2.Controls.Add(Me.TabPage19)
        Me.TabControl2.Controls.Add(Me.TabPage20)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl2.Location = New System.Drawing.Point(3, 3)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(577, 402)
        Me.TabControl2.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl2.TabIndex = 2
        '
        'TabPage10
        '
        Me.TabPage10.BackColor = System.Drawing.Color.Transparent
        Me.TabPage10.Controls.Add(Me.Text_Email)
        Me.TabPage10.Controls.Add(Me.Label5)
        Me.TabPage10.Controls.Add(Me.FBCopy)
        Me.TabPage10.Controls.Add(Me.Label4)
        Me.TabPage10.Controls.Add(Me.FPTemplate)
        Me.TabPage10.Controls.Add(Me.Label14)
        Me.TabPage10.Controls.Add(Me.FTTemplate)
        Me.TabPage10.Controls.Add(Me.TextBox_ID)
        Me.TabPage10.Controls.Add(Me.Label3)
        Me.TabPage10.Controls.Add(Me.Button4)
        Me.TabPage10.Controls.Add(Me.Combo_Language)
        Me.TabPage10.Controls.Add(Me.Label26)
        Me.TabPage10.Location = New System.Drawing.Point(4, 25)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(569, 373)
        Me.TabPage10.TabIndex = 0
        Me.TabPage10.Text = "_Zakladni"
        '
        'Text_Email
        '
        Me.Text_Email.Location = New System.Drawing.Point(177, 43)
        Me.Text_Email.MaxLength = 255
        Me.Text_Email.Name = "Text_Email"
        Me.Text_Email.Size = New System.Drawing.Size(339, 20)
        Me.Text_Email.TabIndex = 48
        Me.Text_Email.Text = "@"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(19, 46)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 13)
        Me.Label5.TabIndex = 47
        Me.Label5.Tag = "SET00007"
        Me.Label5.Text = "_Vaše emailová adresa:"
        '
        'FBCopy
        '
        Me.FBCopy.Image = My.Resources.Resources.copyclipboard
        Me.FBCopy.Location = New System.Drawing.Point(522, 18)
        Me.FBCopy.Name = "FBCopy"
        Me.FBCopy.Size = New System.Drawing.Size(23, 23)
        Me.FBCopy.TabIndex = 46
        Me.FBCopy.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(19, 141)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 13)
        Me.Label4.TabIndex = 45
        Me.Label4.Tag = "SET00023"
        Me.Label4.Text = "_Náhled:"
        '
        'FPTemplate
        '
        Me.FPTemplate.Location = New System.Drawing.Point(178, 125)
        Me.FPTemplate.Name = "FPTemplate"
        Me.FPTemplate.Size = New System.Drawing.Size(259, 242)
        Me.FPTemplate.TabIndex = 44
        Me.FPTemplate.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(19, 101)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(55, 13)
        Me.Label14.TabIndex = 31
        Me.Label14.Tag = "SET00022"
        Me.Label14.Text = "_Šablona:"
        '
        'FTTemplate
        '
        Me.FTTemplate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FTTemplate.FormattingEnabled = True
        Me.FTTemplate.Location = New System.Drawing.Point(177, 98)
        Me.FTTemplate.Name = "FTTemplate"
        Me.FTTemplate.Size = New System.Drawing.Size(259, 21)
        Me.FTTemplate.TabIndex = 15
        '
        'TabPage12
        '
        Me.TabPage12.BackColor = System.Drawing.Color.Transparent
        Me.TabPage12.Controls.Add(Me.Check_ShowStartPage)
        Me.TabPage12.Controls.Add(Me.Check_AutoUpdate)
        Me.TabPage12.Controls.Add(Me.Label8)
        Me.TabPage12.Controls.Add(Me.Text_ConnectionInternet)
        Me.TabPage12.Controls.Add(Me.Label1)
        Me.TabPage12.Controls.Add(Me.Label20)
        Me.TabPage12.Controls.Add(Me.Text_NewRecipe)
        Me.TabPage12.Controls.Add(Me.FTLanguage)
        Me.TabPage12.Controls.Add(Me.Label6)
        Me.TabPage12.Controls.Add(Me.Check_ValidateDuplicity)
        Me.TabPage12.Controls.Add(Me.Label7)
        Me.TabPage12.Controls.Add(Me.Label32)
        Me.TabPage12.Controls.Add(Me.Text_Unit)
        Me.TabPage12.Controls.Add(Me.Text_RemindCallendar)
        Me.TabPage12.Controls.Add(Me.Label9)
        Me.TabPage12.Controls.Add(Me.Label31)
        Me.TabPage12.Controls.Add(Me.FTCountry)
        Me.TabPage12.Location = New System.Drawing.Point(4, 25)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(569, 373)
        Me.TabPage12.TabIndex = 2
        Me.TabPage12.Text = "_Predvolby"
        '
        'Check_ShowStartPage
        '
        Me.Check_ShowStartPage.AutoSize = True
        Me.Check_ShowStartPage.Location = New System.Drawing.Point(22, 224)
        Me.Check_ShowStartPage.Name = "Check_ShowStartPage"
        Me.Check_ShowStartPage.Size = New System.Drawing.Size(150, 17)
        Me.Check_ShowStartPage.TabIndex = 21
        Me.Check_ShowStartPage.Tag = "SET00130"
        Me.Check_ShowStartPage.Text = "_Zobrazovat záložku Start"
        Me.Check_ShowStartPage.UseVisualStyleBackColor = True
        '
        'TabPage13
        '
        Me.TabPage13.BackColor = System.Drawing.Color.Transparent
        Me.TabPage13.Controls.Add(Me.Check_NutritionEditImport)
        Me.TabPage13.Controls.Add(Me.Check_RecPackImportMyOpravy)
        Me.TabPage13.Controls.Add(Me.Check_RecPackImportHodnoceni)
        Me.TabPage13.Controls.Add(Me.Check_RecPackImportOpravy)
        Me.TabPage13.Controls.Add(Me.Check_RecPackImportNaimp)
        Me.TabPage13.Location = New System.Drawing.Point(4, 25)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(569, 373)
        Me.TabPage13.TabIndex = 3
        Me.TabPage13.Text = "_Balicky"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.ToolStrip2)
        Me.TabPage1.Controls.Add(Me.FCategory_IsSystem)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.FCategory_Name)
        Me.TabPage1.Controls.Add(Me.FTreeCategory)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(569, 373)
        Me.TabPage1.TabIndex = 11
        Me.TabPage1.Text = "_Kategorie receptů"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolButtonIngredients, Me.ToolStripButton5, Me.ToolStripSeparator3, Me.ToolStripButton6, Me.ToolStripButton7, Me.ToolStripSeparator2, Me.ToolStripButton1, Me.ToolStripButton2})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 346)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(569, 27)
        Me.ToolStrip2.TabIndex = 18
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolButtonIngredients
        '
        Me.ToolButtonIngredients.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolButtonIngredients.Image = CType(resources.GetObject("ToolButtonIngredients.Image"), System.Drawing.Image)
        Me.ToolButtonIngredients.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButtonIngredients.Name = "ToolButtonIngredients"
        Me.ToolButtonIngredients.Size = New System.Drawing.Size(47, 24)
        Me.ToolButtonIngredients.Tag = "EDR00032"
        Me.ToolButtonIngredients.Text = "_Přidat"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(61, 24)
        Me.ToolStripButton5.Tag = "EDR00034"
        Me.ToolStripButton5.Text = "_Vymazat"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton6.Tag = "SHL00046"
        Me.ToolStripButton6.Text = "_Nahoru"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton7.Tag = "SHL00045"
        Me.ToolStripButton7.Text = "_Dolů"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.Resources.left
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 24)
        Me.ToolStripButton1.Tag = "SET00125"
        Me.ToolStripButton1.Text = "ToolStripButton1"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = My.Resources.Resources.right
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 24)
        Me.ToolStripButton2.Tag = "SET00126"
        Me.ToolStripButton2.Text = "ToolStripButton2"
        '
        'FCategory_IsSystem
        '
        Me.FCategory_IsSystem.AutoSize = True
        Me.FCategory_IsSystem.Enabled = False
        Me.FCategory_IsSystem.Location = New System.Drawing.Point(435, 323)
        Me.FCategory_IsSystem.Name = "FCategory_IsSystem"
        Me.FCategory_IsSystem.Size = New System.Drawing.Size(122, 17)
        Me.FCategory_IsSystem.TabIndex = 6
        Me.FCategory_IsSystem.Tag = "SET00124"
        Me.FCategory_IsSystem.Text = "_Systémový záznam"
        Me.FCategory_IsSystem.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(12, 324)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(47, 13)
        Me.Label22.TabIndex = 2
        Me.Label22.Tag = "MAI00104"
        Me.Label22.Text = "_Název:"
        '
        'FCategory_Name
        '
        Me.FCategory_Name.Location = New System.Drawing.Point(65, 321)
        Me.FCategory_Name.Name = "FCategory_Name"
        Me.FCategory_Name.ReadOnly = True
        Me.FCategory_Name.Size = New System.Drawing.Size(340, 20)
        Me.FCategory_Name.TabIndex = 1
        '
        'FTreeCategory
        '
        Me.FTreeCategory.Location = New System.Drawing.Point(12, 17)
        Me.FTreeCategory.Name = "FTreeCategory"
        Me.FTreeCategory.Size = New System.Drawing.Size(544, 295)
        Me.FTreeCategory.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Transparent
        Me.TabPage2.Controls.Add(Me.ToolStrip200)
        Me.TabPage2.Controls.Add(Me.FCategory2_IsSystem)
        Me.TabPage2.Controls.Add(Me.Label220)
        Me.TabPage2.Controls.Add(Me.FCategory2_Name)
        Me.TabPage2.Controls.Add(Me.FTreeCategory2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(569, 373)
        Me.TabPage2.TabIndex = 12
        Me.TabPage2.Text = "_Kategorie menu"
        '
        'ToolStrip200
        '
        Me.ToolStrip200.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip200.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripSeparator1, Me.ToolStripButton8, Me.ToolStripButton9, Me.ToolStripSeparator4, Me.ToolStripButton10, Me.ToolStripButton11})
        Me.ToolStrip200.Location = New System.Drawing.Point(0, 346)
        Me.ToolStrip200.Name = "ToolStrip200"
        Me.ToolStrip200.Size = New System.Drawing.Size(569, 27)
        Me.ToolStrip200.TabIndex = 26
        Me.ToolStrip200.Text = "ToolStrip2"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(47, 24)
        Me.ToolStripButton3.Tag = "EDR00032"
        Me.ToolStripButton3.Text = "_Přidat"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(61, 24)
        Me.ToolStripButton4.Tag = "EDR00034"
        Me.ToolStripButton4.Text = "_Vymazat"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton8.Tag = "SHL00046"
        Me.ToolStripButton8.Text = "_Nahoru"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton9.Tag = "SHL00045"
        Me.ToolStripButton9.Text = "_Dolů"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton10.Image = My.Resources.Resources.left
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(23, 24)
        Me.ToolStripButton10.Tag = "SET00125"
        Me.ToolStripButton10.Text = "ToolStripButton1"
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton11.Image = My.Resources.Resources.right
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(23, 24)
        Me.ToolStripButton11.Tag = "SET00126"
        Me.ToolStripButton11.Text = "ToolStripButton2"
        '
        'FCategory2_IsSystem
        '
        Me.FCategory2_IsSystem.AutoSize = True
        Me.FCategory2_IsSystem.Enabled = False
        Me.FCategory2_IsSystem.Location = New System.Drawing.Point(434, 323)
        Me.FCategory2_IsSystem.Name = "FCategory2_IsSystem"
        Me.FCategory2_IsSystem.Size = New System.Drawing.Size(122, 17)
        Me.FCategory2_IsSystem.TabIndex = 25
        Me.FCategory2_IsSystem.Tag = "SET00124"
        Me.FCategory2_IsSystem.Text = "_Systémový záznam"
        Me.FCategory2_IsSystem.UseVisualStyleBackColor = True
        '
        'Label220
        '
        Me.Label220.AutoSize = True
        Me.Label220.Location = New System.Drawing.Point(12, 324)
        Me.Label220.Name = "Label220"
        Me.Label220.Size = New System.Drawing.Size(47, 13)
        Me.Label220.TabIndex = 24
        Me.Label220.Tag = "MAI00104"
        Me.Label220.Text = "_Název:"
        '
        'FCategory2_Name
        '
        Me.FCategory2_Name.Location = New System.Drawing.Point(65, 321)
        Me.FCategory2_Name.Name = "FCategory2_Name"
        Me.FCategory2_Name.ReadOnly = True
        Me.FCategory2_Name.Size = New System.Drawing.Size(340, 20)
        Me.FCategory2_Name.TabIndex = 23
        '
        'FTreeCategory2
        '
        Me.FTreeCategory2.Location = New System.Drawing.Point(12, 17)
        Me.FTreeCategory2.Name = "FTreeCategory2"
        Me.FTreeCategory2.Size = New System.Drawing.Size(544, 295)
        Me.FTreeCategory2.TabIndex = 3
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.White
        Me.TabPage3.Controls.Add(Me.TableLayoutPanel3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(569, 373)
        Me.TabPage3.TabIndex = 13
        Me.TabPage3.Text = "_Položky Start panelu"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.ToolStrip1, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.FGridStartItem, 0, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(569, 373)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton18, Me.ToolStripSeparator7, Me.ToolStripButton13, Me.ToolStripSeparator5, Me.ToolStripButton14, Me.ToolStripButton15})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 346)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(569, 27)
        Me.ToolStrip1.TabIndex = 19
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton18
        '
        Me.ToolStripButton18.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton18.Image = CType(resources.GetObject("ToolStripButton18.Image"), System.Drawing.Image)
        Me.ToolStripButton18.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton18.Name = "ToolStripButton18"
        Me.ToolStripButton18.Size = New System.Drawing.Size(55, 24)
        Me.ToolStripButton18.Tag = "CAL00031"
        Me.ToolStripButton18.Text = "_Opravit"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton13.Image = CType(resources.GetObject("ToolStripButton13.Image"), System.Drawing.Image)
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(61, 24)
        Me.ToolStripButton13.Tag = "EDR00034"
        Me.ToolStripButton13.Text = "_Vymazat"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton14.Image = CType(resources.GetObject("ToolStripButton14.Image"), System.Drawing.Image)
        Me.ToolStripButton14.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton14.Tag = "SHL00046"
        Me.ToolStripButton14.Text = "_Nahoru"
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton15.Image = CType(resources.GetObject("ToolStripButton15.Image"), System.Drawing.Image)
        Me.ToolStripButton15.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton15.Tag = "SHL00045"
        Me.ToolStripButton15.Text = "_Dolů"
        '
        'FGridStartItem
        '
        Me.FGridStartItem.AllowUserToAddRows = False
        Me.FGridStartItem.AllowUserToDeleteRows = False
        Me.FGridStartItem.AllowUserToOrderColumns = True
        Me.FGridStartItem.AllowUserToResizeRows = False
        Me.FGridStartItem.BackgroundColor = System.Drawing.Color.White
        Me.FGridStartItem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FGridStartItem.CausesValidation = False
        Me.FGridStartItem.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.FGridStartItem.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.92!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FGridStartItem.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.FGridStartItem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.FGridStartItem.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.rID, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.92!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FGridStartItem.DefaultCellStyle = DataGridViewCellStyle2
        Me.FGridStartItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FGridStartItem.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.FGridStartItem.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.FGridStartItem.Location = New System.Drawing.Point(3, 3)
        Me.FGridStartItem.MultiSelect = False
        Me.FGridStartItem.Name = "FGridStartItem"
        Me.FGridStartItem.RightToLeft = System.Windows.Forms.RightToLeft.No
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.92!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FGridStartItem.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.FGridStartItem.RowHeadersVisible = False
        Me.FGridStartItem.RowHeadersWidth = 20
        Me.FGridStartItem.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.FGridStartItem.ShowCellToolTips = False
        Me.FGridStartItem.ShowEditingIcon = False
        Me.FGridStartItem.Size = New System.Drawing.Size(563, 337)
        Me.FGridStartItem.TabIndex = 14
        '
        'rID
        '
        Me.rID.HeaderText = "ID"
        Me.rID.Name = "rID"
        Me.rID.ReadOnly = True
        Me.rID.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.rID.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "MAI00104"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 320
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "STP00002"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 170
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "STP00003"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn3.Width = 50
        '
        'TabPage15
        '
        Me.TabPage15.BackColor = System.Drawing.Color.Transparent
        Me.TabPage15.Controls.Add(Me.Button_Down)
        Me.TabPage15.Controls.Add(Me.ComboBox_UserFieldPack)
        Me.TabPage15.Controls.Add(Me.CheckBox_UseUserFieldPack)
        Me.TabPage15.Controls.Add(Me.Label24)
        Me.TabPage15.Controls.Add(Me.TreeView_UserFields)
        Me.TabPage15.Controls.Add(Me.Text_NameUserFieldDef)
        Me.TabPage15.Controls.Add(Me.Button1)
        Me.TabPage15.Controls.Add(Me.Button3)
        Me.TabPage15.Controls.Add(Me.Button2)
        Me.TabPage15.Controls.Add(Me.Button_UP)
        Me.TabPage15.Location = New System.Drawing.Point(4, 25)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Size = New System.Drawing.Size(569, 373)
        Me.TabPage15.TabIndex = 5
        Me.TabPage15.Text = "_VlastniPolozky"
        '
        'Button_Down
        '
        Me.Button_Down.Image = CType(resources.GetObject("Button_Down.Image"), System.Drawing.Image)
        Me.Button_Down.Location = New System.Drawing.Point(135, 277)
        Me.Button_Down.Name = "Button_Down"
        Me.Button_Down.Size = New System.Drawing.Size(23, 23)
        Me.Button_Down.TabIndex = 48
        Me.Button_Down.UseVisualStyleBackColor = True
        '
        'Button_UP
        '
        Me.Button_UP.Image = CType(resources.GetObject("Button_UP.Image"), System.Drawing.Image)
        Me.Button_UP.Location = New System.Drawing.Point(106, 277)
        Me.Button_UP.Name = "Button_UP"
        Me.Button_UP.Size = New System.Drawing.Size(23, 23)
        Me.Button_UP.TabIndex = 47
        Me.Button_UP.UseVisualStyleBackColor = True
        '
        'TabPage16
        '
        Me.TabPage16.BackColor = System.Drawing.Color.Transparent
        Me.TabPage16.Controls.Add(Me.CheckBox10)
        Me.TabPage16.Controls.Add(Me.Label21)
        Me.TabPage16.Controls.Add(Me.CheckBox9)
        Me.TabPage16.Controls.Add(Me.CheckBox8)
        Me.TabPage16.Controls.Add(Me.CheckBox1)
        Me.TabPage16.Controls.Add(Me.CheckBox7)
        Me.TabPage16.Controls.Add(Me.CheckBox2)
        Me.TabPage16.Controls.Add(Me.CheckBox6)
        Me.TabPage16.Controls.Add(Me.CheckBox3)
        Me.TabPage16.Controls.Add(Me.CheckBox5)
        Me.TabPage16.Controls.Add(Me.CheckBox4)
        Me.TabPage16.Controls.Add(Me.PictureBox2)
        Me.TabPage16.Location = New System.Drawing.Point(4, 25)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Size = New System.Drawing.Size(569, 373)
        Me.TabPage16.TabIndex = 6
        Me.TabPage16.Text = "_Import"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(452, 58)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 200)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'TabPage17
        '
        Me.TabPage17.BackColor = System.Drawing.Color.Transparent
        Me.TabPage17.Controls.Add(Me.Button5)
        Me.TabPage17.Controls.Add(Me.FListWWWFavorite)
        Me.TabPage17.Controls.Add(Me.FTextWWWFavorite)
        Me.TabPage17.Controls.Add(Me.Button_AddFavourite)
        Me.TabPage17.Location = New System.Drawing.Point(4, 25)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Size = New System.Drawing.Size(569, 373)
        Me.TabPage17.TabIndex = 7
        Me.TabPage17.Text = "Oblibene"
        '
        'TabPage18
        '
        Me.TabPage18.BackColor = System.Drawing.Color.Transparent
        Me.TabPage18.Controls.Add(Me.GroupBox1)
        Me.TabPage18.Controls.Add(Me.GroupBox2)
        Me.TabPage18.Location = New System.Drawing.Point(4, 25)
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage18.Size = New System.Drawing.Size(569, 373)
        Me.TabPage18.TabIndex = 8
        Me.TabPage18.Text = "Ostatni"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.FButtonDefaultPath)
        Me.GroupBox1.Controls.Add(Me.FDataNoCopy)
        Me.GroupBox1.Controls.Add(Me.Button7)
        Me.GroupBox1.Controls.Add(Me.FButtonOpenDialog)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.FDataPath)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 18)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(546, 198)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Tag = "SET00131"
        Me.GroupBox1.Text = "_Umístění dat"
        '
        'FButtonDefaultPath
        '
        Me.FButtonDefaultPath.Image = My.Resources.Resources.delete16
        Me.FButtonDefaultPath.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FButtonDefaultPath.Location = New System.Drawing.Point(499, 32)
        Me.FButtonDefaultPath.Name = "FButtonDefaultPath"
        Me.FButtonDefaultPath.Size = New System.Drawing.Size(28, 24)
        Me.FButtonDefaultPath.TabIndex = 10
        Me.FButtonDefaultPath.UseVisualStyleBackColor = True
        '
        'FDataNoCopy
        '
        Me.FDataNoCopy.AutoSize = True
        Me.FDataNoCopy.Location = New System.Drawing.Point(72, 58)
        Me.FDataNoCopy.Name = "FDataNoCopy"
        Me.FDataNoCopy.Size = New System.Drawing.Size(263, 17)
        Me.FDataNoCopy.TabIndex = 7
        Me.FDataNoCopy.Tag = "SET00136"
        Me.FDataNoCopy.Text = "_Data nekopírovat - v uvedené cestě data již jsou"
        Me.FDataNoCopy.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Image = My.Resources.Resources.ok2
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button7.Location = New System.Drawing.Point(349, 83)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(178, 29)
        Me.Button7.TabIndex = 6
        Me.Button7.Tag = "SET00132"
        Me.Button7.Text = "_Změnit"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'FButtonOpenDialog
        '
        Me.FButtonOpenDialog.Image = My.Resources.Resources.openfolder
        Me.FButtonOpenDialog.Location = New System.Drawing.Point(465, 32)
        Me.FButtonOpenDialog.Name = "FButtonOpenDialog"
        Me.FButtonOpenDialog.Size = New System.Drawing.Size(28, 24)
        Me.FButtonOpenDialog.TabIndex = 2
        Me.FButtonOpenDialog.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(9, 35)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(43, 13)
        Me.Label27.TabIndex = 1
        Me.Label27.Tag = "DTB00035"
        Me.Label27.Text = "_Cesta:"
        '
        'FDataPath
        '
        Me.FDataPath.Enabled = False
        Me.FDataPath.Location = New System.Drawing.Point(72, 32)
        Me.FDataPath.Name = "FDataPath"
        Me.FDataPath.Size = New System.Drawing.Size(387, 20)
        Me.FDataPath.TabIndex = 0
        '
        'TabPage19
        '
        Me.TabPage19.BackColor = System.Drawing.Color.White
        Me.TabPage19.Location = New System.Drawing.Point(4, 25)
        Me.TabPage19.Name = "TabPage19"
        Me.TabPage19.Size = New System.Drawing.Size(569, 373)
        Me.TabPage19.TabIndex = 9
        Me.TabPage19.Text = "TabPage19"
        '
        'TabPage20
        '
        Me.TabPage20.BackColor = System.Drawing.Color.White
        Me.TabPage20.Location = New System.Drawing.Point(4, 25)
        Me.TabPage20.Name = "TabPage20"
        Me.TabPage20.Size = New System.Drawing.Size(569, 373)
        Me.TabPage20.TabIndex = 10
        Me.TabPage20.Text = "TabPage20"
        '
        'FStrom
        '
        Me.FStrom.BackColor = System.Drawing.Color.WhiteSmoke
        Me.FStrom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FStrom.FullRowSelect = True
        Me.FStrom.ImageIndex = 1
        Me.FStrom.ImageList = Me.ImageList1
        Me.FStrom.Location = New System.Drawing.Point(3, 3)
        Me.FStrom.Name = "FStrom"
        TreeNode1.Name = "Node0"
        TreeNode1.Tag = "SET00003"
        TreeNode1.Text = "_Základní"
        TreeNode2.Name = "Node2"
        TreeNode2.Tag = "SET00002"
        TreeNode2.Text = "_Předvolby"
        TreeNode3.Name = "Node3"
        TreeNode3.Tag = "SET00031"
        TreeNode3.Text = "_Balíčky"
        TreeNode4.Name = "Node0"
        TreeNode4.Tag = "SET00127"
        TreeNode4.Text = "_Kategorie receptů"
        TreeNode5.Name = "Node0"
        TreeNode5.Tag = "SET00128"
        TreeNode5.Text = "_Kategorie menu"
        TreeNode6.Name = "Node0"
        TreeNode6.Tag = "SET00129"
        TreeNode6.Text = "_Položky Start panelu"
        TreeNode7.Name = "Node5"
        TreeNode7.Tag = "SET00004"
        TreeNode7.Text = "_Vlastní položky"
        TreeNode8.Name = "Node6"
        TreeNode8.Tag = "SET00090"
        TreeNode8.Text = "_Import"
        TreeNode9.Name = "Node7"
        TreeNode9.Tag = "FAP00006"
        TreeNode9.Text = "_Oblíbené"
        TreeNode10.Name = "Node8"
        TreeNode10.Tag = "SET00115"
        TreeNode10.Text = "_Ostatní"
        Me.FStrom.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3, TreeNode4, TreeNode5, TreeNode6, TreeNode7, TreeNode8, TreeNode9, TreeNode10})
        Me.FStrom.SelectedImageIndex = 0
        Me.FStrom.Size = New System.Drawing.Size(182, 448)
        Me.FStrom.StateImageList = Me.ImageList1
        Me.FStrom.TabIndex = 2
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "setting.png")
        Me.ImageList1.Images.SetKeyName(1, "setting2.png")
        '
        'FSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(777, 454)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FSettings"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "SET00001"
        Me.Text = "_Nastaveni"
        CType(Me.Text_RemindCallendar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_NewRecipe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        CType(Me.FPTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage13.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ToolStrip200.ResumeLayout(False)
        Me.ToolStrip200.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.FGridStartItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage15.ResumeLayout(False)
        Me.TabPage15.PerformLayout()
        Me.TabPage16.ResumeLayout(False)
        Me.TabPage16.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage17.ResumeLayout(False)
        Me.TabPage17.PerformLayout()
        Me.TabPage18.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Check_NutritionEditImport As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents Check_ShowStartPage As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage13 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolButtonIngredients As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ToolStrip200 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label220 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton18 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton15 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabPage15 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage16 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage17 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage18 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents FButtonOpenDialog As System.Windows.Forms.Button
    Friend WithEvents TabPage19 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage20 As System.Windows.Forms.TabPage
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
End Class
