Partial Class FEditRecipe
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FEditRecipe))
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.FGridIngredients = New System.Windows.Forms.DataGridView
        Me.SID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.STitle = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me._Title_Calculate = New System.Windows.Forms.DataGridViewImageColumn
        Me._Mnozstvi = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._Jednotka = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._Surovina = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._Poznamka = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._picture = New System.Windows.Forms.DataGridViewImageColumn
        Me.SPicture = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._nutrition = New System.Windows.Forms.DataGridViewImageColumn
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.FTIsErrorRecipe = New System.Windows.Forms.CheckBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.FTabs = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.FTIsBio = New System.Windows.Forms.CheckBox
        Me.FTCountry = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.FTRatingB = New System.Windows.Forms.NumericUpDown
        Me.FRatB5 = New System.Windows.Forms.PictureBox
        Me.FRatB4 = New System.Windows.Forms.PictureBox
        Me.FRatB3 = New System.Windows.Forms.PictureBox
        Me.FRatB2 = New System.Windows.Forms.PictureBox
        Me.FRatB1 = New System.Windows.Forms.PictureBox
        Me.FTRatingA = New System.Windows.Forms.NumericUpDown
        Me.FRatA1 = New System.Windows.Forms.PictureBox
        Me.FRatA2 = New System.Windows.Forms.PictureBox
        Me.FRatA3 = New System.Windows.Forms.PictureBox
        Me.FRatA4 = New System.Windows.Forms.PictureBox
        Me.FRatA5 = New System.Windows.Forms.PictureBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.FTTime_hour = New System.Windows.Forms.NumericUpDown
        Me.FTFavourite = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.FTVerifing = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.FTTime_min = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.FID = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.FIPrepocitavat = New System.Windows.Forms.PictureBox
        Me.FTUnit = New System.Windows.Forms.ComboBox
        Me.FTBodyCount = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.FTNotConversion = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.FTCategory = New System.Windows.Forms.TextBox
        Me.Button7 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.FTDate = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.FTName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.FIChybnyRecept = New System.Windows.Forms.PictureBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel
        Me.Ingredient_Note = New System.Windows.Forms.ComboBox
        Me.Ingredient_Ingredient = New System.Windows.Forms.ComboBox
        Me.Ingredient_Unit = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Ingredient_Quantity = New System.Windows.Forms.NumericUpDown
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel
        Me.Label27 = New System.Windows.Forms.Label
        Me.Ingredient_TitleText = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ToolButtonIngredients = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.FocusButton = New System.Windows.Forms.Button
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.FGridProcedures = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewImageColumn5 = New System.Windows.Forms.DataGridViewImageColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FTextProcedures = New System.Windows.Forms.TextBox
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.FTEnergyValue = New System.Windows.Forms.NumericUpDown
        Me.Label33 = New System.Windows.Forms.Label
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.FTFats = New System.Windows.Forms.NumericUpDown
        Me.Label30 = New System.Windows.Forms.Label
        Me.FTCarbohydrate = New System.Windows.Forms.NumericUpDown
        Me.FTProtein = New System.Windows.Forms.NumericUpDown
        Me.Label19 = New System.Windows.Forms.Label
        Me.Button6 = New System.Windows.Forms.Button
        Me.FTagsList = New System.Windows.Forms.ListBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.FTag = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.FTWWW1 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.FTIsOnline = New System.Windows.Forms.CheckBox
        Me.FTSearchText = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.FTLanguage = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.FTSubCategory = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.FTUserItem3 = New System.Windows.Forms.ComboBox
        Me.FTUserItem2 = New System.Windows.Forms.ComboBox
        Me.FTUserItem1 = New System.Windows.Forms.ComboBox
        Me.FLUserItem3 = New System.Windows.Forms.Label
        Me.FLUserItem2 = New System.Windows.Forms.Label
        Me.FLUserItem1 = New System.Windows.Forms.Label
        Me.FIKlicovaSlova = New System.Windows.Forms.PictureBox
        Me.FIOnline = New System.Windows.Forms.PictureBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.FTNote = New System.Windows.Forms.TextBox
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.WFPicture = New System.Windows.Forms.WebBrowser
        Me.FPicture = New System.Windows.Forms.PictureBox
        Me.FTPictureInfo = New System.Windows.Forms.TextBox
        Me.FBPictureDelete = New System.Windows.Forms.Button
        Me.FBPicture = New System.Windows.Forms.Button
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.FTVideo = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.WebBrowser_Video = New System.Windows.Forms.WebBrowser
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.Label17 = New System.Windows.Forms.Label
        Me.FTAuthorPictureInfo = New System.Windows.Forms.TextBox
        Me.FBAuthorPictureDelete = New System.Windows.Forms.Button
        Me.FBAuthorPicture = New System.Windows.Forms.Button
        Me.FTWww = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.FTAuthor = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.FPictureAuthor = New System.Windows.Forms.PictureBox
        Me.FBStorno = New System.Windows.Forms.Button
        Me.FBOK = New System.Windows.Forms.Button
        Me.FLName = New System.Windows.Forms.Label
        Me.ErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ProceduresText = New System.Windows.Forms.DataGridTextBoxColumn
        Me.FImagesGrid = New System.Windows.Forms.ImageList(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ToolTipInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.FTInfoBar = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TimerA = New System.Windows.Forms.Timer(Me.components)
        Me.TimerB = New System.Windows.Forms.Timer(Me.components)
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn
        Me.DataGridViewImageColumn2 = New System.Windows.Forms.DataGridViewImageColumn
        Me.DataGridViewImageColumn3 = New System.Windows.Forms.DataGridViewImageColumn
        Me.DataGridViewImageColumn4 = New System.Windows.Forms.DataGridViewImageColumn
        CType(Me.FGridIngredients, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FTabs.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.FTRatingB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatB5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatB4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatB3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatB2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatB1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FTRatingA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatA1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatA2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatA3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatA4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatA5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FTTime_hour, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FTTime_min, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.FIPrepocitavat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FTBodyCount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.FIChybnyRecept, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        CType(Me.Ingredient_Quantity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.FGridProcedures, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.FTEnergyValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FTFats, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FTCarbohydrate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FTProtein, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FIKlicovaSlova, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FIOnline, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        CType(Me.FPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage8.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        CType(Me.FPictureAuthor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FGridIngredients
        '
        Me.FGridIngredients.AllowUserToAddRows = False
        Me.FGridIngredients.AllowUserToDeleteRows = False
        Me.FGridIngredients.AllowUserToResizeRows = False
        Me.FGridIngredients.BackgroundColor = System.Drawing.Color.White
        Me.FGridIngredients.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FGridIngredients.CausesValidation = False
        Me.FGridIngredients.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.FGridIngredients.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.FGridIngredients.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SID, Me.STitle, Me._Title_Calculate, Me._Mnozstvi, Me._Jednotka, Me._Surovina, Me._Poznamka, Me._picture, Me.SPicture, Me._nutrition})
        Me.FGridIngredients.Cursor = System.Windows.Forms.Cursors.Default
        Me.FGridIngredients.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FGridIngredients.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.FGridIngredients.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.FGridIngredients.Location = New System.Drawing.Point(3, 3)
        Me.FGridIngredients.MultiSelect = False
        Me.FGridIngredients.Name = "FGridIngredients"
        Me.FGridIngredients.RowHeadersVisible = False
        Me.FGridIngredients.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.FGridIngredients.Size = New System.Drawing.Size(610, 355)
        Me.FGridIngredients.TabIndex = 0
        '
        'SID
        '
        Me.SID.HeaderText = "ID"
        Me.SID.Name = "SID"
        Me.SID.ReadOnly = True
        Me.SID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SID.Visible = False
        '
        'STitle
        '
        Me.STitle.HeaderText = "IsTitle"
        Me.STitle.Name = "STitle"
        Me.STitle.ReadOnly = True
        Me.STitle.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.STitle.Visible = False
        '
        '_Title_Calculate
        '
        Me._Title_Calculate.HeaderText = ""
        Me._Title_Calculate.Image = My.Resources.Resources.null
        Me._Title_Calculate.Name = "_Title_Calculate"
        Me._Title_Calculate.ReadOnly = True
        Me._Title_Calculate.Width = 30
        '
        '_Mnozstvi
        '
        DataGridViewCellStyle1.Format = "N2"
        Me._Mnozstvi.DefaultCellStyle = DataGridViewCellStyle1
        Me._Mnozstvi.HeaderText = "EDR00025"
        Me._Mnozstvi.MaxInputLength = 200
        Me._Mnozstvi.Name = "_Mnozstvi"
        Me._Mnozstvi.ReadOnly = True
        Me._Mnozstvi.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me._Mnozstvi.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me._Mnozstvi.Width = 55
        '
        '_Jednotka
        '
        Me._Jednotka.HeaderText = "EDR00026"
        Me._Jednotka.Name = "_Jednotka"
        Me._Jednotka.ReadOnly = True
        Me._Jednotka.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me._Jednotka.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me._Jednotka.Width = 55
        '
        '_Surovina
        '
        Me._Surovina.HeaderText = "EDR00027"
        Me._Surovina.MaxInputLength = 255
        Me._Surovina.Name = "_Surovina"
        Me._Surovina.ReadOnly = True
        Me._Surovina.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me._Surovina.Width = 230
        '
        '_Poznamka
        '
        Me._Poznamka.HeaderText = "EDR00006"
        Me._Poznamka.MaxInputLength = 255
        Me._Poznamka.Name = "_Poznamka"
        Me._Poznamka.ReadOnly = True
        Me._Poznamka.Width = 160
        '
        '_picture
        '
        Me._picture.HeaderText = ""
        Me._picture.Image = My.Resources.Resources.null
        Me._picture.Name = "_picture"
        Me._picture.ReadOnly = True
        Me._picture.Width = 30
        '
        'SPicture
        '
        Me.SPicture.HeaderText = "SPicture"
        Me.SPicture.Name = "SPicture"
        Me.SPicture.ReadOnly = True
        Me.SPicture.Visible = False
        '
        '_nutrition
        '
        Me._nutrition.HeaderText = ""
        Me._nutrition.Image = My.Resources.Resources.null
        Me._nutrition.Name = "_nutrition"
        Me._nutrition.ReadOnly = True
        Me._nutrition.Width = 30
        '
        'ToolTip
        '
        Me.ToolTip.AutoPopDelay = 5000
        Me.ToolTip.InitialDelay = 500
        Me.ToolTip.ReshowDelay = 100
        Me.ToolTip.ShowAlways = True
        '
        'FTIsErrorRecipe
        '
        Me.FTIsErrorRecipe.AutoSize = True
        Me.FTIsErrorRecipe.Location = New System.Drawing.Point(29, 435)
        Me.FTIsErrorRecipe.Name = "FTIsErrorRecipe"
        Me.FTIsErrorRecipe.Size = New System.Drawing.Size(103, 18)
        Me.FTIsErrorRecipe.TabIndex = 17
        Me.FTIsErrorRecipe.Tag = "EDR00021"
        Me.FTIsErrorRecipe.Text = "_Chybný recept"
        Me.ToolTip.SetToolTip(Me.FTIsErrorRecipe, "EDR00024")
        Me.FTIsErrorRecipe.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button3.Location = New System.Drawing.Point(580, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(21, 21)
        Me.Button3.TabIndex = 5
        Me.Button3.TabStop = False
        Me.Button3.Tag = ""
        Me.Button3.Text = "X"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'FTabs
        '
        Me.FTabs.Controls.Add(Me.TabPage1)
        Me.FTabs.Controls.Add(Me.TabPage2)
        Me.FTabs.Controls.Add(Me.TabPage3)
        Me.FTabs.Controls.Add(Me.TabPage4)
        Me.FTabs.Controls.Add(Me.TabPage5)
        Me.FTabs.Controls.Add(Me.TabPage6)
        Me.FTabs.Controls.Add(Me.TabPage8)
        Me.FTabs.Controls.Add(Me.TabPage7)
        Me.FTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTabs.Location = New System.Drawing.Point(3, 33)
        Me.FTabs.Name = "FTabs"
        Me.FTabs.SelectedIndex = 0
        Me.FTabs.Size = New System.Drawing.Size(630, 496)
        Me.FTabs.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.FID)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.FIChybnyRecept)
        Me.TabPage1.Controls.Add(Me.FTIsErrorRecipe)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(622, 469)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Tag = "EDR00002"
        Me.TabPage1.Text = "_Recept"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.FTIsBio)
        Me.GroupBox4.Controls.Add(Me.FTCountry)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 351)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(596, 78)
        Me.GroupBox4.TabIndex = 79
        Me.GroupBox4.TabStop = False
        '
        'FTIsBio
        '
        Me.FTIsBio.AutoSize = True
        Me.FTIsBio.Location = New System.Drawing.Point(17, 49)
        Me.FTIsBio.Name = "FTIsBio"
        Me.FTIsBio.Size = New System.Drawing.Size(47, 18)
        Me.FTIsBio.TabIndex = 16
        Me.FTIsBio.Tag = "EDR00020"
        Me.FTIsBio.Text = "_Bio"
        Me.FTIsBio.UseVisualStyleBackColor = True
        '
        'FTCountry
        '
        Me.FTCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FTCountry.FormattingEnabled = True
        Me.FTCountry.Location = New System.Drawing.Point(117, 19)
        Me.FTCountry.Name = "FTCountry"
        Me.FTCountry.Size = New System.Drawing.Size(240, 22)
        Me.FTCountry.TabIndex = 15
        Me.FTCountry.Tag = "EDR00019"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(16, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 14)
        Me.Label9.TabIndex = 19
        Me.Label9.Tag = "EDR00019"
        Me.Label9.Text = "_Země:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.FTRatingB)
        Me.GroupBox3.Controls.Add(Me.FRatB5)
        Me.GroupBox3.Controls.Add(Me.FRatB4)
        Me.GroupBox3.Controls.Add(Me.FRatB3)
        Me.GroupBox3.Controls.Add(Me.FRatB2)
        Me.GroupBox3.Controls.Add(Me.FRatB1)
        Me.GroupBox3.Controls.Add(Me.FTRatingA)
        Me.GroupBox3.Controls.Add(Me.FRatA1)
        Me.GroupBox3.Controls.Add(Me.FRatA2)
        Me.GroupBox3.Controls.Add(Me.FRatA3)
        Me.GroupBox3.Controls.Add(Me.FRatA4)
        Me.GroupBox3.Controls.Add(Me.FRatA5)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.FTTime_hour)
        Me.GroupBox3.Controls.Add(Me.FTFavourite)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.FTVerifing)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.FTTime_min)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 190)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(596, 155)
        Me.GroupBox3.TabIndex = 78
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Tag = "MAI00114"
        Me.GroupBox3.Text = "_Hodnocení"
        '
        'FTRatingB
        '
        Me.FTRatingB.Location = New System.Drawing.Point(336, 103)
        Me.FTRatingB.Name = "FTRatingB"
        Me.FTRatingB.Size = New System.Drawing.Size(38, 20)
        Me.FTRatingB.TabIndex = 87
        Me.FTRatingB.Visible = False
        '
        'FRatB5
        '
        Me.FRatB5.Image = CType(resources.GetObject("FRatB5.Image"), System.Drawing.Image)
        Me.FRatB5.Location = New System.Drawing.Point(314, 103)
        Me.FRatB5.Name = "FRatB5"
        Me.FRatB5.Size = New System.Drawing.Size(16, 16)
        Me.FRatB5.TabIndex = 86
        Me.FRatB5.TabStop = False
        '
        'FRatB4
        '
        Me.FRatB4.Image = CType(resources.GetObject("FRatB4.Image"), System.Drawing.Image)
        Me.FRatB4.Location = New System.Drawing.Point(299, 103)
        Me.FRatB4.Name = "FRatB4"
        Me.FRatB4.Size = New System.Drawing.Size(16, 16)
        Me.FRatB4.TabIndex = 85
        Me.FRatB4.TabStop = False
        '
        'FRatB3
        '
        Me.FRatB3.Image = CType(resources.GetObject("FRatB3.Image"), System.Drawing.Image)
        Me.FRatB3.Location = New System.Drawing.Point(284, 103)
        Me.FRatB3.Name = "FRatB3"
        Me.FRatB3.Size = New System.Drawing.Size(16, 16)
        Me.FRatB3.TabIndex = 84
        Me.FRatB3.TabStop = False
        '
        'FRatB2
        '
        Me.FRatB2.Image = CType(resources.GetObject("FRatB2.Image"), System.Drawing.Image)
        Me.FRatB2.Location = New System.Drawing.Point(269, 103)
        Me.FRatB2.Name = "FRatB2"
        Me.FRatB2.Size = New System.Drawing.Size(16, 16)
        Me.FRatB2.TabIndex = 83
        Me.FRatB2.TabStop = False
        '
        'FRatB1
        '
        Me.FRatB1.Image = CType(resources.GetObject("FRatB1.Image"), System.Drawing.Image)
        Me.FRatB1.Location = New System.Drawing.Point(254, 103)
        Me.FRatB1.Name = "FRatB1"
        Me.FRatB1.Size = New System.Drawing.Size(16, 16)
        Me.FRatB1.TabIndex = 82
        Me.FRatB1.TabStop = False
        '
        'FTRatingA
        '
        Me.FTRatingA.Location = New System.Drawing.Point(336, 76)
        Me.FTRatingA.Name = "FTRatingA"
        Me.FTRatingA.Size = New System.Drawing.Size(42, 20)
        Me.FTRatingA.TabIndex = 81
        Me.FTRatingA.Visible = False
        '
        'FRatA1
        '
        Me.FRatA1.Image = My.Resources.Resources.rating_off
        Me.FRatA1.Location = New System.Drawing.Point(254, 76)
        Me.FRatA1.Name = "FRatA1"
        Me.FRatA1.Size = New System.Drawing.Size(16, 16)
        Me.FRatA1.TabIndex = 76
        Me.FRatA1.TabStop = False
        '
        'FRatA2
        '
        Me.FRatA2.Image = My.Resources.Resources.rating_off
        Me.FRatA2.Location = New System.Drawing.Point(269, 76)
        Me.FRatA2.Name = "FRatA2"
        Me.FRatA2.Size = New System.Drawing.Size(16, 16)
        Me.FRatA2.TabIndex = 77
        Me.FRatA2.TabStop = False
        '
        'FRatA3
        '
        Me.FRatA3.Image = My.Resources.Resources.rating_off
        Me.FRatA3.Location = New System.Drawing.Point(284, 76)
        Me.FRatA3.Name = "FRatA3"
        Me.FRatA3.Size = New System.Drawing.Size(16, 16)
        Me.FRatA3.TabIndex = 78
        Me.FRatA3.TabStop = False
        '
        'FRatA4
        '
        Me.FRatA4.Image = My.Resources.Resources.rating_off
        Me.FRatA4.Location = New System.Drawing.Point(299, 76)
        Me.FRatA4.Name = "FRatA4"
        Me.FRatA4.Size = New System.Drawing.Size(16, 16)
        Me.FRatA4.TabIndex = 79
        Me.FRatA4.TabStop = False
        '
        'FRatA5
        '
        Me.FRatA5.Image = My.Resources.Resources.rating_off
        Me.FRatA5.Location = New System.Drawing.Point(314, 76)
        Me.FRatA5.Name = "FRatA5"
        Me.FRatA5.Size = New System.Drawing.Size(16, 16)
        Me.FRatA5.TabIndex = 80
        Me.FRatA5.TabStop = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(159, 29)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(13, 14)
        Me.Label22.TabIndex = 75
        Me.Label22.Text = "h"
        '
        'FTTime_hour
        '
        Me.FTTime_hour.Location = New System.Drawing.Point(119, 27)
        Me.FTTime_hour.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.FTTime_hour.Name = "FTTime_hour"
        Me.FTTime_hour.Size = New System.Drawing.Size(36, 20)
        Me.FTTime_hour.TabIndex = 10
        Me.FTTime_hour.Value = New Decimal(New Integer() {99, 0, 0, 0})
        '
        'FTFavourite
        '
        Me.FTFavourite.AutoSize = True
        Me.FTFavourite.Location = New System.Drawing.Point(17, 122)
        Me.FTFavourite.Name = "FTFavourite"
        Me.FTFavourite.Size = New System.Drawing.Size(74, 18)
        Me.FTFavourite.TabIndex = 13
        Me.FTFavourite.Tag = "EDR00022"
        Me.FTFavourite.Text = "_Oblíbený"
        Me.FTFavourite.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(173, 103)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 14)
        Me.Label8.TabIndex = 17
        Me.Label8.Tag = "EDR00018"
        Me.Label8.Text = "_Náročnost:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(173, 78)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 14)
        Me.Label7.TabIndex = 15
        Me.Label7.Tag = "EDR00017"
        Me.Label7.Text = "_Hodnocení:"
        '
        'FTVerifing
        '
        Me.FTVerifing.AutoSize = True
        Me.FTVerifing.Location = New System.Drawing.Point(17, 78)
        Me.FTVerifing.Name = "FTVerifing"
        Me.FTVerifing.Size = New System.Drawing.Size(93, 18)
        Me.FTVerifing.TabIndex = 12
        Me.FTVerifing.Tag = "EDR00016"
        Me.FTVerifing.Text = "_Vyzkoušeno"
        Me.FTVerifing.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(235, 29)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(26, 14)
        Me.Label6.TabIndex = 13
        Me.Label6.Tag = "EDR00015"
        Me.Label6.Text = "min."
        '
        'FTTime_min
        '
        Me.FTTime_min.Location = New System.Drawing.Point(192, 27)
        Me.FTTime_min.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.FTTime_min.Name = "FTTime_min"
        Me.FTTime_min.Size = New System.Drawing.Size(40, 20)
        Me.FTTime_min.TabIndex = 11
        Me.FTTime_min.Tag = "EDR00014"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 29)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 14)
        Me.Label5.TabIndex = 11
        Me.Label5.Tag = "EDR00014"
        Me.Label5.Text = "_Doba přípravy:"
        '
        'FID
        '
        Me.FID.Location = New System.Drawing.Point(227, 433)
        Me.FID.Name = "FID"
        Me.FID.Size = New System.Drawing.Size(77, 20)
        Me.FID.TabIndex = 25
        Me.FID.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.FIPrepocitavat)
        Me.GroupBox2.Controls.Add(Me.FTUnit)
        Me.GroupBox2.Controls.Add(Me.FTBodyCount)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.FTNotConversion)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 125)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(596, 59)
        Me.GroupBox2.TabIndex = 77
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Tag = "MAI00155"
        Me.GroupBox2.Text = "_Porce"
        '
        'FIPrepocitavat
        '
        Me.FIPrepocitavat.Image = CType(resources.GetObject("FIPrepocitavat.Image"), System.Drawing.Image)
        Me.FIPrepocitavat.Location = New System.Drawing.Point(6, 25)
        Me.FIPrepocitavat.Name = "FIPrepocitavat"
        Me.FIPrepocitavat.Size = New System.Drawing.Size(12, 12)
        Me.FIPrepocitavat.TabIndex = 28
        Me.FIPrepocitavat.TabStop = False
        '
        'FTUnit
        '
        Me.FTUnit.FormattingEnabled = True
        Me.FTUnit.Location = New System.Drawing.Point(324, 21)
        Me.FTUnit.MaxLength = 100
        Me.FTUnit.Name = "FTUnit"
        Me.FTUnit.Size = New System.Drawing.Size(142, 22)
        Me.FTUnit.TabIndex = 9
        Me.FTUnit.Tag = "EDR00013"
        '
        'FTBodyCount
        '
        Me.FTBodyCount.Location = New System.Drawing.Point(268, 22)
        Me.FTBodyCount.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.FTBodyCount.Name = "FTBodyCount"
        Me.FTBodyCount.Size = New System.Drawing.Size(50, 20)
        Me.FTBodyCount.TabIndex = 8
        Me.FTBodyCount.Tag = "EDR00013"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(199, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 14)
        Me.Label4.TabIndex = 7
        Me.Label4.Tag = "EDR00013"
        Me.Label4.Text = "_Množství:"
        '
        'FTNotConversion
        '
        Me.FTNotConversion.AutoSize = True
        Me.FTNotConversion.Location = New System.Drawing.Point(23, 23)
        Me.FTNotConversion.Name = "FTNotConversion"
        Me.FTNotConversion.Size = New System.Drawing.Size(137, 18)
        Me.FTNotConversion.TabIndex = 7
        Me.FTNotConversion.Tag = "EDR00012"
        Me.FTNotConversion.Text = "_Přepočítávat suroviny"
        Me.FTNotConversion.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.FTCategory)
        Me.GroupBox1.Controls.Add(Me.Button7)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.FTDate)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.FTName)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(598, 107)
        Me.GroupBox1.TabIndex = 76
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Tag = "EDR00080"
        Me.GroupBox1.Text = "_Hlavní údaje"
        '
        'FTCategory
        '
        Me.FTCategory.Location = New System.Drawing.Point(296, 72)
        Me.FTCategory.Name = "FTCategory"
        Me.FTCategory.Size = New System.Drawing.Size(247, 20)
        Me.FTCategory.TabIndex = 6
        Me.FTCategory.Tag = "EDR00010"
        Me.FTCategory.Visible = False
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(111, 45)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(43, 22)
        Me.Button7.TabIndex = 2
        Me.Button7.Text = "..."
        Me.Button7.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(160, 45)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(401, 20)
        Me.TextBox1.TabIndex = 5
        Me.TextBox1.TabStop = False
        '
        'FTDate
        '
        Me.FTDate.CustomFormat = ""
        Me.FTDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.FTDate.Location = New System.Drawing.Point(111, 73)
        Me.FTDate.Name = "FTDate"
        Me.FTDate.Size = New System.Drawing.Size(161, 20)
        Me.FTDate.TabIndex = 3
        Me.FTDate.Tag = "EDR00011"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 14)
        Me.Label3.TabIndex = 4
        Me.Label3.Tag = "EDR00011"
        Me.Label3.Text = "_Datum:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 14)
        Me.Label2.TabIndex = 2
        Me.Label2.Tag = "EDR00010"
        Me.Label2.Text = "_Kategorie:"
        '
        'FTName
        '
        Me.FTName.Location = New System.Drawing.Point(111, 19)
        Me.FTName.MaxLength = 255
        Me.FTName.Name = "FTName"
        Me.FTName.Size = New System.Drawing.Size(450, 20)
        Me.FTName.TabIndex = 1
        Me.FTName.Tag = "EDR00009"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Tag = "EDR00009"
        Me.Label1.Text = "_Název:"
        '
        'FIChybnyRecept
        '
        Me.FIChybnyRecept.Image = CType(resources.GetObject("FIChybnyRecept.Image"), System.Drawing.Image)
        Me.FIChybnyRecept.Location = New System.Drawing.Point(10, 435)
        Me.FIChybnyRecept.Name = "FIChybnyRecept"
        Me.FIChybnyRecept.Size = New System.Drawing.Size(12, 12)
        Me.FIChybnyRecept.TabIndex = 29
        Me.FIChybnyRecept.TabStop = False
        Me.FIChybnyRecept.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TableLayoutPanel2)
        Me.TabPage2.Controls.Add(Me.FocusButton)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(622, 469)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Tag = "EDR00003"
        Me.TabPage2.Text = "_Suroviny"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.FGridIngredients, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel6, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.ToolStrip2, 0, 2)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(616, 463)
        Me.TableLayoutPanel2.TabIndex = 16
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.BackColor = System.Drawing.Color.LemonChiffon
        Me.TableLayoutPanel6.ColumnCount = 1
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel7, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel8, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel9, 0, 2)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(3, 364)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 4
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(610, 69)
        Me.TableLayoutPanel6.TabIndex = 19
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel7.ColumnCount = 7
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.Label23, 1, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Label24, 2, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Label25, 3, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Label26, 4, 0)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(3, 0)
        Me.TableLayoutPanel7.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 1
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(604, 25)
        Me.TableLayoutPanel7.TabIndex = 0
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label23.Location = New System.Drawing.Point(30, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label23.Size = New System.Drawing.Size(54, 25)
        Me.Label23.TabIndex = 5
        Me.Label23.Tag = "EDR00013"
        Me.Label23.Text = "_Množství"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label24.Location = New System.Drawing.Point(90, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label24.Size = New System.Drawing.Size(84, 25)
        Me.Label24.TabIndex = 6
        Me.Label24.Tag = "EDR00026"
        Me.Label24.Text = "_Jednotka"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label25.Location = New System.Drawing.Point(180, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label25.Size = New System.Drawing.Size(194, 25)
        Me.Label25.TabIndex = 7
        Me.Label25.Tag = "EDR00027"
        Me.Label25.Text = "_Surovina"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label26.Location = New System.Drawing.Point(380, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label26.Size = New System.Drawing.Size(194, 25)
        Me.Label26.TabIndex = 8
        Me.Label26.Tag = "EDR00006"
        Me.Label26.Text = "_Poznámka"
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.ColumnCount = 7
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.Ingredient_Note, 4, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Ingredient_Ingredient, 3, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Ingredient_Unit, 2, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Button1, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Button3, 5, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Ingredient_Quantity, 1, 0)
        Me.TableLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(3, 25)
        Me.TableLayoutPanel8.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 1
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(604, 27)
        Me.TableLayoutPanel8.TabIndex = 1
        '
        'Ingredient_Note
        '
        Me.Ingredient_Note.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Ingredient_Note.FormattingEnabled = True
        Me.Ingredient_Note.Location = New System.Drawing.Point(380, 3)
        Me.Ingredient_Note.Name = "Ingredient_Note"
        Me.Ingredient_Note.Size = New System.Drawing.Size(194, 22)
        Me.Ingredient_Note.TabIndex = 4
        '
        'Ingredient_Ingredient
        '
        Me.Ingredient_Ingredient.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Ingredient_Ingredient.FormattingEnabled = True
        Me.Ingredient_Ingredient.Location = New System.Drawing.Point(180, 3)
        Me.Ingredient_Ingredient.Name = "Ingredient_Ingredient"
        Me.Ingredient_Ingredient.Size = New System.Drawing.Size(194, 22)
        Me.Ingredient_Ingredient.TabIndex = 3
        '
        'Ingredient_Unit
        '
        Me.Ingredient_Unit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Ingredient_Unit.FormattingEnabled = True
        Me.Ingredient_Unit.Location = New System.Drawing.Point(90, 3)
        Me.Ingredient_Unit.Name = "Ingredient_Unit"
        Me.Ingredient_Unit.Size = New System.Drawing.Size(84, 22)
        Me.Ingredient_Unit.TabIndex = 2
        '
        'Button1
        '
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(3, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(21, 21)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "T"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Ingredient_Quantity
        '
        Me.Ingredient_Quantity.DecimalPlaces = 2
        Me.Ingredient_Quantity.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Ingredient_Quantity.Location = New System.Drawing.Point(30, 3)
        Me.Ingredient_Quantity.Maximum = New Decimal(New Integer() {999999, 0, 0, 131072})
        Me.Ingredient_Quantity.Name = "Ingredient_Quantity"
        Me.Ingredient_Quantity.Size = New System.Drawing.Size(54, 20)
        Me.Ingredient_Quantity.TabIndex = 1
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.ColumnCount = 5
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 470.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.Label27, 1, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Ingredient_TitleText, 2, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Button2, 0, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Button4, 3, 0)
        Me.TableLayoutPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(3, 52)
        Me.TableLayoutPanel9.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 1
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(604, 27)
        Me.TableLayoutPanel9.TabIndex = 2
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label27.Location = New System.Drawing.Point(30, 6)
        Me.Label27.Margin = New System.Windows.Forms.Padding(3, 6, 3, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(74, 21)
        Me.Label27.TabIndex = 0
        Me.Label27.Tag = "EDR00037"
        Me.Label27.Text = "_Titulek:"
        '
        'Ingredient_TitleText
        '
        Me.Ingredient_TitleText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Ingredient_TitleText.Location = New System.Drawing.Point(110, 3)
        Me.Ingredient_TitleText.Name = "Ingredient_TitleText"
        Me.Ingredient_TitleText.Size = New System.Drawing.Size(464, 20)
        Me.Ingredient_TitleText.TabIndex = 6
        '
        'Button2
        '
        Me.Button2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Red
        Me.Button2.Location = New System.Drawing.Point(3, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(21, 21)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "T"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button4.Location = New System.Drawing.Point(580, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(21, 21)
        Me.Button4.TabIndex = 3
        Me.Button4.TabStop = False
        Me.Button4.Text = "X"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolButtonIngredients, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripSeparator3, Me.ToolStripButton1, Me.ToolStripSeparator1, Me.ToolStripButton6, Me.ToolStripButton7, Me.ToolStripSeparator2, Me.ToolStripButton9})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 436)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(616, 27)
        Me.ToolStrip2.TabIndex = 17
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
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(45, 24)
        Me.ToolStripButton4.Tag = "EDR00033"
        Me.ToolStripButton4.Text = "_&Vložit"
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
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(82, 24)
        Me.ToolStripButton1.Tag = "EDR00078"
        Me.ToolStripButton1.Text = "_Přidat rychle"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton6.Tag = "EDR00035"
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
        Me.ToolStripButton7.Tag = "EDR00036"
        Me.ToolStripButton7.Text = "_Dolů"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.Image = My.Resources.Resources.picture
        Me.ToolStripButton9.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(88, 24)
        Me.ToolStripButton9.Tag = "EDR00038"
        Me.ToolStripButton9.Text = "_Obrázek..."
        '
        'FocusButton
        '
        Me.FocusButton.Location = New System.Drawing.Point(559, 68)
        Me.FocusButton.Name = "FocusButton"
        Me.FocusButton.Size = New System.Drawing.Size(1, 1)
        Me.FocusButton.TabIndex = 13
        Me.FocusButton.Text = "Button2"
        Me.FocusButton.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TableLayoutPanel3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(622, 469)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Tag = "EDR00004"
        Me.TabPage3.Text = "_Postup"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.FGridProcedures, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.FTextProcedures, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.ToolStrip1, 0, 2)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(622, 469)
        Me.TableLayoutPanel3.TabIndex = 18
        '
        'FGridProcedures
        '
        Me.FGridProcedures.AllowUserToAddRows = False
        Me.FGridProcedures.AllowUserToDeleteRows = False
        Me.FGridProcedures.AllowUserToResizeRows = False
        Me.FGridProcedures.BackgroundColor = System.Drawing.Color.White
        Me.FGridProcedures.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FGridProcedures.CausesValidation = False
        Me.FGridProcedures.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.FGridProcedures.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.FGridProcedures.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.DataGridViewImageColumn5, Me.DataGridViewTextBoxColumn6})
        Me.FGridProcedures.Cursor = System.Windows.Forms.Cursors.Default
        Me.FGridProcedures.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FGridProcedures.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.FGridProcedures.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.FGridProcedures.Location = New System.Drawing.Point(3, 3)
        Me.FGridProcedures.MultiSelect = False
        Me.FGridProcedures.Name = "FGridProcedures"
        Me.FGridProcedures.RowHeadersVisible = False
        Me.FGridProcedures.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.FGridProcedures.Size = New System.Drawing.Size(616, 194)
        Me.FGridProcedures.TabIndex = 19
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle6.Format = "N2"
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn2.HeaderText = "EDR00025"
        Me.DataGridViewTextBoxColumn2.MaxInputLength = 2000
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 570
        '
        'DataGridViewImageColumn5
        '
        Me.DataGridViewImageColumn5.HeaderText = ""
        Me.DataGridViewImageColumn5.Image = My.Resources.Resources.null
        Me.DataGridViewImageColumn5.Name = "DataGridViewImageColumn5"
        Me.DataGridViewImageColumn5.ReadOnly = True
        Me.DataGridViewImageColumn5.Width = 30
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "SPicture"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Visible = False
        '
        'FTextProcedures
        '
        Me.FTextProcedures.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTextProcedures.Location = New System.Drawing.Point(3, 203)
        Me.FTextProcedures.Multiline = True
        Me.FTextProcedures.Name = "FTextProcedures"
        Me.FTextProcedures.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.FTextProcedures.Size = New System.Drawing.Size(616, 233)
        Me.FTextProcedures.TabIndex = 17
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripButton8, Me.ToolStripSeparator4, Me.ToolStripButton12, Me.ToolStripButton13, Me.ToolStripSeparator5, Me.ToolStripButton10})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 439)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(622, 30)
        Me.ToolStrip1.TabIndex = 18
        Me.ToolStrip1.Tag = "EDR00032"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(47, 27)
        Me.ToolStripButton2.Tag = "EDR00032"
        Me.ToolStripButton2.Text = "_Přidat"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(45, 27)
        Me.ToolStripButton3.Tag = "EDR00033"
        Me.ToolStripButton3.Text = "_Vložit"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(61, 27)
        Me.ToolStripButton8.Tag = "EDR00034"
        Me.ToolStripButton8.Text = "_Vymazat"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 30)
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton12.Image = My.Resources.Resources.up
        Me.ToolStripButton12.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButton12.Tag = "EDR00035"
        Me.ToolStripButton12.Text = "ToolStripButton12"
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton13.Image = My.Resources.Resources.down
        Me.ToolStripButton13.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButton13.Tag = "EDR00036"
        Me.ToolStripButton13.Text = "ToolStripButton13"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 30)
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.Image = My.Resources.Resources.picture
        Me.ToolStripButton10.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(88, 27)
        Me.ToolStripButton10.Tag = "EDR00038"
        Me.ToolStripButton10.Text = "_Obrázek..."
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox5)
        Me.TabPage4.Controls.Add(Me.Button6)
        Me.TabPage4.Controls.Add(Me.FTagsList)
        Me.TabPage4.Controls.Add(Me.Button5)
        Me.TabPage4.Controls.Add(Me.FTag)
        Me.TabPage4.Controls.Add(Me.Label20)
        Me.TabPage4.Controls.Add(Me.FTWWW1)
        Me.TabPage4.Controls.Add(Me.Label11)
        Me.TabPage4.Controls.Add(Me.Label10)
        Me.TabPage4.Controls.Add(Me.FTIsOnline)
        Me.TabPage4.Controls.Add(Me.FTSearchText)
        Me.TabPage4.Controls.Add(Me.Label21)
        Me.TabPage4.Controls.Add(Me.FTLanguage)
        Me.TabPage4.Controls.Add(Me.Label15)
        Me.TabPage4.Controls.Add(Me.FTSubCategory)
        Me.TabPage4.Controls.Add(Me.Label12)
        Me.TabPage4.Controls.Add(Me.FTUserItem3)
        Me.TabPage4.Controls.Add(Me.FTUserItem2)
        Me.TabPage4.Controls.Add(Me.FTUserItem1)
        Me.TabPage4.Controls.Add(Me.FLUserItem3)
        Me.TabPage4.Controls.Add(Me.FLUserItem2)
        Me.TabPage4.Controls.Add(Me.FLUserItem1)
        Me.TabPage4.Controls.Add(Me.FIKlicovaSlova)
        Me.TabPage4.Controls.Add(Me.FIOnline)
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(622, 469)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Tag = "EDR00005"
        Me.TabPage4.Text = "_Ostatní"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.GroupBox5.Controls.Add(Me.Label34)
        Me.GroupBox5.Controls.Add(Me.FTEnergyValue)
        Me.GroupBox5.Controls.Add(Me.Label33)
        Me.GroupBox5.Controls.Add(Me.LinkLabel2)
        Me.GroupBox5.Controls.Add(Me.Label32)
        Me.GroupBox5.Controls.Add(Me.Label28)
        Me.GroupBox5.Controls.Add(Me.Label29)
        Me.GroupBox5.Controls.Add(Me.FTFats)
        Me.GroupBox5.Controls.Add(Me.Label30)
        Me.GroupBox5.Controls.Add(Me.FTCarbohydrate)
        Me.GroupBox5.Controls.Add(Me.FTProtein)
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.GroupBox5.Location = New System.Drawing.Point(14, 94)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(594, 89)
        Me.GroupBox5.TabIndex = 93
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Tag = "NUT00002"
        Me.GroupBox5.Text = "_Nutriční hodnoty"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(14, 23)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(114, 14)
        Me.Label18.TabIndex = 8
        Me.Label18.Tag = "EDR00075"
        Me.Label18.Text = "_Energetická hodnota:"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(527, 47)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(13, 14)
        Me.Label34.TabIndex = 92
        Me.Label34.Text = "g"
        '
        'FTEnergyValue
        '
        Me.FTEnergyValue.Location = New System.Drawing.Point(144, 21)
        Me.FTEnergyValue.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.FTEnergyValue.Name = "FTEnergyValue"
        Me.FTEnergyValue.Size = New System.Drawing.Size(102, 20)
        Me.FTEnergyValue.TabIndex = 1
        Me.FTEnergyValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(252, 49)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(13, 14)
        Me.Label33.TabIndex = 91
        Me.Label33.Text = "g"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(276, 69)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(59, 14)
        Me.LinkLabel2.TabIndex = 5
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Tag = "EDM00008"
        Me.LinkLabel2.Text = "_Vypočítat"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(527, 23)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(13, 14)
        Me.Label32.TabIndex = 90
        Me.Label32.Text = "g"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(309, 23)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(58, 14)
        Me.Label28.TabIndex = 83
        Me.Label28.Tag = "EDR00083"
        Me.Label28.Text = "_Bílkoviny:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(14, 47)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(65, 14)
        Me.Label29.TabIndex = 84
        Me.Label29.Tag = "EDR00084"
        Me.Label29.Text = "_Sacharidy:"
        '
        'FTFats
        '
        Me.FTFats.DecimalPlaces = 2
        Me.FTFats.Location = New System.Drawing.Point(419, 45)
        Me.FTFats.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.FTFats.Name = "FTFats"
        Me.FTFats.Size = New System.Drawing.Size(102, 20)
        Me.FTFats.TabIndex = 4
        Me.FTFats.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(309, 47)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(39, 14)
        Me.Label30.TabIndex = 85
        Me.Label30.Tag = "EDR00085"
        Me.Label30.Text = "_Tuky:"
        '
        'FTCarbohydrate
        '
        Me.FTCarbohydrate.DecimalPlaces = 2
        Me.FTCarbohydrate.Location = New System.Drawing.Point(144, 47)
        Me.FTCarbohydrate.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.FTCarbohydrate.Name = "FTCarbohydrate"
        Me.FTCarbohydrate.Size = New System.Drawing.Size(102, 20)
        Me.FTCarbohydrate.TabIndex = 3
        Me.FTCarbohydrate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FTProtein
        '
        Me.FTProtein.DecimalPlaces = 2
        Me.FTProtein.Location = New System.Drawing.Point(419, 21)
        Me.FTProtein.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.FTProtein.Name = "FTProtein"
        Me.FTProtein.Size = New System.Drawing.Size(102, 20)
        Me.FTProtein.TabIndex = 2
        Me.FTProtein.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(252, 23)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(17, 14)
        Me.Label19.TabIndex = 10
        Me.Label19.Text = "kJ"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(480, 228)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(67, 22)
        Me.Button6.TabIndex = 9
        Me.Button6.Tag = "EDR00034"
        Me.Button6.Text = "_Vymazat"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'FTagsList
        '
        Me.FTagsList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FTagsList.FormattingEnabled = True
        Me.FTagsList.ItemHeight = 14
        Me.FTagsList.Location = New System.Drawing.Point(146, 228)
        Me.FTagsList.Name = "FTagsList"
        Me.FTagsList.Size = New System.Drawing.Size(328, 72)
        Me.FTagsList.TabIndex = 8
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(480, 200)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(67, 22)
        Me.Button5.TabIndex = 7
        Me.Button5.Tag = "EDR00032"
        Me.Button5.Text = "_Přidat"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'FTag
        '
        Me.FTag.FormattingEnabled = True
        Me.FTag.Location = New System.Drawing.Point(146, 200)
        Me.FTag.Name = "FTag"
        Me.FTag.Size = New System.Drawing.Size(328, 22)
        Me.FTag.TabIndex = 6
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(212, 316)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(34, 14)
        Me.Label20.TabIndex = 81
        Me.Label20.Text = "http://"
        '
        'FTWWW1
        '
        Me.FTWWW1.Location = New System.Drawing.Point(249, 313)
        Me.FTWWW1.MaxLength = 255
        Me.FTWWW1.Name = "FTWWW1"
        Me.FTWWW1.Size = New System.Drawing.Size(334, 20)
        Me.FTWWW1.TabIndex = 11
        Me.FTWWW1.Tag = "EDR00030"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(163, 315)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(46, 14)
        Me.Label11.TabIndex = 78
        Me.Label11.Tag = "EDR00030"
        Me.Label11.Text = "_Www:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(30, 342)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 14)
        Me.Label10.TabIndex = 77
        Me.Label10.Tag = "EDR00041"
        Me.Label10.Text = "_Klíčová slova:"
        '
        'FTIsOnline
        '
        Me.FTIsOnline.AutoSize = True
        Me.FTIsOnline.Location = New System.Drawing.Point(31, 314)
        Me.FTIsOnline.Name = "FTIsOnline"
        Me.FTIsOnline.Size = New System.Drawing.Size(96, 18)
        Me.FTIsOnline.TabIndex = 10
        Me.FTIsOnline.Tag = "EDR00023"
        Me.FTIsOnline.Text = "_Online recept"
        Me.FTIsOnline.UseVisualStyleBackColor = True
        '
        'FTSearchText
        '
        Me.FTSearchText.Location = New System.Drawing.Point(133, 339)
        Me.FTSearchText.Name = "FTSearchText"
        Me.FTSearchText.Size = New System.Drawing.Size(450, 20)
        Me.FTSearchText.TabIndex = 12
        Me.FTSearchText.Tag = "EDR00041"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(16, 204)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(33, 14)
        Me.Label21.TabIndex = 11
        Me.Label21.Tag = "EDR00076"
        Me.Label21.Text = "_Tag:"
        '
        'FTLanguage
        '
        Me.FTLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FTLanguage.FormattingEnabled = True
        Me.FTLanguage.Location = New System.Drawing.Point(146, 55)
        Me.FTLanguage.Name = "FTLanguage"
        Me.FTLanguage.Size = New System.Drawing.Size(250, 22)
        Me.FTLanguage.TabIndex = 4
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(16, 58)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(44, 14)
        Me.Label15.TabIndex = 6
        Me.Label15.Tag = "EDR00065"
        Me.Label15.Text = "_Jazyk:"
        '
        'FTSubCategory
        '
        Me.FTSubCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FTSubCategory.FormattingEnabled = True
        Me.FTSubCategory.Location = New System.Drawing.Point(146, 27)
        Me.FTSubCategory.Name = "FTSubCategory"
        Me.FTSubCategory.Size = New System.Drawing.Size(250, 22)
        Me.FTSubCategory.TabIndex = 3
        Me.FTSubCategory.Tag = "EDR00064"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(16, 30)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(78, 14)
        Me.Label12.TabIndex = 4
        Me.Label12.Tag = "EDR00064"
        Me.Label12.Text = "_Podkategorie:"
        '
        'FTUserItem3
        '
        Me.FTUserItem3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FTUserItem3.FormattingEnabled = True
        Me.FTUserItem3.Location = New System.Drawing.Point(146, 432)
        Me.FTUserItem3.Name = "FTUserItem3"
        Me.FTUserItem3.Size = New System.Drawing.Size(250, 22)
        Me.FTUserItem3.TabIndex = 15
        '
        'FTUserItem2
        '
        Me.FTUserItem2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FTUserItem2.FormattingEnabled = True
        Me.FTUserItem2.Location = New System.Drawing.Point(146, 404)
        Me.FTUserItem2.Name = "FTUserItem2"
        Me.FTUserItem2.Size = New System.Drawing.Size(250, 22)
        Me.FTUserItem2.TabIndex = 14
        '
        'FTUserItem1
        '
        Me.FTUserItem1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FTUserItem1.FormattingEnabled = True
        Me.FTUserItem1.Location = New System.Drawing.Point(146, 376)
        Me.FTUserItem1.Name = "FTUserItem1"
        Me.FTUserItem1.Size = New System.Drawing.Size(250, 22)
        Me.FTUserItem1.TabIndex = 13
        '
        'FLUserItem3
        '
        Me.FLUserItem3.AutoSize = True
        Me.FLUserItem3.Location = New System.Drawing.Point(16, 435)
        Me.FLUserItem3.Name = "FLUserItem3"
        Me.FLUserItem3.Size = New System.Drawing.Size(45, 14)
        Me.FLUserItem3.TabIndex = 2
        Me.FLUserItem3.Text = "Label12"
        '
        'FLUserItem2
        '
        Me.FLUserItem2.AutoSize = True
        Me.FLUserItem2.Location = New System.Drawing.Point(16, 407)
        Me.FLUserItem2.Name = "FLUserItem2"
        Me.FLUserItem2.Size = New System.Drawing.Size(47, 14)
        Me.FLUserItem2.TabIndex = 1
        Me.FLUserItem2.Text = "Label11:"
        '
        'FLUserItem1
        '
        Me.FLUserItem1.AutoSize = True
        Me.FLUserItem1.Location = New System.Drawing.Point(16, 379)
        Me.FLUserItem1.Name = "FLUserItem1"
        Me.FLUserItem1.Size = New System.Drawing.Size(48, 14)
        Me.FLUserItem1.TabIndex = 0
        Me.FLUserItem1.Text = "Label10:"
        '
        'FIKlicovaSlova
        '
        Me.FIKlicovaSlova.Image = CType(resources.GetObject("FIKlicovaSlova.Image"), System.Drawing.Image)
        Me.FIKlicovaSlova.Location = New System.Drawing.Point(14, 342)
        Me.FIKlicovaSlova.Name = "FIKlicovaSlova"
        Me.FIKlicovaSlova.Size = New System.Drawing.Size(12, 12)
        Me.FIKlicovaSlova.TabIndex = 79
        Me.FIKlicovaSlova.TabStop = False
        '
        'FIOnline
        '
        Me.FIOnline.Image = CType(resources.GetObject("FIOnline.Image"), System.Drawing.Image)
        Me.FIOnline.Location = New System.Drawing.Point(14, 317)
        Me.FIOnline.Name = "FIOnline"
        Me.FIOnline.Size = New System.Drawing.Size(12, 12)
        Me.FIOnline.TabIndex = 80
        Me.FIOnline.TabStop = False
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.FTNote)
        Me.TabPage5.Location = New System.Drawing.Point(4, 23)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(622, 469)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Tag = "EDR00006"
        Me.TabPage5.Text = "_Poznámka"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'FTNote
        '
        Me.FTNote.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTNote.Location = New System.Drawing.Point(0, 0)
        Me.FTNote.Multiline = True
        Me.FTNote.Name = "FTNote"
        Me.FTNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.FTNote.Size = New System.Drawing.Size(622, 469)
        Me.FTNote.TabIndex = 0
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.WFPicture)
        Me.TabPage6.Controls.Add(Me.FPicture)
        Me.TabPage6.Controls.Add(Me.FTPictureInfo)
        Me.TabPage6.Controls.Add(Me.FBPictureDelete)
        Me.TabPage6.Controls.Add(Me.FBPicture)
        Me.TabPage6.Location = New System.Drawing.Point(4, 23)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(622, 469)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Tag = "EDR00007"
        Me.TabPage6.Text = "_Obrázek"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'WFPicture
        '
        Me.WFPicture.IsWebBrowserContextMenuEnabled = False
        Me.WFPicture.Location = New System.Drawing.Point(15, 20)
        Me.WFPicture.MinimumSize = New System.Drawing.Size(564, 398)
        Me.WFPicture.Name = "WFPicture"
        Me.WFPicture.ScriptErrorsSuppressed = True
        Me.WFPicture.ScrollBarsEnabled = False
        Me.WFPicture.Size = New System.Drawing.Size(564, 398)
        Me.WFPicture.TabIndex = 6
        Me.WFPicture.WebBrowserShortcutsEnabled = False
        '
        'FPicture
        '
        Me.FPicture.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FPicture.Location = New System.Drawing.Point(244, 125)
        Me.FPicture.Name = "FPicture"
        Me.FPicture.Size = New System.Drawing.Size(156, 144)
        Me.FPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.FPicture.TabIndex = 5
        Me.FPicture.TabStop = False
        Me.FPicture.Visible = False
        '
        'FTPictureInfo
        '
        Me.FTPictureInfo.Enabled = False
        Me.FTPictureInfo.Location = New System.Drawing.Point(115, 437)
        Me.FTPictureInfo.Name = "FTPictureInfo"
        Me.FTPictureInfo.Size = New System.Drawing.Size(494, 20)
        Me.FTPictureInfo.TabIndex = 4
        '
        'FBPictureDelete
        '
        Me.FBPictureDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.FBPictureDelete.Location = New System.Drawing.Point(82, 434)
        Me.FBPictureDelete.Name = "FBPictureDelete"
        Me.FBPictureDelete.Size = New System.Drawing.Size(23, 23)
        Me.FBPictureDelete.TabIndex = 3
        Me.FBPictureDelete.Text = "X"
        Me.FBPictureDelete.UseVisualStyleBackColor = True
        '
        'FBPicture
        '
        Me.FBPicture.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.FBPicture.Location = New System.Drawing.Point(15, 434)
        Me.FBPicture.Name = "FBPicture"
        Me.FBPicture.Size = New System.Drawing.Size(67, 23)
        Me.FBPicture.TabIndex = 2
        Me.FBPicture.Tag = "EDR00031"
        Me.FBPicture.Text = "_Obrázek..."
        Me.FBPicture.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.LinkLabel1)
        Me.TabPage8.Controls.Add(Me.FTVideo)
        Me.TabPage8.Controls.Add(Me.Label16)
        Me.TabPage8.Controls.Add(Me.WebBrowser_Video)
        Me.TabPage8.Location = New System.Drawing.Point(4, 23)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(622, 469)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Tag = "EDR00068"
        Me.TabPage8.Text = "_Video"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(110, 446)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(81, 14)
        Me.LinkLabel1.TabIndex = 3
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Tag = "EDR00069"
        Me.LinkLabel1.Text = "_zobrazit video"
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FTVideo
        '
        Me.FTVideo.Location = New System.Drawing.Point(95, 420)
        Me.FTVideo.Name = "FTVideo"
        Me.FTVideo.Size = New System.Drawing.Size(510, 20)
        Me.FTVideo.TabIndex = 2
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(10, 426)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(68, 14)
        Me.Label16.TabIndex = 1
        Me.Label16.Tag = "EDR00070"
        Me.Label16.Text = "_Html odkaz:"
        '
        'WebBrowser_Video
        '
        Me.WebBrowser_Video.IsWebBrowserContextMenuEnabled = False
        Me.WebBrowser_Video.Location = New System.Drawing.Point(13, 6)
        Me.WebBrowser_Video.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser_Video.Name = "WebBrowser_Video"
        Me.WebBrowser_Video.Size = New System.Drawing.Size(605, 408)
        Me.WebBrowser_Video.TabIndex = 0
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Label17)
        Me.TabPage7.Controls.Add(Me.FTAuthorPictureInfo)
        Me.TabPage7.Controls.Add(Me.FBAuthorPictureDelete)
        Me.TabPage7.Controls.Add(Me.FBAuthorPicture)
        Me.TabPage7.Controls.Add(Me.FTWww)
        Me.TabPage7.Controls.Add(Me.Label14)
        Me.TabPage7.Controls.Add(Me.FTAuthor)
        Me.TabPage7.Controls.Add(Me.Label13)
        Me.TabPage7.Controls.Add(Me.FPictureAuthor)
        Me.TabPage7.Location = New System.Drawing.Point(4, 23)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(622, 469)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Tag = "EDR00008"
        Me.TabPage7.Text = "_Autor"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(81, 46)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(34, 14)
        Me.Label17.TabIndex = 73
        Me.Label17.Text = "http://"
        '
        'FTAuthorPictureInfo
        '
        Me.FTAuthorPictureInfo.Enabled = False
        Me.FTAuthorPictureInfo.Location = New System.Drawing.Point(120, 435)
        Me.FTAuthorPictureInfo.Name = "FTAuthorPictureInfo"
        Me.FTAuthorPictureInfo.Size = New System.Drawing.Size(422, 20)
        Me.FTAuthorPictureInfo.TabIndex = 7
        '
        'FBAuthorPictureDelete
        '
        Me.FBAuthorPictureDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.FBAuthorPictureDelete.Location = New System.Drawing.Point(84, 432)
        Me.FBAuthorPictureDelete.Name = "FBAuthorPictureDelete"
        Me.FBAuthorPictureDelete.Size = New System.Drawing.Size(23, 23)
        Me.FBAuthorPictureDelete.TabIndex = 3
        Me.FBAuthorPictureDelete.Text = "X"
        Me.FBAuthorPictureDelete.UseVisualStyleBackColor = True
        '
        'FBAuthorPicture
        '
        Me.FBAuthorPicture.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.FBAuthorPicture.Location = New System.Drawing.Point(20, 432)
        Me.FBAuthorPicture.Name = "FBAuthorPicture"
        Me.FBAuthorPicture.Size = New System.Drawing.Size(67, 23)
        Me.FBAuthorPicture.TabIndex = 2
        Me.FBAuthorPicture.Tag = "EDR00031"
        Me.FBAuthorPicture.Text = "_Obrázek..."
        Me.FBAuthorPicture.UseVisualStyleBackColor = True
        '
        'FTWww
        '
        Me.FTWww.Location = New System.Drawing.Point(120, 43)
        Me.FTWww.MaxLength = 255
        Me.FTWww.Name = "FTWww"
        Me.FTWww.Size = New System.Drawing.Size(422, 20)
        Me.FTWww.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(17, 46)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(46, 14)
        Me.Label14.TabIndex = 2
        Me.Label14.Tag = "EDR00030"
        Me.Label14.Text = "_Www:"
        '
        'FTAuthor
        '
        Me.FTAuthor.Location = New System.Drawing.Point(120, 17)
        Me.FTAuthor.MaxLength = 100
        Me.FTAuthor.Name = "FTAuthor"
        Me.FTAuthor.Size = New System.Drawing.Size(422, 20)
        Me.FTAuthor.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(17, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(43, 14)
        Me.Label13.TabIndex = 2
        Me.Label13.Tag = "EDR00029"
        Me.Label13.Text = "_Autor:"
        '
        'FPictureAuthor
        '
        Me.FPictureAuthor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FPictureAuthor.Location = New System.Drawing.Point(20, 93)
        Me.FPictureAuthor.Name = "FPictureAuthor"
        Me.FPictureAuthor.Size = New System.Drawing.Size(200, 200)
        Me.FPictureAuthor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.FPictureAuthor.TabIndex = 8
        Me.FPictureAuthor.TabStop = False
        '
        'FBStorno
        '
        Me.FBStorno.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.FBStorno.Location = New System.Drawing.Point(482, 3)
        Me.FBStorno.Name = "FBStorno"
        Me.FBStorno.Size = New System.Drawing.Size(67, 23)
        Me.FBStorno.TabIndex = 19
        Me.FBStorno.Tag = "GLO00004"
        Me.FBStorno.Text = "_Storno"
        Me.FBStorno.UseVisualStyleBackColor = True
        '
        'FBOK
        '
        Me.FBOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.FBOK.Location = New System.Drawing.Point(555, 3)
        Me.FBOK.Name = "FBOK"
        Me.FBOK.Size = New System.Drawing.Size(67, 23)
        Me.FBOK.TabIndex = 18
        Me.FBOK.Tag = "GLO00003"
        Me.FBOK.Text = "_Ok"
        Me.FBOK.UseVisualStyleBackColor = True
        '
        'FLName
        '
        Me.FLName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FLName.Font = New System.Drawing.Font("Arial", 13.68!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FLName.Location = New System.Drawing.Point(3, 0)
        Me.FLName.Name = "FLName"
        Me.FLName.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.FLName.Size = New System.Drawing.Size(630, 30)
        Me.FLName.TabIndex = 0
        Me.FLName.Text = "_"
        '
        'ErrorProvider
        '
        Me.ErrorProvider.ContainerControl = Me
        '
        'ProceduresText
        '
        Me.ProceduresText.Format = ""
        Me.ProceduresText.FormatInfo = Nothing
        Me.ProceduresText.HeaderText = "EDR00028"
        Me.ProceduresText.Width = -1
        '
        'FImagesGrid
        '
        Me.FImagesGrid.ImageStream = CType(resources.GetObject("FImagesGrid.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.FImagesGrid.TransparentColor = System.Drawing.Color.Transparent
        Me.FImagesGrid.Images.SetKeyName(0, "Null.ico")
        Me.FImagesGrid.Images.SetKeyName(1, "picture.png")
        Me.FImagesGrid.Images.SetKeyName(2, "title.png")
        Me.FImagesGrid.Images.SetKeyName(3, "balance.png")
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ToolTipInfo
        '
        Me.ToolTipInfo.AutoPopDelay = 10000
        Me.ToolTipInfo.BackColor = System.Drawing.Color.White
        Me.ToolTipInfo.InitialDelay = 50000
        Me.ToolTipInfo.ReshowDelay = 100
        Me.ToolTipInfo.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.TableLayoutPanel5, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.PictureBox1, 0, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(842, 579)
        Me.TableLayoutPanel4.TabIndex = 1
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.FTabs, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.FLName, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.TableLayoutPanel1, 0, 3)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(203, 3)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 4
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 1.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(636, 573)
        Me.TableLayoutPanel5.TabIndex = 2
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.FBOK, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.FBStorno, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.FTInfoBar, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 538)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(630, 32)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'FTInfoBar
        '
        Me.FTInfoBar.AutoSize = True
        Me.FTInfoBar.Location = New System.Drawing.Point(3, 0)
        Me.FTInfoBar.Name = "FTInfoBar"
        Me.FTInfoBar.Padding = New System.Windows.Forms.Padding(0, 8, 0, 0)
        Me.FTInfoBar.Size = New System.Drawing.Size(0, 22)
        Me.FTInfoBar.TabIndex = 2
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.FEditRecipes
        Me.PictureBox1.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(194, 573)
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'TimerA
        '
        Me.TimerA.Interval = 200
        '
        'TimerB
        '
        Me.TimerB.Interval = 200
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.HeaderText = ""
        Me.DataGridViewImageColumn1.Image = My.Resources.Resources.null
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.Width = 30
        '
        'DataGridViewImageColumn2
        '
        Me.DataGridViewImageColumn2.HeaderText = ""
        Me.DataGridViewImageColumn2.Image = CType(resources.GetObject("DataGridViewImageColumn2.Image"), System.Drawing.Image)
        Me.DataGridViewImageColumn2.Name = "DataGridViewImageColumn2"
        Me.DataGridViewImageColumn2.ReadOnly = True
        Me.DataGridViewImageColumn2.Width = 60
        '
        'DataGridViewImageColumn3
        '
        Me.DataGridViewImageColumn3.HeaderText = ""
        Me.DataGridViewImageColumn3.Image = CType(resources.GetObject("DataGridViewImageColumn3.Image"), System.Drawing.Image)
        Me.DataGridViewImageColumn3.Name = "DataGridViewImageColumn3"
        Me.DataGridViewImageColumn3.ReadOnly = True
        Me.DataGridViewImageColumn3.Width = 60
        '
        'DataGridViewImageColumn4
        '
        Me.DataGridViewImageColumn4.HeaderText = ""
        Me.DataGridViewImageColumn4.Image = CType(resources.GetObject("DataGridViewImageColumn4.Image"), System.Drawing.Image)
        Me.DataGridViewImageColumn4.Name = "DataGridViewImageColumn4"
        Me.DataGridViewImageColumn4.ReadOnly = True
        Me.DataGridViewImageColumn4.Width = 60
        '
        'FEditRecipe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(842, 579)
        Me.Controls.Add(Me.TableLayoutPanel4)
        Me.Font = New System.Drawing.Font("Arial", 7.92!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FEditRecipe"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "EDR00001"
        Me.Text = "_Recept"
        CType(Me.FGridIngredients, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FTabs.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.FTRatingB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatB5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatB4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatB3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatB2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatB1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FTRatingA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatA1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatA2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatA3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatA4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatA5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FTTime_hour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FTTime_min, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.FIPrepocitavat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FTBodyCount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.FIChybnyRecept, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        CType(Me.Ingredient_Quantity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        CType(Me.FGridProcedures, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.FTEnergyValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FTFats, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FTCarbohydrate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FTProtein, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FIKlicovaSlova, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FIOnline, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.FPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        CType(Me.FPictureAuthor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
