Partial Class FMassCorrection
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FMassCorrection))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.Label1 = New System.Windows.Forms.Label
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.CheckBox17 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox13 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox11 = New System.Windows.Forms.CheckBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.CheckBox12 = New System.Windows.Forms.CheckBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.CheckBox15 = New System.Windows.Forms.CheckBox
        Me.CheckBox14 = New System.Windows.Forms.CheckBox
        Me.CheckBox20 = New System.Windows.Forms.CheckBox
        Me.CheckBox23 = New System.Windows.Forms.CheckBox
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.CheckBox16 = New System.Windows.Forms.CheckBox
        Me.CheckBox25 = New System.Windows.Forms.CheckBox
        Me.CheckBox27 = New System.Windows.Forms.CheckBox
        Me.CheckBox28 = New System.Windows.Forms.CheckBox
        Me.CheckBox26 = New System.Windows.Forms.CheckBox
        Me.CheckBox24 = New System.Windows.Forms.CheckBox
        Me.CheckBox18 = New System.Windows.Forms.CheckBox
        Me.CheckBox29 = New System.Windows.Forms.CheckBox
        Me.CheckBox30 = New System.Windows.Forms.CheckBox
        Me.CheckBox31 = New System.Windows.Forms.CheckBox
        Me.CheckBox19 = New System.Windows.Forms.CheckBox
        Me.CheckBox21 = New System.Windows.Forms.CheckBox
        Me.CheckBox22 = New System.Windows.Forms.CheckBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel
        Me.FTDate = New System.Windows.Forms.DateTimePicker
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.FTDateTo = New System.Windows.Forms.DateTimePicker
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel
        Me.FTWWW1 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel
        Me.Label21 = New System.Windows.Forms.Label
        Me.FTTime_hour = New System.Windows.Forms.NumericUpDown
        Me.FTTime_min = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.FTTime_hour2 = New System.Windows.Forms.NumericUpDown
        Me.FTTime_min2 = New System.Windows.Forms.NumericUpDown
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.FTBodyCount = New System.Windows.Forms.NumericUpDown
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.FLUserItem1 = New System.Windows.Forms.Label
        Me.FLUserItem2 = New System.Windows.Forms.Label
        Me.FLUserItem3 = New System.Windows.Forms.Label
        Me.FTUserItem3 = New System.Windows.Forms.ComboBox
        Me.FTUserItem2 = New System.Windows.Forms.ComboBox
        Me.FTUserItem1 = New System.Windows.Forms.ComboBox
        Me.FTSubCategory = New System.Windows.Forms.ComboBox
        Me.TableLayoutPanel11 = New System.Windows.Forms.TableLayoutPanel
        Me.Label29 = New System.Windows.Forms.Label
        Me.FTEnergyValue2 = New System.Windows.Forms.NumericUpDown
        Me.FTEnergyValue = New System.Windows.Forms.NumericUpDown
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.TableLayoutPanel12 = New System.Windows.Forms.TableLayoutPanel
        Me.FTFavourite = New System.Windows.Forms.CheckBox
        Me.TableLayoutPanel13 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel26 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.FTRatingC = New System.Windows.Forms.NumericUpDown
        Me.FRatC5 = New System.Windows.Forms.PictureBox
        Me.FRatC4 = New System.Windows.Forms.PictureBox
        Me.FRatC3 = New System.Windows.Forms.PictureBox
        Me.FRatC2 = New System.Windows.Forms.PictureBox
        Me.FRatC1 = New System.Windows.Forms.PictureBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.FTRatingB = New System.Windows.Forms.NumericUpDown
        Me.FRatB5 = New System.Windows.Forms.PictureBox
        Me.FRatB4 = New System.Windows.Forms.PictureBox
        Me.FRatB3 = New System.Windows.Forms.PictureBox
        Me.FRatB2 = New System.Windows.Forms.PictureBox
        Me.FRatB1 = New System.Windows.Forms.PictureBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.TableLayoutPanel14 = New System.Windows.Forms.TableLayoutPanel
        Me.FTVerifing = New System.Windows.Forms.CheckBox
        Me.TableLayoutPanel15 = New System.Windows.Forms.TableLayoutPanel
        Me.FTIsBio = New System.Windows.Forms.CheckBox
        Me.TableLayoutPanel16 = New System.Windows.Forms.TableLayoutPanel
        Me.FTNotConversion = New System.Windows.Forms.CheckBox
        Me.TableLayoutPanel17 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel24 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.FTRatingA = New System.Windows.Forms.NumericUpDown
        Me.FRatA1 = New System.Windows.Forms.PictureBox
        Me.FRatA2 = New System.Windows.Forms.PictureBox
        Me.FRatA3 = New System.Windows.Forms.PictureBox
        Me.FRatA4 = New System.Windows.Forms.PictureBox
        Me.FRatA5 = New System.Windows.Forms.PictureBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.FTRatingD = New System.Windows.Forms.NumericUpDown
        Me.FRatD1 = New System.Windows.Forms.PictureBox
        Me.FRatD2 = New System.Windows.Forms.PictureBox
        Me.FRatD3 = New System.Windows.Forms.PictureBox
        Me.FRatD4 = New System.Windows.Forms.PictureBox
        Me.FRatD5 = New System.Windows.Forms.PictureBox
        Me.TableLayoutPanel18 = New System.Windows.Forms.TableLayoutPanel
        Me.FTUnit = New System.Windows.Forms.ComboBox
        Me.TableLayoutPanel19 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel33 = New System.Windows.Forms.TableLayoutPanel
        Me.Button7 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.FCOldValues = New System.Windows.Forms.CheckBox
        Me.TableLayoutPanel20 = New System.Windows.Forms.TableLayoutPanel
        Me.FTAuthor = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel21 = New System.Windows.Forms.TableLayoutPanel
        Me.FTComment = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel22 = New System.Windows.Forms.TableLayoutPanel
        Me.FTCountry = New System.Windows.Forms.ComboBox
        Me.TableLayoutPanel23 = New System.Windows.Forms.TableLayoutPanel
        Me.FTLanguage = New System.Windows.Forms.ComboBox
        Me.TableLayoutPanel25 = New System.Windows.Forms.TableLayoutPanel
        Me.Button5 = New System.Windows.Forms.Button
        Me.FTTag = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.FTName = New System.Windows.Forms.TextBox
        Me.FTIngredients = New System.Windows.Forms.TextBox
        Me.FTProcedure = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel27 = New System.Windows.Forms.TableLayoutPanel
        Me.FTIsPicture = New System.Windows.Forms.CheckBox
        Me.TableLayoutPanel28 = New System.Windows.Forms.TableLayoutPanel
        Me.FTIsVideo = New System.Windows.Forms.CheckBox
        Me.TableLayoutPanel29 = New System.Windows.Forms.TableLayoutPanel
        Me.FTIsOwner = New System.Windows.Forms.CheckBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.TableLayoutPanel30 = New System.Windows.Forms.TableLayoutPanel
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.FTProtein = New System.Windows.Forms.NumericUpDown
        Me.FTProtein2 = New System.Windows.Forms.NumericUpDown
        Me.TableLayoutPanel31 = New System.Windows.Forms.TableLayoutPanel
        Me.FTCarbohydrate = New System.Windows.Forms.NumericUpDown
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.FTCarbohydrate2 = New System.Windows.Forms.NumericUpDown
        Me.TableLayoutPanel32 = New System.Windows.Forms.TableLayoutPanel
        Me.FTFats = New System.Windows.Forms.NumericUpDown
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.FTFats2 = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.FTCategory = New System.Windows.Forms.TextBox
        Me.FInfoIcon = New System.Windows.Forms.PictureBox
        Me.FInfoText = New System.Windows.Forms.Label
        Me.FIsSearch = New System.Windows.Forms.CheckBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.FIsMenu = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.OK_Button = New System.Windows.Forms.Button
        Me.TimerA = New System.Windows.Forms.Timer(Me.components)
        Me.TimerB = New System.Windows.Forms.Timer(Me.components)
        Me.TimerC = New System.Windows.Forms.Timer(Me.components)
        Me.TimerD = New System.Windows.Forms.Timer(Me.components)
        Me.FTimerShowInfo = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        CType(Me.FTTime_hour, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FTTime_min, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FTTime_hour2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FTTime_min2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel4.SuspendLayout()
        CType(Me.FTBodyCount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel11.SuspendLayout()
        CType(Me.FTEnergyValue2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FTEnergyValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel12.SuspendLayout()
        Me.TableLayoutPanel13.SuspendLayout()
        Me.TableLayoutPanel26.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.FTRatingC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatC5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatC4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatC3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatC2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatC1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.FTRatingB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatB5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatB4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatB3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatB2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatB1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel14.SuspendLayout()
        Me.TableLayoutPanel15.SuspendLayout()
        Me.TableLayoutPanel16.SuspendLayout()
        Me.TableLayoutPanel17.SuspendLayout()
        Me.TableLayoutPanel24.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.FTRatingA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatA1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatA2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatA3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatA4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatA5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.FTRatingD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatD1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatD2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatD3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatD4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatD5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel18.SuspendLayout()
        Me.TableLayoutPanel19.SuspendLayout()
        Me.TableLayoutPanel33.SuspendLayout()
        Me.TableLayoutPanel20.SuspendLayout()
        Me.TableLayoutPanel21.SuspendLayout()
        Me.TableLayoutPanel22.SuspendLayout()
        Me.TableLayoutPanel23.SuspendLayout()
        Me.TableLayoutPanel25.SuspendLayout()
        Me.TableLayoutPanel27.SuspendLayout()
        Me.TableLayoutPanel28.SuspendLayout()
        Me.TableLayoutPanel29.SuspendLayout()
        Me.TableLayoutPanel30.SuspendLayout()
        CType(Me.FTProtein, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FTProtein2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel31.SuspendLayout()
        CType(Me.FTCarbohydrate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FTCarbohydrate2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel32.SuspendLayout()
        CType(Me.FTFats, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FTFats2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.FInfoIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(799, 573)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.TabControl1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(793, 567)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(0, 0)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(793, 527)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.TableLayoutPanel3)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(785, 498)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Step1"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Label1, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel5, 1, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel6, 0, 3)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 5
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(785, 498)
        Me.TableLayoutPanel3.TabIndex = 19
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(203, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(217, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Tag = "MAC00007"
        Me.Label1.Text = "_Jaké položky si přejete opravit?"
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBox17, 0, 12)
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBox1, 0, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.LinkLabel2, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBox2, 1, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBox13, 0, 9)
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBox3, 0, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBox4, 1, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBox11, 0, 8)
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBox5, 0, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBox7, 0, 6)
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBox12, 1, 9)
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBox10, 1, 8)
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBox9, 1, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBox15, 0, 7)
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBox14, 0, 11)
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBox20, 1, 11)
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBox23, 0, 16)
        Me.TableLayoutPanel5.Controls.Add(Me.LinkLabel1, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBox6, 1, 6)
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBox8, 1, 7)
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBox16, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBox25, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBox27, 0, 10)
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBox28, 1, 10)
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBox26, 1, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBox24, 1, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBox18, 1, 14)
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBox29, 1, 12)
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBox30, 0, 13)
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBox31, 1, 13)
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBox19, 0, 14)
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBox21, 0, 15)
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBox22, 1, 15)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(203, 66)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 18
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(579, 409)
        Me.TableLayoutPanel5.TabIndex = 27
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox17.Location = New System.Drawing.Point(3, 267)
        Me.CheckBox17.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(286, 19)
        Me.CheckBox17.TabIndex = 19
        Me.CheckBox17.Tag = "EDR00075"
        Me.CheckBox17.Text = "_Energetická hodnota"
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox1.Location = New System.Drawing.Point(3, 69)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(286, 19)
        Me.CheckBox1.TabIndex = 3
        Me.CheckBox1.Tag = "EDR00010"
        Me.CheckBox1.Text = "_Kategorie"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(292, 0)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(90, 13)
        Me.LinkLabel2.TabIndex = 2
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Tag = "MAC00008"
        Me.LinkLabel2.Text = "_Žádnou položku"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox2.Location = New System.Drawing.Point(292, 69)
        Me.CheckBox2.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(287, 19)
        Me.CheckBox2.TabIndex = 4
        Me.CheckBox2.Tag = "EDR00011"
        Me.CheckBox2.Text = "_Datum"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox13.Location = New System.Drawing.Point(3, 201)
        Me.CheckBox13.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(286, 19)
        Me.CheckBox13.TabIndex = 15
        Me.CheckBox13.Tag = "EDR00018"
        Me.CheckBox13.Text = "_Náročnost"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox3.Location = New System.Drawing.Point(3, 91)
        Me.CheckBox3.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(286, 19)
        Me.CheckBox3.TabIndex = 5
        Me.CheckBox3.Tag = "EDR00008"
        Me.CheckBox3.Text = "_Autor"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox4.Location = New System.Drawing.Point(292, 91)
        Me.CheckBox4.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(287, 19)
        Me.CheckBox4.TabIndex = 6
        Me.CheckBox4.Tag = "EDR00030"
        Me.CheckBox4.Text = "_Www"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox11.Location = New System.Drawing.Point(3, 179)
        Me.CheckBox11.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(286, 19)
        Me.CheckBox11.TabIndex = 13
        Me.CheckBox11.Tag = "EDR00017"
        Me.CheckBox11.Text = "_Hodnocení"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox5.Location = New System.Drawing.Point(3, 113)
        Me.CheckBox5.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(286, 19)
        Me.CheckBox5.TabIndex = 7
        Me.CheckBox5.Tag = "EDR00006"
        Me.CheckBox5.Text = "_Poznámka"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox7.Location = New System.Drawing.Point(3, 135)
        Me.CheckBox7.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(286, 19)
        Me.CheckBox7.TabIndex = 9
        Me.CheckBox7.Tag = "EDR00013"
        Me.CheckBox7.Text = "_Množství"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox12.Location = New System.Drawing.Point(292, 201)
        Me.CheckBox12.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(287, 19)
        Me.CheckBox12.TabIndex = 16
        Me.CheckBox12.Tag = "EDR00022"
        Me.CheckBox12.Text = "_Oblíbený"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox10.Location = New System.Drawing.Point(292, 179)
        Me.CheckBox10.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(287, 19)
        Me.CheckBox10.TabIndex = 14
        Me.CheckBox10.Tag = "EDR00016"
        Me.CheckBox10.Text = "_Vyzkoušeno"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox9.Location = New System.Drawing.Point(292, 113)
        Me.CheckBox9.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(287, 19)
        Me.CheckBox9.TabIndex = 8
        Me.CheckBox9.Tag = "EDR00014"
        Me.CheckBox9.Text = "_Doba přípravy"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox15.Location = New System.Drawing.Point(3, 157)
        Me.CheckBox15.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(286, 19)
        Me.CheckBox15.TabIndex = 11
        Me.CheckBox15.Tag = "EDR00020"
        Me.CheckBox15.Text = "_Bio"
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox14.Location = New System.Drawing.Point(3, 245)
        Me.CheckBox14.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(286, 19)
        Me.CheckBox14.TabIndex = 17
        Me.CheckBox14.Tag = "EDR00019"
        Me.CheckBox14.Text = "_Země"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox20.Location = New System.Drawing.Point(292, 245)
        Me.CheckBox20.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(287, 19)
        Me.CheckBox20.TabIndex = 18
        Me.CheckBox20.Tag = "EDR00065"
        Me.CheckBox20.Text = "_Jazyk"
        Me.CheckBox20.UseVisualStyleBackColor = True
        '
        'CheckBox23
        '
        Me.CheckBox23.AutoSize = True
        Me.CheckBox23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox23.Location = New System.Drawing.Point(3, 355)
        Me.CheckBox23.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(286, 19)
        Me.CheckBox23.TabIndex = 23
        Me.CheckBox23.Text = "CheckBox23"
        Me.CheckBox23.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(3, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(93, 13)
        Me.LinkLabel1.TabIndex = 1
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Tag = "MAC00009"
        Me.LinkLabel1.Text = "_Všechny položky"
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox6.Location = New System.Drawing.Point(292, 135)
        Me.CheckBox6.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(287, 19)
        Me.CheckBox6.TabIndex = 25
        Me.CheckBox6.Tag = "EDR00012"
        Me.CheckBox6.Text = "_Přepočítávat suroviny"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox8.Location = New System.Drawing.Point(292, 157)
        Me.CheckBox8.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(287, 19)
        Me.CheckBox8.TabIndex = 26
        Me.CheckBox8.Tag = "EDR00074"
        Me.CheckBox8.Text = "_Jednotka množství"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox16.Location = New System.Drawing.Point(3, 25)
        Me.CheckBox16.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(286, 19)
        Me.CheckBox16.TabIndex = 27
        Me.CheckBox16.Tag = "EDR00009"
        Me.CheckBox16.Text = "_Název"
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'CheckBox25
        '
        Me.CheckBox25.AutoSize = True
        Me.CheckBox25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox25.Location = New System.Drawing.Point(3, 47)
        Me.CheckBox25.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(286, 19)
        Me.CheckBox25.TabIndex = 29
        Me.CheckBox25.Tag = "EDR00004"
        Me.CheckBox25.Text = "_Postup"
        Me.CheckBox25.UseVisualStyleBackColor = True
        '
        'CheckBox27
        '
        Me.CheckBox27.AutoSize = True
        Me.CheckBox27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox27.Location = New System.Drawing.Point(3, 223)
        Me.CheckBox27.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Size = New System.Drawing.Size(286, 19)
        Me.CheckBox27.TabIndex = 31
        Me.CheckBox27.Tag = "SER00005"
        Me.CheckBox27.Text = "_S obrázkem"
        Me.CheckBox27.UseVisualStyleBackColor = True
        '
        'CheckBox28
        '
        Me.CheckBox28.AutoSize = True
        Me.CheckBox28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox28.Location = New System.Drawing.Point(292, 223)
        Me.CheckBox28.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Size = New System.Drawing.Size(287, 19)
        Me.CheckBox28.TabIndex = 32
        Me.CheckBox28.Tag = "SER00006"
        Me.CheckBox28.Text = "_S videem"
        Me.CheckBox28.UseVisualStyleBackColor = True
        '
        'CheckBox26
        '
        Me.CheckBox26.AutoSize = True
        Me.CheckBox26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox26.Location = New System.Drawing.Point(292, 25)
        Me.CheckBox26.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(287, 19)
        Me.CheckBox26.TabIndex = 30
        Me.CheckBox26.Tag = "SER00008"
        Me.CheckBox26.Text = "_Vlastní"
        Me.CheckBox26.UseVisualStyleBackColor = True
        '
        'CheckBox24
        '
        Me.CheckBox24.AutoSize = True
        Me.CheckBox24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox24.Location = New System.Drawing.Point(292, 47)
        Me.CheckBox24.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(287, 19)
        Me.CheckBox24.TabIndex = 28
        Me.CheckBox24.Tag = "EDR00003"
        Me.CheckBox24.Text = "_Suroviny"
        Me.CheckBox24.UseVisualStyleBackColor = True
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox18.Location = New System.Drawing.Point(292, 311)
        Me.CheckBox18.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(287, 19)
        Me.CheckBox18.TabIndex = 20
        Me.CheckBox18.Tag = "EDR00076"
        Me.CheckBox18.Text = "_Štítek"
        Me.CheckBox18.UseVisualStyleBackColor = True
        '
        'CheckBox29
        '
        Me.CheckBox29.AutoSize = True
        Me.CheckBox29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox29.Location = New System.Drawing.Point(292, 267)
        Me.CheckBox29.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.Size = New System.Drawing.Size(287, 19)
        Me.CheckBox29.TabIndex = 33
        Me.CheckBox29.Tag = "EDR00083"
        Me.CheckBox29.Text = "_Bílkoviny"
        Me.CheckBox29.UseVisualStyleBackColor = True
        '
        'CheckBox30
        '
        Me.CheckBox30.AutoSize = True
        Me.CheckBox30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox30.Location = New System.Drawing.Point(3, 289)
        Me.CheckBox30.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.Size = New System.Drawing.Size(286, 19)
        Me.CheckBox30.TabIndex = 34
        Me.CheckBox30.Tag = "EDR00084"
        Me.CheckBox30.Text = "_Sacharidy"
        Me.CheckBox30.UseVisualStyleBackColor = True
        '
        'CheckBox31
        '
        Me.CheckBox31.AutoSize = True
        Me.CheckBox31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox31.Location = New System.Drawing.Point(292, 289)
        Me.CheckBox31.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.Size = New System.Drawing.Size(287, 19)
        Me.CheckBox31.TabIndex = 35
        Me.CheckBox31.Tag = "EDR00085"
        Me.CheckBox31.Text = "_Tuky"
        Me.CheckBox31.UseVisualStyleBackColor = True
        '
        'CheckBox19
        '
        Me.CheckBox19.AutoSize = True
        Me.CheckBox19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox19.Location = New System.Drawing.Point(3, 311)
        Me.CheckBox19.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(286, 19)
        Me.CheckBox19.TabIndex = 21
        Me.CheckBox19.Tag = "EDR00064"
        Me.CheckBox19.Text = "_Podkategorie"
        Me.CheckBox19.UseVisualStyleBackColor = True
        '
        'CheckBox21
        '
        Me.CheckBox21.AutoSize = True
        Me.CheckBox21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox21.Location = New System.Drawing.Point(3, 333)
        Me.CheckBox21.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(286, 19)
        Me.CheckBox21.TabIndex = 22
        Me.CheckBox21.Text = "CheckBox21"
        Me.CheckBox21.UseVisualStyleBackColor = True
        '
        'CheckBox22
        '
        Me.CheckBox22.AutoSize = True
        Me.CheckBox22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox22.Location = New System.Drawing.Point(292, 333)
        Me.CheckBox22.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(287, 19)
        Me.CheckBox22.TabIndex = 24
        Me.CheckBox22.Text = "CheckBox22"
        Me.CheckBox22.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.PictureBox1)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(3, 66)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(194, 409)
        Me.Panel6.TabIndex = 28
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.FEdits
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(194, 409)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.TableLayoutPanel10)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(785, 498)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Step2"
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.AutoScroll = True
        Me.TableLayoutPanel10.ColumnCount = 1
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.TableLayoutPanel6, 0, 2)
        Me.TableLayoutPanel10.Controls.Add(Me.Label2, 0, 1)
        Me.TableLayoutPanel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel10.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 3
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(785, 498)
        Me.TableLayoutPanel10.TabIndex = 0
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.AutoScroll = True
        Me.TableLayoutPanel6.ColumnCount = 4
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 360.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel6.Controls.Add(Me.Label3, 1, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.Label4, 1, 5)
        Me.TableLayoutPanel6.Controls.Add(Me.Label19, 1, 6)
        Me.TableLayoutPanel6.Controls.Add(Me.Label11, 1, 7)
        Me.TableLayoutPanel6.Controls.Add(Me.Label90, 1, 8)
        Me.TableLayoutPanel6.Controls.Add(Me.Label5, 1, 9)
        Me.TableLayoutPanel6.Controls.Add(Me.Label6, 1, 10)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel7, 2, 5)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel8, 2, 7)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel9, 2, 9)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel4, 2, 10)
        Me.TableLayoutPanel6.Controls.Add(Me.Label12, 1, 11)
        Me.TableLayoutPanel6.Controls.Add(Me.Label15, 1, 13)
        Me.TableLayoutPanel6.Controls.Add(Me.Label10, 1, 12)
        Me.TableLayoutPanel6.Controls.Add(Me.Label8, 1, 14)
        Me.TableLayoutPanel6.Controls.Add(Me.Label13, 1, 16)
        Me.TableLayoutPanel6.Controls.Add(Me.Label9, 1, 17)
        Me.TableLayoutPanel6.Controls.Add(Me.Label14, 1, 18)
        Me.TableLayoutPanel6.Controls.Add(Me.Label16, 1, 21)
        Me.TableLayoutPanel6.Controls.Add(Me.Label18, 1, 22)
        Me.TableLayoutPanel6.Controls.Add(Me.Label22, 1, 23)
        Me.TableLayoutPanel6.Controls.Add(Me.Label17, 1, 27)
        Me.TableLayoutPanel6.Controls.Add(Me.Label23, 1, 28)
        Me.TableLayoutPanel6.Controls.Add(Me.FLUserItem1, 1, 29)
        Me.TableLayoutPanel6.Controls.Add(Me.FLUserItem2, 1, 30)
        Me.TableLayoutPanel6.Controls.Add(Me.FLUserItem3, 1, 31)
        Me.TableLayoutPanel6.Controls.Add(Me.FTUserItem3, 2, 31)
        Me.TableLayoutPanel6.Controls.Add(Me.FTUserItem2, 2, 30)
        Me.TableLayoutPanel6.Controls.Add(Me.FTUserItem1, 2, 29)
        Me.TableLayoutPanel6.Controls.Add(Me.FTSubCategory, 2, 28)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel11, 2, 23)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel12, 2, 18)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel13, 2, 17)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel14, 2, 16)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel15, 2, 13)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel16, 2, 11)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel17, 2, 14)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel18, 2, 12)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel19, 2, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel20, 2, 6)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel21, 2, 8)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel22, 2, 21)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel23, 2, 22)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel25, 2, 27)
        Me.TableLayoutPanel6.Controls.Add(Me.Label36, 1, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.Label37, 1, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.Label38, 1, 4)
        Me.TableLayoutPanel6.Controls.Add(Me.Label39, 1, 15)
        Me.TableLayoutPanel6.Controls.Add(Me.Label40, 1, 19)
        Me.TableLayoutPanel6.Controls.Add(Me.Label43, 1, 20)
        Me.TableLayoutPanel6.Controls.Add(Me.FTName, 2, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.FTIngredients, 2, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.FTProcedure, 2, 4)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel27, 2, 19)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel28, 2, 20)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel29, 2, 15)
        Me.TableLayoutPanel6.Controls.Add(Me.Label44, 1, 24)
        Me.TableLayoutPanel6.Controls.Add(Me.Label45, 1, 25)
        Me.TableLayoutPanel6.Controls.Add(Me.Label46, 1, 26)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel30, 2, 24)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel31, 2, 25)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel32, 2, 26)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(3, 45)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 33
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(779, 450)
        Me.TableLayoutPanel6.TabIndex = 20
        Me.TableLayoutPanel6.TabStop = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(18, 38)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(164, 18)
        Me.Label3.TabIndex = 32
        Me.Label3.Tag = "EDR00010"
        Me.Label3.Text = "_Kategorie:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(18, 107)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(164, 18)
        Me.Label4.TabIndex = 33
        Me.Label4.Tag = "EDR00011"
        Me.Label4.Text = "_Datum:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label19.Location = New System.Drawing.Point(18, 130)
        Me.Label19.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(164, 18)
        Me.Label19.TabIndex = 70
        Me.Label19.Tag = "EDR00008"
        Me.Label19.Text = "_Autor:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Location = New System.Drawing.Point(18, 153)
        Me.Label11.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(164, 18)
        Me.Label11.TabIndex = 72
        Me.Label11.Tag = "EDR00030"
        Me.Label11.Text = "_Www:"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label90.Location = New System.Drawing.Point(18, 176)
        Me.Label90.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(164, 18)
        Me.Label90.TabIndex = 76
        Me.Label90.Tag = "EDR00006"
        Me.Label90.Text = "_Poznámka:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Location = New System.Drawing.Point(18, 199)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(164, 18)
        Me.Label5.TabIndex = 78
        Me.Label5.Tag = "EDR00014"
        Me.Label5.Text = "_Doba přípravy:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Location = New System.Drawing.Point(18, 222)
        Me.Label6.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(164, 18)
        Me.Label6.TabIndex = 80
        Me.Label6.Tag = "EDR00013"
        Me.Label6.Text = "_Množství:"
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.ColumnCount = 5
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.FTDate, 1, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Label41, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Label42, 2, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.FTDateTo, 3, 0)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(185, 102)
        Me.TableLayoutPanel7.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 1
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(360, 23)
        Me.TableLayoutPanel7.TabIndex = 2
        Me.TableLayoutPanel7.TabStop = True
        '
        'FTDate
        '
        Me.FTDate.CustomFormat = ""
        Me.FTDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.FTDate.Location = New System.Drawing.Point(31, 1)
        Me.FTDate.Margin = New System.Windows.Forms.Padding(1)
        Me.FTDate.Name = "FTDate"
        Me.FTDate.Size = New System.Drawing.Size(98, 20)
        Me.FTDate.TabIndex = 2
        Me.FTDate.Tag = "EDR00011"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(3, 5)
        Me.Label41.Margin = New System.Windows.Forms.Padding(3, 5, 0, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(22, 13)
        Me.Label41.TabIndex = 3
        Me.Label41.Tag = "GLO00031"
        Me.Label41.Text = "od:"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(147, 5)
        Me.Label42.Margin = New System.Windows.Forms.Padding(17, 5, 0, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(22, 13)
        Me.Label42.TabIndex = 4
        Me.Label42.Tag = "GLO00032"
        Me.Label42.Text = "do:"
        '
        'FTDateTo
        '
        Me.FTDateTo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTDateTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.FTDateTo.Location = New System.Drawing.Point(171, 1)
        Me.FTDateTo.Margin = New System.Windows.Forms.Padding(1)
        Me.FTDateTo.Name = "FTDateTo"
        Me.FTDateTo.Size = New System.Drawing.Size(98, 20)
        Me.FTDateTo.TabIndex = 5
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.ColumnCount = 2
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.FTWWW1, 1, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Label20, 0, 0)
        Me.TableLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(185, 148)
        Me.TableLayoutPanel8.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 1
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(360, 23)
        Me.TableLayoutPanel8.TabIndex = 4
        Me.TableLayoutPanel8.TabStop = True
        '
        'FTWWW1
        '
        Me.FTWWW1.Location = New System.Drawing.Point(45, 1)
        Me.FTWWW1.Margin = New System.Windows.Forms.Padding(1)
        Me.FTWWW1.MaxLength = 255
        Me.FTWWW1.Name = "FTWWW1"
        Me.FTWWW1.Size = New System.Drawing.Size(314, 20)
        Me.FTWWW1.TabIndex = 28
        Me.FTWWW1.Tag = "EDR00030"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label20.Location = New System.Drawing.Point(3, 5)
        Me.Label20.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(38, 18)
        Me.Label20.TabIndex = 74
        Me.Label20.Text = "http://"
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.ColumnCount = 11
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.Label21, 2, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.FTTime_hour, 1, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.FTTime_min, 3, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Label7, 4, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Label30, 0, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Label31, 5, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.FTTime_hour2, 6, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.FTTime_min2, 8, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Label32, 7, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Label33, 9, 0)
        Me.TableLayoutPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(185, 194)
        Me.TableLayoutPanel9.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 1
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(360, 23)
        Me.TableLayoutPanel9.TabIndex = 6
        Me.TableLayoutPanel9.TabStop = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label21.Location = New System.Drawing.Point(73, 5)
        Me.Label21.Margin = New System.Windows.Forms.Padding(3, 5, 0, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(17, 18)
        Me.Label21.TabIndex = 92
        Me.Label21.Text = "h"
        '
        'FTTime_hour
        '
        Me.FTTime_hour.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTTime_hour.Location = New System.Drawing.Point(31, 1)
        Me.FTTime_hour.Margin = New System.Windows.Forms.Padding(1)
        Me.FTTime_hour.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.FTTime_hour.Name = "FTTime_hour"
        Me.FTTime_hour.Size = New System.Drawing.Size(38, 20)
        Me.FTTime_hour.TabIndex = 30
        '
        'FTTime_min
        '
        Me.FTTime_min.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTTime_min.Location = New System.Drawing.Point(91, 1)
        Me.FTTime_min.Margin = New System.Windows.Forms.Padding(1)
        Me.FTTime_min.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.FTTime_min.Name = "FTTime_min"
        Me.FTTime_min.Size = New System.Drawing.Size(38, 20)
        Me.FTTime_min.TabIndex = 31
        Me.FTTime_min.Tag = "EDR00014"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Location = New System.Drawing.Point(133, 5)
        Me.Label7.Margin = New System.Windows.Forms.Padding(3, 5, 0, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 18)
        Me.Label7.TabIndex = 90
        Me.Label7.Tag = "EDR00015"
        Me.Label7.Text = "min."
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(3, 5)
        Me.Label30.Margin = New System.Windows.Forms.Padding(3, 5, 0, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(22, 13)
        Me.Label30.TabIndex = 91
        Me.Label30.Tag = "GLO00031"
        Me.Label30.Text = "od:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(177, 5)
        Me.Label31.Margin = New System.Windows.Forms.Padding(17, 5, 0, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(22, 13)
        Me.Label31.TabIndex = 93
        Me.Label31.Tag = "GLO00032"
        Me.Label31.Text = "do:"
        '
        'FTTime_hour2
        '
        Me.FTTime_hour2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTTime_hour2.Location = New System.Drawing.Point(201, 1)
        Me.FTTime_hour2.Margin = New System.Windows.Forms.Padding(1)
        Me.FTTime_hour2.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.FTTime_hour2.Name = "FTTime_hour2"
        Me.FTTime_hour2.Size = New System.Drawing.Size(38, 20)
        Me.FTTime_hour2.TabIndex = 94
        '
        'FTTime_min2
        '
        Me.FTTime_min2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTTime_min2.Location = New System.Drawing.Point(261, 1)
        Me.FTTime_min2.Margin = New System.Windows.Forms.Padding(1)
        Me.FTTime_min2.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.FTTime_min2.Name = "FTTime_min2"
        Me.FTTime_min2.Size = New System.Drawing.Size(38, 20)
        Me.FTTime_min2.TabIndex = 95
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(243, 5)
        Me.Label32.Margin = New System.Windows.Forms.Padding(3, 5, 0, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(13, 13)
        Me.Label32.TabIndex = 96
        Me.Label32.Text = "h"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(303, 5)
        Me.Label33.Margin = New System.Windows.Forms.Padding(3, 5, 0, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(26, 13)
        Me.Label33.TabIndex = 97
        Me.Label33.Text = "min."
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.FTBodyCount, 0, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(185, 217)
        Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(360, 23)
        Me.TableLayoutPanel4.TabIndex = 7
        Me.TableLayoutPanel4.TabStop = True
        '
        'FTBodyCount
        '
        Me.FTBodyCount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTBodyCount.Location = New System.Drawing.Point(1, 1)
        Me.FTBodyCount.Margin = New System.Windows.Forms.Padding(1)
        Me.FTBodyCount.Name = "FTBodyCount"
        Me.FTBodyCount.Size = New System.Drawing.Size(48, 20)
        Me.FTBodyCount.TabIndex = 31
        Me.FTBodyCount.Tag = "EDR00013"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label12.Location = New System.Drawing.Point(18, 245)
        Me.Label12.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(164, 18)
        Me.Label12.TabIndex = 86
        Me.Label12.Tag = "EDR00012"
        Me.Label12.Text = "_Přepočítávat suroviny"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label15.Location = New System.Drawing.Point(18, 291)
        Me.Label15.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(164, 18)
        Me.Label15.TabIndex = 87
        Me.Label15.Tag = "EDR00020"
        Me.Label15.Text = "_Bio"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Location = New System.Drawing.Point(18, 268)
        Me.Label10.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(164, 18)
        Me.Label10.TabIndex = 88
        Me.Label10.Tag = "EDR00074"
        Me.Label10.Text = "_Jednotka množství:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Location = New System.Drawing.Point(18, 314)
        Me.Label8.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(164, 18)
        Me.Label8.TabIndex = 89
        Me.Label8.Tag = "EDR00017"
        Me.Label8.Text = "_Hodnocení:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label13.Location = New System.Drawing.Point(18, 360)
        Me.Label13.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(164, 18)
        Me.Label13.TabIndex = 90
        Me.Label13.Tag = "EDR00016"
        Me.Label13.Text = "_Vyzkoušeno"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label9.Location = New System.Drawing.Point(18, 383)
        Me.Label9.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(164, 18)
        Me.Label9.TabIndex = 91
        Me.Label9.Tag = "EDR00018"
        Me.Label9.Text = "_Náročnost:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label14.Location = New System.Drawing.Point(18, 406)
        Me.Label14.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(164, 18)
        Me.Label14.TabIndex = 92
        Me.Label14.Tag = "EDR00022"
        Me.Label14.Text = "_Oblíbený"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label16.Location = New System.Drawing.Point(18, 475)
        Me.Label16.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(164, 18)
        Me.Label16.TabIndex = 93
        Me.Label16.Tag = "EDR00019"
        Me.Label16.Text = "_Země:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label18.Location = New System.Drawing.Point(18, 498)
        Me.Label18.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(164, 18)
        Me.Label18.TabIndex = 94
        Me.Label18.Tag = "EDR00065"
        Me.Label18.Text = "_Jazyk:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label22.Location = New System.Drawing.Point(18, 521)
        Me.Label22.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(164, 18)
        Me.Label22.TabIndex = 95
        Me.Label22.Tag = "EDR00075"
        Me.Label22.Text = "_Energetická hodnota:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label17.Location = New System.Drawing.Point(18, 613)
        Me.Label17.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(164, 18)
        Me.Label17.TabIndex = 96
        Me.Label17.Tag = "EDR00076"
        Me.Label17.Text = "_Štítek:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label23.Location = New System.Drawing.Point(18, 636)
        Me.Label23.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(164, 18)
        Me.Label23.TabIndex = 97
        Me.Label23.Tag = "EDR00064"
        Me.Label23.Text = "_Podkategorie:"
        '
        'FLUserItem1
        '
        Me.FLUserItem1.AutoSize = True
        Me.FLUserItem1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FLUserItem1.Location = New System.Drawing.Point(18, 659)
        Me.FLUserItem1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.FLUserItem1.Name = "FLUserItem1"
        Me.FLUserItem1.Size = New System.Drawing.Size(164, 18)
        Me.FLUserItem1.TabIndex = 98
        Me.FLUserItem1.Text = "Label10:"
        '
        'FLUserItem2
        '
        Me.FLUserItem2.AutoSize = True
        Me.FLUserItem2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FLUserItem2.Location = New System.Drawing.Point(18, 682)
        Me.FLUserItem2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.FLUserItem2.Name = "FLUserItem2"
        Me.FLUserItem2.Size = New System.Drawing.Size(164, 18)
        Me.FLUserItem2.TabIndex = 99
        Me.FLUserItem2.Text = "Label11:"
        '
        'FLUserItem3
        '
        Me.FLUserItem3.AutoSize = True
        Me.FLUserItem3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FLUserItem3.Location = New System.Drawing.Point(18, 705)
        Me.FLUserItem3.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.FLUserItem3.Name = "FLUserItem3"
        Me.FLUserItem3.Size = New System.Drawing.Size(164, 18)
        Me.FLUserItem3.TabIndex = 100
        Me.FLUserItem3.Text = "Label12"
        '
        'FTUserItem3
        '
        Me.FTUserItem3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTUserItem3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FTUserItem3.FormattingEnabled = True
        Me.FTUserItem3.Location = New System.Drawing.Point(186, 701)
        Me.FTUserItem3.Margin = New System.Windows.Forms.Padding(1)
        Me.FTUserItem3.Name = "FTUserItem3"
        Me.FTUserItem3.Size = New System.Drawing.Size(358, 21)
        Me.FTUserItem3.TabIndex = 46
        '
        'FTUserItem2
        '
        Me.FTUserItem2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTUserItem2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FTUserItem2.FormattingEnabled = True
        Me.FTUserItem2.Location = New System.Drawing.Point(186, 678)
        Me.FTUserItem2.Margin = New System.Windows.Forms.Padding(1)
        Me.FTUserItem2.Name = "FTUserItem2"
        Me.FTUserItem2.Size = New System.Drawing.Size(358, 21)
        Me.FTUserItem2.TabIndex = 45
        '
        'FTUserItem1
        '
        Me.FTUserItem1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTUserItem1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FTUserItem1.FormattingEnabled = True
        Me.FTUserItem1.Location = New System.Drawing.Point(186, 655)
        Me.FTUserItem1.Margin = New System.Windows.Forms.Padding(1)
        Me.FTUserItem1.Name = "FTUserItem1"
        Me.FTUserItem1.Size = New System.Drawing.Size(358, 21)
        Me.FTUserItem1.TabIndex = 44
        '
        'FTSubCategory
        '
        Me.FTSubCategory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTSubCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FTSubCategory.FormattingEnabled = True
        Me.FTSubCategory.Location = New System.Drawing.Point(186, 632)
        Me.FTSubCategory.Margin = New System.Windows.Forms.Padding(1)
        Me.FTSubCategory.Name = "FTSubCategory"
        Me.FTSubCategory.Size = New System.Drawing.Size(358, 21)
        Me.FTSubCategory.TabIndex = 43
        Me.FTSubCategory.Tag = "EDR00064"
        '
        'TableLayoutPanel11
        '
        Me.TableLayoutPanel11.ColumnCount = 7
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel11.Controls.Add(Me.Label29, 5, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.FTEnergyValue2, 4, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.FTEnergyValue, 1, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.Label24, 2, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.Label27, 0, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.Label35, 3, 0)
        Me.TableLayoutPanel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel11.Location = New System.Drawing.Point(185, 516)
        Me.TableLayoutPanel11.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        Me.TableLayoutPanel11.RowCount = 1
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel11.Size = New System.Drawing.Size(360, 23)
        Me.TableLayoutPanel11.TabIndex = 17
        Me.TableLayoutPanel11.TabStop = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label29.Location = New System.Drawing.Point(323, 5)
        Me.Label29.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(34, 18)
        Me.Label29.TabIndex = 88
        Me.Label29.Text = "kJ"
        '
        'FTEnergyValue2
        '
        Me.FTEnergyValue2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTEnergyValue2.Location = New System.Drawing.Point(220, 2)
        Me.FTEnergyValue2.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.FTEnergyValue2.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.FTEnergyValue2.Name = "FTEnergyValue2"
        Me.FTEnergyValue2.Size = New System.Drawing.Size(100, 20)
        Me.FTEnergyValue2.TabIndex = 86
        Me.FTEnergyValue2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FTEnergyValue
        '
        Me.FTEnergyValue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTEnergyValue.Location = New System.Drawing.Point(30, 2)
        Me.FTEnergyValue.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.FTEnergyValue.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.FTEnergyValue.Name = "FTEnergyValue"
        Me.FTEnergyValue.Size = New System.Drawing.Size(100, 20)
        Me.FTEnergyValue.TabIndex = 85
        Me.FTEnergyValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label24.Location = New System.Drawing.Point(133, 5)
        Me.Label24.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(34, 18)
        Me.Label24.TabIndex = 83
        Me.Label24.Text = "kJ"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(3, 5)
        Me.Label27.Margin = New System.Windows.Forms.Padding(3, 5, 0, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(22, 13)
        Me.Label27.TabIndex = 84
        Me.Label27.Tag = "GLO00031"
        Me.Label27.Text = "od:"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label35.Location = New System.Drawing.Point(187, 5)
        Me.Label35.Margin = New System.Windows.Forms.Padding(17, 5, 0, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(33, 18)
        Me.Label35.TabIndex = 86
        Me.Label35.Tag = "GLO00032"
        Me.Label35.Text = "do:"
        '
        'TableLayoutPanel12
        '
        Me.TableLayoutPanel12.ColumnCount = 2
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel12.Controls.Add(Me.FTFavourite, 0, 0)
        Me.TableLayoutPanel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel12.Location = New System.Drawing.Point(185, 401)
        Me.TableLayoutPanel12.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel12.Name = "TableLayoutPanel12"
        Me.TableLayoutPanel12.RowCount = 1
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel12.Size = New System.Drawing.Size(360, 23)
        Me.TableLayoutPanel12.TabIndex = 14
        Me.TableLayoutPanel12.TabStop = True
        '
        'FTFavourite
        '
        Me.FTFavourite.AutoSize = True
        Me.FTFavourite.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTFavourite.Location = New System.Drawing.Point(3, 3)
        Me.FTFavourite.Name = "FTFavourite"
        Me.FTFavourite.Size = New System.Drawing.Size(24, 17)
        Me.FTFavourite.TabIndex = 38
        Me.FTFavourite.Tag = ""
        Me.FTFavourite.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel13
        '
        Me.TableLayoutPanel13.ColumnCount = 1
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel13.Controls.Add(Me.TableLayoutPanel26, 0, 0)
        Me.TableLayoutPanel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel13.Location = New System.Drawing.Point(185, 378)
        Me.TableLayoutPanel13.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel13.Name = "TableLayoutPanel13"
        Me.TableLayoutPanel13.RowCount = 1
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel13.Size = New System.Drawing.Size(360, 23)
        Me.TableLayoutPanel13.TabIndex = 13
        Me.TableLayoutPanel13.TabStop = True
        '
        'TableLayoutPanel26
        '
        Me.TableLayoutPanel26.ColumnCount = 5
        Me.TableLayoutPanel26.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel26.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel26.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel26.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel26.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel26.Controls.Add(Me.Panel4, 3, 0)
        Me.TableLayoutPanel26.Controls.Add(Me.Panel3, 1, 0)
        Me.TableLayoutPanel26.Controls.Add(Me.Label26, 0, 0)
        Me.TableLayoutPanel26.Controls.Add(Me.Label34, 2, 0)
        Me.TableLayoutPanel26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel26.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel26.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel26.Name = "TableLayoutPanel26"
        Me.TableLayoutPanel26.RowCount = 1
        Me.TableLayoutPanel26.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel26.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel26.Size = New System.Drawing.Size(360, 23)
        Me.TableLayoutPanel26.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.FTRatingC)
        Me.Panel4.Controls.Add(Me.FRatC5)
        Me.Panel4.Controls.Add(Me.FRatC4)
        Me.Panel4.Controls.Add(Me.FRatC3)
        Me.Panel4.Controls.Add(Me.FRatC2)
        Me.Panel4.Controls.Add(Me.FRatC1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(170, 0)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(100, 23)
        Me.Panel4.TabIndex = 104
        '
        'FTRatingC
        '
        Me.FTRatingC.Location = New System.Drawing.Point(88, 4)
        Me.FTRatingC.Name = "FTRatingC"
        Me.FTRatingC.Size = New System.Drawing.Size(38, 20)
        Me.FTRatingC.TabIndex = 105
        Me.FTRatingC.Visible = False
        '
        'FRatC5
        '
        Me.FRatC5.Image = CType(resources.GetObject("FRatC5.Image"), System.Drawing.Image)
        Me.FRatC5.Location = New System.Drawing.Point(66, 4)
        Me.FRatC5.Name = "FRatC5"
        Me.FRatC5.Size = New System.Drawing.Size(16, 16)
        Me.FRatC5.TabIndex = 104
        Me.FRatC5.TabStop = False
        '
        'FRatC4
        '
        Me.FRatC4.Image = CType(resources.GetObject("FRatC4.Image"), System.Drawing.Image)
        Me.FRatC4.Location = New System.Drawing.Point(51, 4)
        Me.FRatC4.Name = "FRatC4"
        Me.FRatC4.Size = New System.Drawing.Size(16, 16)
        Me.FRatC4.TabIndex = 103
        Me.FRatC4.TabStop = False
        '
        'FRatC3
        '
        Me.FRatC3.Image = CType(resources.GetObject("FRatC3.Image"), System.Drawing.Image)
        Me.FRatC3.Location = New System.Drawing.Point(36, 4)
        Me.FRatC3.Name = "FRatC3"
        Me.FRatC3.Size = New System.Drawing.Size(16, 16)
        Me.FRatC3.TabIndex = 102
        Me.FRatC3.TabStop = False
        '
        'FRatC2
        '
        Me.FRatC2.Image = CType(resources.GetObject("FRatC2.Image"), System.Drawing.Image)
        Me.FRatC2.Location = New System.Drawing.Point(21, 4)
        Me.FRatC2.Name = "FRatC2"
        Me.FRatC2.Size = New System.Drawing.Size(16, 16)
        Me.FRatC2.TabIndex = 101
        Me.FRatC2.TabStop = False
        '
        'FRatC1
        '
        Me.FRatC1.Image = CType(resources.GetObject("FRatC1.Image"), System.Drawing.Image)
        Me.FRatC1.Location = New System.Drawing.Point(6, 4)
        Me.FRatC1.Name = "FRatC1"
        Me.FRatC1.Size = New System.Drawing.Size(16, 16)
        Me.FRatC1.TabIndex = 100
        Me.FRatC1.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.FTRatingB)
        Me.Panel3.Controls.Add(Me.FRatB5)
        Me.Panel3.Controls.Add(Me.FRatB4)
        Me.Panel3.Controls.Add(Me.FRatB3)
        Me.Panel3.Controls.Add(Me.FRatB2)
        Me.Panel3.Controls.Add(Me.FRatB1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(30, 0)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(100, 23)
        Me.Panel3.TabIndex = 1
        '
        'FTRatingB
        '
        Me.FTRatingB.Location = New System.Drawing.Point(88, 3)
        Me.FTRatingB.Name = "FTRatingB"
        Me.FTRatingB.Size = New System.Drawing.Size(38, 20)
        Me.FTRatingB.TabIndex = 93
        Me.FTRatingB.Visible = False
        '
        'FRatB5
        '
        Me.FRatB5.Image = CType(resources.GetObject("FRatB5.Image"), System.Drawing.Image)
        Me.FRatB5.Location = New System.Drawing.Point(66, 3)
        Me.FRatB5.Name = "FRatB5"
        Me.FRatB5.Size = New System.Drawing.Size(16, 16)
        Me.FRatB5.TabIndex = 92
        Me.FRatB5.TabStop = False
        '
        'FRatB4
        '
        Me.FRatB4.Image = CType(resources.GetObject("FRatB4.Image"), System.Drawing.Image)
        Me.FRatB4.Location = New System.Drawing.Point(51, 3)
        Me.FRatB4.Name = "FRatB4"
        Me.FRatB4.Size = New System.Drawing.Size(16, 16)
        Me.FRatB4.TabIndex = 91
        Me.FRatB4.TabStop = False
        '
        'FRatB3
        '
        Me.FRatB3.Image = CType(resources.GetObject("FRatB3.Image"), System.Drawing.Image)
        Me.FRatB3.Location = New System.Drawing.Point(36, 3)
        Me.FRatB3.Name = "FRatB3"
        Me.FRatB3.Size = New System.Drawing.Size(16, 16)
        Me.FRatB3.TabIndex = 90
        Me.FRatB3.TabStop = False
        '
        'FRatB2
        '
        Me.FRatB2.Image = CType(resources.GetObject("FRatB2.Image"), System.Drawing.Image)
        Me.FRatB2.Location = New System.Drawing.Point(21, 3)
        Me.FRatB2.Name = "FRatB2"
        Me.FRatB2.Size = New System.Drawing.Size(16, 16)
        Me.FRatB2.TabIndex = 89
        Me.FRatB2.TabStop = False
        '
        'FRatB1
        '
        Me.FRatB1.Image = CType(resources.GetObject("FRatB1.Image"), System.Drawing.Image)
        Me.FRatB1.Location = New System.Drawing.Point(6, 3)
        Me.FRatB1.Name = "FRatB1"
        Me.FRatB1.Size = New System.Drawing.Size(16, 16)
        Me.FRatB1.TabIndex = 88
        Me.FRatB1.TabStop = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(3, 5)
        Me.Label26.Margin = New System.Windows.Forms.Padding(3, 5, 0, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(22, 13)
        Me.Label26.TabIndex = 0
        Me.Label26.Tag = "GLO00031"
        Me.Label26.Text = "od:"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(147, 5)
        Me.Label34.Margin = New System.Windows.Forms.Padding(17, 5, 0, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(22, 13)
        Me.Label34.TabIndex = 2
        Me.Label34.Tag = "GLO00032"
        Me.Label34.Text = "do:"
        '
        'TableLayoutPanel14
        '
        Me.TableLayoutPanel14.ColumnCount = 2
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel14.Controls.Add(Me.FTVerifing, 0, 0)
        Me.TableLayoutPanel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel14.Location = New System.Drawing.Point(185, 355)
        Me.TableLayoutPanel14.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel14.Name = "TableLayoutPanel14"
        Me.TableLayoutPanel14.RowCount = 1
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel14.Size = New System.Drawing.Size(360, 23)
        Me.TableLayoutPanel14.TabIndex = 12
        Me.TableLayoutPanel14.TabStop = True
        '
        'FTVerifing
        '
        Me.FTVerifing.AutoSize = True
        Me.FTVerifing.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTVerifing.Location = New System.Drawing.Point(3, 3)
        Me.FTVerifing.Name = "FTVerifing"
        Me.FTVerifing.Size = New System.Drawing.Size(24, 17)
        Me.FTVerifing.TabIndex = 36
        Me.FTVerifing.Tag = ""
        Me.FTVerifing.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel15
        '
        Me.TableLayoutPanel15.ColumnCount = 2
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel15.Controls.Add(Me.FTIsBio, 0, 0)
        Me.TableLayoutPanel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel15.Location = New System.Drawing.Point(185, 286)
        Me.TableLayoutPanel15.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel15.Name = "TableLayoutPanel15"
        Me.TableLayoutPanel15.RowCount = 1
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel15.Size = New System.Drawing.Size(360, 23)
        Me.TableLayoutPanel15.TabIndex = 10
        Me.TableLayoutPanel15.TabStop = True
        '
        'FTIsBio
        '
        Me.FTIsBio.AutoSize = True
        Me.FTIsBio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTIsBio.Location = New System.Drawing.Point(3, 3)
        Me.FTIsBio.Name = "FTIsBio"
        Me.FTIsBio.Size = New System.Drawing.Size(24, 17)
        Me.FTIsBio.TabIndex = 34
        Me.FTIsBio.Tag = ""
        Me.FTIsBio.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel16
        '
        Me.TableLayoutPanel16.ColumnCount = 2
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel16.Controls.Add(Me.FTNotConversion, 0, 0)
        Me.TableLayoutPanel16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel16.Location = New System.Drawing.Point(185, 240)
        Me.TableLayoutPanel16.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel16.Name = "TableLayoutPanel16"
        Me.TableLayoutPanel16.RowCount = 1
        Me.TableLayoutPanel16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel16.Size = New System.Drawing.Size(360, 23)
        Me.TableLayoutPanel16.TabIndex = 8
        Me.TableLayoutPanel16.TabStop = True
        '
        'FTNotConversion
        '
        Me.FTNotConversion.AutoSize = True
        Me.FTNotConversion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTNotConversion.Location = New System.Drawing.Point(3, 3)
        Me.FTNotConversion.Name = "FTNotConversion"
        Me.FTNotConversion.Size = New System.Drawing.Size(24, 17)
        Me.FTNotConversion.TabIndex = 32
        Me.FTNotConversion.Tag = ""
        Me.FTNotConversion.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel17
        '
        Me.TableLayoutPanel17.ColumnCount = 1
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel17.Controls.Add(Me.TableLayoutPanel24, 0, 0)
        Me.TableLayoutPanel17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel17.Location = New System.Drawing.Point(185, 309)
        Me.TableLayoutPanel17.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel17.Name = "TableLayoutPanel17"
        Me.TableLayoutPanel17.RowCount = 1
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel17.Size = New System.Drawing.Size(360, 23)
        Me.TableLayoutPanel17.TabIndex = 11
        Me.TableLayoutPanel17.TabStop = True
        '
        'TableLayoutPanel24
        '
        Me.TableLayoutPanel24.ColumnCount = 5
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel24.Controls.Add(Me.Panel2, 1, 0)
        Me.TableLayoutPanel24.Controls.Add(Me.Label25, 0, 0)
        Me.TableLayoutPanel24.Controls.Add(Me.Label28, 2, 0)
        Me.TableLayoutPanel24.Controls.Add(Me.Panel5, 3, 0)
        Me.TableLayoutPanel24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel24.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel24.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel24.Name = "TableLayoutPanel24"
        Me.TableLayoutPanel24.RowCount = 1
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel24.Size = New System.Drawing.Size(360, 23)
        Me.TableLayoutPanel24.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.FTRatingA)
        Me.Panel2.Controls.Add(Me.FRatA1)
        Me.Panel2.Controls.Add(Me.FRatA2)
        Me.Panel2.Controls.Add(Me.FRatA3)
        Me.Panel2.Controls.Add(Me.FRatA4)
        Me.Panel2.Controls.Add(Me.FRatA5)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(30, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(100, 23)
        Me.Panel2.TabIndex = 1
        '
        'FTRatingA
        '
        Me.FTRatingA.Location = New System.Drawing.Point(88, 4)
        Me.FTRatingA.Name = "FTRatingA"
        Me.FTRatingA.Size = New System.Drawing.Size(42, 20)
        Me.FTRatingA.TabIndex = 87
        Me.FTRatingA.Visible = False
        '
        'FRatA1
        '
        Me.FRatA1.Image = My.Resources.Resources.rating_off
        Me.FRatA1.Location = New System.Drawing.Point(6, 4)
        Me.FRatA1.Name = "FRatA1"
        Me.FRatA1.Size = New System.Drawing.Size(16, 16)
        Me.FRatA1.TabIndex = 82
        Me.FRatA1.TabStop = False
        '
        'FRatA2
        '
        Me.FRatA2.Image = My.Resources.Resources.rating_off
        Me.FRatA2.Location = New System.Drawing.Point(21, 4)
        Me.FRatA2.Name = "FRatA2"
        Me.FRatA2.Size = New System.Drawing.Size(16, 16)
        Me.FRatA2.TabIndex = 83
        Me.FRatA2.TabStop = False
        '
        'FRatA3
        '
        Me.FRatA3.Image = My.Resources.Resources.rating_off
        Me.FRatA3.Location = New System.Drawing.Point(36, 4)
        Me.FRatA3.Name = "FRatA3"
        Me.FRatA3.Size = New System.Drawing.Size(16, 16)
        Me.FRatA3.TabIndex = 84
        Me.FRatA3.TabStop = False
        '
        'FRatA4
        '
        Me.FRatA4.Image = My.Resources.Resources.rating_off
        Me.FRatA4.Location = New System.Drawing.Point(51, 4)
        Me.FRatA4.Name = "FRatA4"
        Me.FRatA4.Size = New System.Drawing.Size(16, 16)
        Me.FRatA4.TabIndex = 85
        Me.FRatA4.TabStop = False
        '
        'FRatA5
        '
        Me.FRatA5.Image = My.Resources.Resources.rating_off
        Me.FRatA5.Location = New System.Drawing.Point(66, 4)
        Me.FRatA5.Name = "FRatA5"
        Me.FRatA5.Size = New System.Drawing.Size(16, 16)
        Me.FRatA5.TabIndex = 86
        Me.FRatA5.TabStop = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(3, 5)
        Me.Label25.Margin = New System.Windows.Forms.Padding(3, 5, 0, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(22, 13)
        Me.Label25.TabIndex = 2
        Me.Label25.Tag = "GLO00031"
        Me.Label25.Text = "od:"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(147, 5)
        Me.Label28.Margin = New System.Windows.Forms.Padding(17, 5, 0, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(22, 13)
        Me.Label28.TabIndex = 3
        Me.Label28.Tag = "GLO00032"
        Me.Label28.Text = "do:"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.FTRatingD)
        Me.Panel5.Controls.Add(Me.FRatD1)
        Me.Panel5.Controls.Add(Me.FRatD2)
        Me.Panel5.Controls.Add(Me.FRatD3)
        Me.Panel5.Controls.Add(Me.FRatD4)
        Me.Panel5.Controls.Add(Me.FRatD5)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(170, 0)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(100, 23)
        Me.Panel5.TabIndex = 4
        '
        'FTRatingD
        '
        Me.FTRatingD.Location = New System.Drawing.Point(88, 4)
        Me.FTRatingD.Name = "FTRatingD"
        Me.FTRatingD.Size = New System.Drawing.Size(42, 20)
        Me.FTRatingD.TabIndex = 93
        Me.FTRatingD.Visible = False
        '
        'FRatD1
        '
        Me.FRatD1.Image = My.Resources.Resources.rating_off
        Me.FRatD1.Location = New System.Drawing.Point(6, 4)
        Me.FRatD1.Name = "FRatD1"
        Me.FRatD1.Size = New System.Drawing.Size(16, 16)
        Me.FRatD1.TabIndex = 88
        Me.FRatD1.TabStop = False
        '
        'FRatD2
        '
        Me.FRatD2.Image = My.Resources.Resources.rating_off
        Me.FRatD2.Location = New System.Drawing.Point(21, 4)
        Me.FRatD2.Name = "FRatD2"
        Me.FRatD2.Size = New System.Drawing.Size(16, 16)
        Me.FRatD2.TabIndex = 89
        Me.FRatD2.TabStop = False
        '
        'FRatD3
        '
        Me.FRatD3.Image = My.Resources.Resources.rating_off
        Me.FRatD3.Location = New System.Drawing.Point(36, 4)
        Me.FRatD3.Name = "FRatD3"
        Me.FRatD3.Size = New System.Drawing.Size(16, 16)
        Me.FRatD3.TabIndex = 90
        Me.FRatD3.TabStop = False
        '
        'FRatD4
        '
        Me.FRatD4.Image = My.Resources.Resources.rating_off
        Me.FRatD4.Location = New System.Drawing.Point(51, 4)
        Me.FRatD4.Name = "FRatD4"
        Me.FRatD4.Size = New System.Drawing.Size(16, 16)
        Me.FRatD4.TabIndex = 91
        Me.FRatD4.TabStop = False
        '
        'FRatD5
        '
        Me.FRatD5.Image = My.Resources.Resources.rating_off
        Me.FRatD5.Location = New System.Drawing.Point(66, 4)
        Me.FRatD5.Name = "FRatD5"
        Me.FRatD5.Size = New System.Drawing.Size(16, 16)
        Me.FRatD5.TabIndex = 92
        Me.FRatD5.TabStop = False
        '
        'TableLayoutPanel18
        '
        Me.TableLayoutPanel18.ColumnCount = 2
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel18.Controls.Add(Me.FTUnit, 0, 0)
        Me.TableLayoutPanel18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel18.Location = New System.Drawing.Point(185, 263)
        Me.TableLayoutPanel18.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel18.Name = "TableLayoutPanel18"
        Me.TableLayoutPanel18.RowCount = 1
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel18.Size = New System.Drawing.Size(360, 23)
        Me.TableLayoutPanel18.TabIndex = 9
        Me.TableLayoutPanel18.TabStop = True
        '
        'FTUnit
        '
        Me.FTUnit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTUnit.FormattingEnabled = True
        Me.FTUnit.Location = New System.Drawing.Point(1, 1)
        Me.FTUnit.Margin = New System.Windows.Forms.Padding(1)
        Me.FTUnit.Name = "FTUnit"
        Me.FTUnit.Size = New System.Drawing.Size(148, 21)
        Me.FTUnit.TabIndex = 33
        Me.FTUnit.Tag = "EDR00013"
        '
        'TableLayoutPanel19
        '
        Me.TableLayoutPanel19.ColumnCount = 2
        Me.TableLayoutPanel19.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel19.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.TableLayoutPanel19.Controls.Add(Me.TableLayoutPanel33, 0, 0)
        Me.TableLayoutPanel19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel19.Location = New System.Drawing.Point(185, 33)
        Me.TableLayoutPanel19.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel19.Name = "TableLayoutPanel19"
        Me.TableLayoutPanel19.RowCount = 1
        Me.TableLayoutPanel19.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel19.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel19.Size = New System.Drawing.Size(360, 23)
        Me.TableLayoutPanel19.TabIndex = 1
        Me.TableLayoutPanel19.TabStop = True
        '
        'TableLayoutPanel33
        '
        Me.TableLayoutPanel33.ColumnCount = 3
        Me.TableLayoutPanel33.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel33.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel33.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel33.Controls.Add(Me.Button7, 0, 0)
        Me.TableLayoutPanel33.Controls.Add(Me.TextBox1, 2, 0)
        Me.TableLayoutPanel33.Controls.Add(Me.FCOldValues, 1, 0)
        Me.TableLayoutPanel33.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel33.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel33.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel33.Name = "TableLayoutPanel33"
        Me.TableLayoutPanel33.RowCount = 1
        Me.TableLayoutPanel33.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel33.Size = New System.Drawing.Size(360, 23)
        Me.TableLayoutPanel33.TabIndex = 0
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(2, 2)
        Me.Button7.Margin = New System.Windows.Forms.Padding(2)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(36, 19)
        Me.Button7.TabIndex = 3
        Me.Button7.Text = "..."
        Me.Button7.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(63, 3)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(294, 20)
        Me.TextBox1.TabIndex = 6
        Me.TextBox1.TabStop = False
        '
        'FCOldValues
        '
        Me.FCOldValues.AutoSize = True
        Me.FCOldValues.Checked = True
        Me.FCOldValues.CheckState = System.Windows.Forms.CheckState.Checked
        Me.FCOldValues.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FCOldValues.Location = New System.Drawing.Point(43, 3)
        Me.FCOldValues.Name = "FCOldValues"
        Me.FCOldValues.Size = New System.Drawing.Size(14, 17)
        Me.FCOldValues.TabIndex = 7
        Me.FCOldValues.Tag = ""
        Me.FCOldValues.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel20
        '
        Me.TableLayoutPanel20.ColumnCount = 1
        Me.TableLayoutPanel20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel20.Controls.Add(Me.FTAuthor, 0, 0)
        Me.TableLayoutPanel20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel20.Location = New System.Drawing.Point(185, 125)
        Me.TableLayoutPanel20.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel20.Name = "TableLayoutPanel20"
        Me.TableLayoutPanel20.RowCount = 1
        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel20.Size = New System.Drawing.Size(360, 23)
        Me.TableLayoutPanel20.TabIndex = 3
        Me.TableLayoutPanel20.TabStop = True
        '
        'FTAuthor
        '
        Me.FTAuthor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTAuthor.Location = New System.Drawing.Point(1, 1)
        Me.FTAuthor.Margin = New System.Windows.Forms.Padding(1)
        Me.FTAuthor.MaxLength = 100
        Me.FTAuthor.Name = "FTAuthor"
        Me.FTAuthor.Size = New System.Drawing.Size(358, 20)
        Me.FTAuthor.TabIndex = 27
        '
        'TableLayoutPanel21
        '
        Me.TableLayoutPanel21.ColumnCount = 1
        Me.TableLayoutPanel21.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel21.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel21.Controls.Add(Me.FTComment, 0, 0)
        Me.TableLayoutPanel21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel21.Location = New System.Drawing.Point(185, 171)
        Me.TableLayoutPanel21.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel21.Name = "TableLayoutPanel21"
        Me.TableLayoutPanel21.RowCount = 1
        Me.TableLayoutPanel21.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel21.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel21.Size = New System.Drawing.Size(360, 23)
        Me.TableLayoutPanel21.TabIndex = 5
        Me.TableLayoutPanel21.TabStop = True
        '
        'FTComment
        '
        Me.FTComment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTComment.Location = New System.Drawing.Point(1, 1)
        Me.FTComment.Margin = New System.Windows.Forms.Padding(1)
        Me.FTComment.Name = "FTComment"
        Me.FTComment.Size = New System.Drawing.Size(358, 20)
        Me.FTComment.TabIndex = 29
        '
        'TableLayoutPanel22
        '
        Me.TableLayoutPanel22.ColumnCount = 1
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel22.Controls.Add(Me.FTCountry, 0, 0)
        Me.TableLayoutPanel22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel22.Location = New System.Drawing.Point(185, 470)
        Me.TableLayoutPanel22.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel22.Name = "TableLayoutPanel22"
        Me.TableLayoutPanel22.RowCount = 1
        Me.TableLayoutPanel22.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel22.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel22.Size = New System.Drawing.Size(360, 23)
        Me.TableLayoutPanel22.TabIndex = 15
        Me.TableLayoutPanel22.TabStop = True
        '
        'FTCountry
        '
        Me.FTCountry.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FTCountry.FormattingEnabled = True
        Me.FTCountry.Location = New System.Drawing.Point(1, 1)
        Me.FTCountry.Margin = New System.Windows.Forms.Padding(1)
        Me.FTCountry.Name = "FTCountry"
        Me.FTCountry.Size = New System.Drawing.Size(358, 21)
        Me.FTCountry.TabIndex = 39
        Me.FTCountry.Tag = "EDR00019"
        '
        'TableLayoutPanel23
        '
        Me.TableLayoutPanel23.ColumnCount = 1
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel23.Controls.Add(Me.FTLanguage, 0, 0)
        Me.TableLayoutPanel23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel23.Location = New System.Drawing.Point(185, 493)
        Me.TableLayoutPanel23.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel23.Name = "TableLayoutPanel23"
        Me.TableLayoutPanel23.RowCount = 1
        Me.TableLayoutPanel23.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel23.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel23.Size = New System.Drawing.Size(360, 23)
        Me.TableLayoutPanel23.TabIndex = 16
        Me.TableLayoutPanel23.TabStop = True
        '
        'FTLanguage
        '
        Me.FTLanguage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FTLanguage.FormattingEnabled = True
        Me.FTLanguage.Location = New System.Drawing.Point(1, 1)
        Me.FTLanguage.Margin = New System.Windows.Forms.Padding(1)
        Me.FTLanguage.Name = "FTLanguage"
        Me.FTLanguage.Size = New System.Drawing.Size(358, 21)
        Me.FTLanguage.TabIndex = 40
        '
        'TableLayoutPanel25
        '
        Me.TableLayoutPanel25.ColumnCount = 2
        Me.TableLayoutPanel25.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 67.0!))
        Me.TableLayoutPanel25.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel25.Controls.Add(Me.Button5, 0, 0)
        Me.TableLayoutPanel25.Controls.Add(Me.FTTag, 0, 0)
        Me.TableLayoutPanel25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel25.Location = New System.Drawing.Point(185, 608)
        Me.TableLayoutPanel25.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel25.Name = "TableLayoutPanel25"
        Me.TableLayoutPanel25.RowCount = 1
        Me.TableLayoutPanel25.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel25.Size = New System.Drawing.Size(360, 23)
        Me.TableLayoutPanel25.TabIndex = 21
        Me.TableLayoutPanel25.TabStop = True
        '
        'Button5
        '
        Me.Button5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button5.Location = New System.Drawing.Point(67, 0)
        Me.Button5.Margin = New System.Windows.Forms.Padding(0)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(293, 23)
        Me.Button5.TabIndex = 89
        Me.Button5.Tag = "EDR00032"
        Me.Button5.Text = "_Přidat"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'FTTag
        '
        Me.FTTag.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTTag.Location = New System.Drawing.Point(1, 1)
        Me.FTTag.Margin = New System.Windows.Forms.Padding(1)
        Me.FTTag.Name = "FTTag"
        Me.FTTag.Size = New System.Drawing.Size(65, 20)
        Me.FTTag.TabIndex = 43
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label36.Location = New System.Drawing.Point(18, 15)
        Me.Label36.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(164, 18)
        Me.Label36.TabIndex = 101
        Me.Label36.Tag = "EDR00009"
        Me.Label36.Text = "_Název:"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label37.Location = New System.Drawing.Point(18, 61)
        Me.Label37.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(164, 18)
        Me.Label37.TabIndex = 102
        Me.Label37.Tag = "EDR00003"
        Me.Label37.Text = "_Suroviny:"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label38.Location = New System.Drawing.Point(18, 84)
        Me.Label38.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(164, 18)
        Me.Label38.TabIndex = 103
        Me.Label38.Tag = "EDR00004"
        Me.Label38.Text = "_Postup:"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label39.Location = New System.Drawing.Point(18, 337)
        Me.Label39.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(164, 18)
        Me.Label39.TabIndex = 104
        Me.Label39.Tag = "SER00008"
        Me.Label39.Text = "_Vlastní:"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label40.Location = New System.Drawing.Point(18, 429)
        Me.Label40.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(164, 18)
        Me.Label40.TabIndex = 105
        Me.Label40.Tag = "SER00005"
        Me.Label40.Text = "_S obrázkem:"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label43.Location = New System.Drawing.Point(18, 452)
        Me.Label43.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(164, 18)
        Me.Label43.TabIndex = 106
        Me.Label43.Tag = "SER00006"
        Me.Label43.Text = "_S videem:"
        '
        'FTName
        '
        Me.FTName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTName.Location = New System.Drawing.Point(186, 11)
        Me.FTName.Margin = New System.Windows.Forms.Padding(1)
        Me.FTName.Name = "FTName"
        Me.FTName.Size = New System.Drawing.Size(358, 20)
        Me.FTName.TabIndex = 107
        '
        'FTIngredients
        '
        Me.FTIngredients.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTIngredients.Location = New System.Drawing.Point(186, 57)
        Me.FTIngredients.Margin = New System.Windows.Forms.Padding(1)
        Me.FTIngredients.Name = "FTIngredients"
        Me.FTIngredients.Size = New System.Drawing.Size(358, 20)
        Me.FTIngredients.TabIndex = 108
        '
        'FTProcedure
        '
        Me.FTProcedure.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTProcedure.Location = New System.Drawing.Point(186, 80)
        Me.FTProcedure.Margin = New System.Windows.Forms.Padding(1)
        Me.FTProcedure.Name = "FTProcedure"
        Me.FTProcedure.Size = New System.Drawing.Size(358, 20)
        Me.FTProcedure.TabIndex = 109
        '
        'TableLayoutPanel27
        '
        Me.TableLayoutPanel27.ColumnCount = 2
        Me.TableLayoutPanel27.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel27.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel27.Controls.Add(Me.FTIsPicture, 0, 0)
        Me.TableLayoutPanel27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel27.Location = New System.Drawing.Point(185, 424)
        Me.TableLayoutPanel27.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel27.Name = "TableLayoutPanel27"
        Me.TableLayoutPanel27.RowCount = 1
        Me.TableLayoutPanel27.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel27.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel27.Size = New System.Drawing.Size(360, 23)
        Me.TableLayoutPanel27.TabIndex = 110
        '
        'FTIsPicture
        '
        Me.FTIsPicture.AutoSize = True
        Me.FTIsPicture.Location = New System.Drawing.Point(3, 3)
        Me.FTIsPicture.Name = "FTIsPicture"
        Me.FTIsPicture.Size = New System.Drawing.Size(15, 14)
        Me.FTIsPicture.TabIndex = 0
        Me.FTIsPicture.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel28
        '
        Me.TableLayoutPanel28.ColumnCount = 2
        Me.TableLayoutPanel28.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel28.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel28.Controls.Add(Me.FTIsVideo, 0, 0)
        Me.TableLayoutPanel28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel28.Location = New System.Drawing.Point(185, 447)
        Me.TableLayoutPanel28.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel28.Name = "TableLayoutPanel28"
        Me.TableLayoutPanel28.RowCount = 1
        Me.TableLayoutPanel28.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel28.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel28.Size = New System.Drawing.Size(360, 23)
        Me.TableLayoutPanel28.TabIndex = 111
        '
        'FTIsVideo
        '
        Me.FTIsVideo.AutoSize = True
        Me.FTIsVideo.Location = New System.Drawing.Point(3, 3)
        Me.FTIsVideo.Name = "FTIsVideo"
        Me.FTIsVideo.Size = New System.Drawing.Size(15, 14)
        Me.FTIsVideo.TabIndex = 0
        Me.FTIsVideo.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel29
        '
        Me.TableLayoutPanel29.ColumnCount = 2
        Me.TableLayoutPanel29.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel29.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel29.Controls.Add(Me.FTIsOwner, 0, 0)
        Me.TableLayoutPanel29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel29.Location = New System.Drawing.Point(185, 332)
        Me.TableLayoutPanel29.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel29.Name = "TableLayoutPanel29"
        Me.TableLayoutPanel29.RowCount = 1
        Me.TableLayoutPanel29.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel29.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel29.Size = New System.Drawing.Size(360, 23)
        Me.TableLayoutPanel29.TabIndex = 112
        '
        'FTIsOwner
        '
        Me.FTIsOwner.AutoSize = True
        Me.FTIsOwner.Location = New System.Drawing.Point(3, 3)
        Me.FTIsOwner.Name = "FTIsOwner"
        Me.FTIsOwner.Size = New System.Drawing.Size(15, 14)
        Me.FTIsOwner.TabIndex = 0
        Me.FTIsOwner.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label44.Location = New System.Drawing.Point(18, 544)
        Me.Label44.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(164, 18)
        Me.Label44.TabIndex = 113
        Me.Label44.Tag = "EDR00083"
        Me.Label44.Text = "_Bílkoviny:"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label45.Location = New System.Drawing.Point(18, 567)
        Me.Label45.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(164, 18)
        Me.Label45.TabIndex = 114
        Me.Label45.Tag = "EDR00084"
        Me.Label45.Text = "_Sacharidy:"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label46.Location = New System.Drawing.Point(18, 590)
        Me.Label46.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(164, 18)
        Me.Label46.TabIndex = 115
        Me.Label46.Tag = "EDR00085"
        Me.Label46.Text = "_Tuky:"
        '
        'TableLayoutPanel30
        '
        Me.TableLayoutPanel30.ColumnCount = 7
        Me.TableLayoutPanel30.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel30.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel30.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel30.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel30.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel30.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel30.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel30.Controls.Add(Me.Label47, 0, 0)
        Me.TableLayoutPanel30.Controls.Add(Me.Label48, 2, 0)
        Me.TableLayoutPanel30.Controls.Add(Me.Label49, 3, 0)
        Me.TableLayoutPanel30.Controls.Add(Me.Label50, 5, 0)
        Me.TableLayoutPanel30.Controls.Add(Me.FTProtein, 1, 0)
        Me.TableLayoutPanel30.Controls.Add(Me.FTProtein2, 4, 0)
        Me.TableLayoutPanel30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel30.Location = New System.Drawing.Point(185, 539)
        Me.TableLayoutPanel30.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel30.Name = "TableLayoutPanel30"
        Me.TableLayoutPanel30.RowCount = 1
        Me.TableLayoutPanel30.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel30.Size = New System.Drawing.Size(360, 23)
        Me.TableLayoutPanel30.TabIndex = 18
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(3, 5)
        Me.Label47.Margin = New System.Windows.Forms.Padding(3, 5, 0, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(22, 13)
        Me.Label47.TabIndex = 0
        Me.Label47.Tag = "GLO00031"
        Me.Label47.Text = "od:"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(133, 5)
        Me.Label48.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(13, 13)
        Me.Label48.TabIndex = 1
        Me.Label48.Text = "g"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label49.Location = New System.Drawing.Point(187, 5)
        Me.Label49.Margin = New System.Windows.Forms.Padding(17, 5, 0, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(33, 18)
        Me.Label49.TabIndex = 2
        Me.Label49.Tag = "GLO00032"
        Me.Label49.Text = "do:"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label50.Location = New System.Drawing.Point(323, 5)
        Me.Label50.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(34, 18)
        Me.Label50.TabIndex = 3
        Me.Label50.Text = "g"
        '
        'FTProtein
        '
        Me.FTProtein.DecimalPlaces = 2
        Me.FTProtein.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTProtein.Location = New System.Drawing.Point(30, 2)
        Me.FTProtein.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.FTProtein.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.FTProtein.Name = "FTProtein"
        Me.FTProtein.Size = New System.Drawing.Size(100, 20)
        Me.FTProtein.TabIndex = 88
        Me.FTProtein.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FTProtein2
        '
        Me.FTProtein2.DecimalPlaces = 2
        Me.FTProtein2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTProtein2.Location = New System.Drawing.Point(220, 2)
        Me.FTProtein2.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.FTProtein2.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.FTProtein2.Name = "FTProtein2"
        Me.FTProtein2.Size = New System.Drawing.Size(100, 20)
        Me.FTProtein2.TabIndex = 89
        Me.FTProtein2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel31
        '
        Me.TableLayoutPanel31.ColumnCount = 7
        Me.TableLayoutPanel31.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel31.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel31.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel31.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel31.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel31.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel31.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel31.Controls.Add(Me.FTCarbohydrate, 1, 0)
        Me.TableLayoutPanel31.Controls.Add(Me.Label51, 0, 0)
        Me.TableLayoutPanel31.Controls.Add(Me.Label52, 2, 0)
        Me.TableLayoutPanel31.Controls.Add(Me.Label53, 3, 0)
        Me.TableLayoutPanel31.Controls.Add(Me.Label54, 5, 0)
        Me.TableLayoutPanel31.Controls.Add(Me.FTCarbohydrate2, 4, 0)
        Me.TableLayoutPanel31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel31.Location = New System.Drawing.Point(185, 562)
        Me.TableLayoutPanel31.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel31.Name = "TableLayoutPanel31"
        Me.TableLayoutPanel31.RowCount = 1
        Me.TableLayoutPanel31.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel31.Size = New System.Drawing.Size(360, 23)
        Me.TableLayoutPanel31.TabIndex = 19
        '
        'FTCarbohydrate
        '
        Me.FTCarbohydrate.DecimalPlaces = 2
        Me.FTCarbohydrate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTCarbohydrate.Location = New System.Drawing.Point(30, 2)
        Me.FTCarbohydrate.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.FTCarbohydrate.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.FTCarbohydrate.Name = "FTCarbohydrate"
        Me.FTCarbohydrate.Size = New System.Drawing.Size(100, 20)
        Me.FTCarbohydrate.TabIndex = 90
        Me.FTCarbohydrate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(3, 5)
        Me.Label51.Margin = New System.Windows.Forms.Padding(3, 5, 0, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(22, 13)
        Me.Label51.TabIndex = 0
        Me.Label51.Tag = "GLO00031"
        Me.Label51.Text = "od:"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(133, 5)
        Me.Label52.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(13, 13)
        Me.Label52.TabIndex = 1
        Me.Label52.Text = "g"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label53.Location = New System.Drawing.Point(187, 5)
        Me.Label53.Margin = New System.Windows.Forms.Padding(17, 5, 0, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(33, 18)
        Me.Label53.TabIndex = 2
        Me.Label53.Tag = "GLO00032"
        Me.Label53.Text = "do:"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label54.Location = New System.Drawing.Point(323, 5)
        Me.Label54.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(34, 18)
        Me.Label54.TabIndex = 3
        Me.Label54.Text = "g"
        '
        'FTCarbohydrate2
        '
        Me.FTCarbohydrate2.DecimalPlaces = 2
        Me.FTCarbohydrate2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTCarbohydrate2.Location = New System.Drawing.Point(220, 2)
        Me.FTCarbohydrate2.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.FTCarbohydrate2.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.FTCarbohydrate2.Name = "FTCarbohydrate2"
        Me.FTCarbohydrate2.Size = New System.Drawing.Size(100, 20)
        Me.FTCarbohydrate2.TabIndex = 91
        Me.FTCarbohydrate2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel32
        '
        Me.TableLayoutPanel32.ColumnCount = 7
        Me.TableLayoutPanel32.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel32.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel32.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel32.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel32.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel32.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel32.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel32.Controls.Add(Me.FTFats, 1, 0)
        Me.TableLayoutPanel32.Controls.Add(Me.Label55, 0, 0)
        Me.TableLayoutPanel32.Controls.Add(Me.Label56, 2, 0)
        Me.TableLayoutPanel32.Controls.Add(Me.Label57, 3, 0)
        Me.TableLayoutPanel32.Controls.Add(Me.Label58, 5, 0)
        Me.TableLayoutPanel32.Controls.Add(Me.FTFats2, 4, 0)
        Me.TableLayoutPanel32.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel32.Location = New System.Drawing.Point(185, 585)
        Me.TableLayoutPanel32.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel32.Name = "TableLayoutPanel32"
        Me.TableLayoutPanel32.RowCount = 1
        Me.TableLayoutPanel32.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel32.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel32.Size = New System.Drawing.Size(360, 23)
        Me.TableLayoutPanel32.TabIndex = 20
        '
        'FTFats
        '
        Me.FTFats.DecimalPlaces = 2
        Me.FTFats.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTFats.Location = New System.Drawing.Point(30, 2)
        Me.FTFats.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.FTFats.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.FTFats.Name = "FTFats"
        Me.FTFats.Size = New System.Drawing.Size(100, 20)
        Me.FTFats.TabIndex = 92
        Me.FTFats.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(3, 5)
        Me.Label55.Margin = New System.Windows.Forms.Padding(3, 5, 0, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(22, 13)
        Me.Label55.TabIndex = 0
        Me.Label55.Tag = "GLO00031"
        Me.Label55.Text = "od:"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(133, 5)
        Me.Label56.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(13, 13)
        Me.Label56.TabIndex = 1
        Me.Label56.Text = "g"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label57.Location = New System.Drawing.Point(187, 5)
        Me.Label57.Margin = New System.Windows.Forms.Padding(17, 5, 0, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(33, 18)
        Me.Label57.TabIndex = 2
        Me.Label57.Tag = "GLO00032"
        Me.Label57.Text = "do:"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label58.Location = New System.Drawing.Point(323, 5)
        Me.Label58.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(34, 18)
        Me.Label58.TabIndex = 3
        Me.Label58.Text = "g"
        '
        'FTFats2
        '
        Me.FTFats2.DecimalPlaces = 2
        Me.FTFats2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTFats2.Location = New System.Drawing.Point(220, 2)
        Me.FTFats2.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.FTFats2.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.FTFats2.Name = "FTFats2"
        Me.FTFats2.Size = New System.Drawing.Size(100, 20)
        Me.FTFats2.TabIndex = 93
        Me.FTFats2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(13, 21)
        Me.Label2.Margin = New System.Windows.Forms.Padding(13, 0, 3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 17)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Label2"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.FTCategory)
        Me.Panel1.Controls.Add(Me.FInfoIcon)
        Me.Panel1.Controls.Add(Me.FInfoText)
        Me.Panel1.Controls.Add(Me.FIsSearch)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.FIsMenu)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.OK_Button)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 530)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(787, 34)
        Me.Panel1.TabIndex = 1
        '
        'FTCategory
        '
        Me.FTCategory.Location = New System.Drawing.Point(176, 7)
        Me.FTCategory.Name = "FTCategory"
        Me.FTCategory.Size = New System.Drawing.Size(38, 20)
        Me.FTCategory.TabIndex = 58
        Me.FTCategory.Tag = "EDR00010"
        Me.FTCategory.Visible = False
        '
        'FInfoIcon
        '
        Me.FInfoIcon.Image = CType(resources.GetObject("FInfoIcon.Image"), System.Drawing.Image)
        Me.FInfoIcon.Location = New System.Drawing.Point(6, 6)
        Me.FInfoIcon.Name = "FInfoIcon"
        Me.FInfoIcon.Size = New System.Drawing.Size(22, 22)
        Me.FInfoIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.FInfoIcon.TabIndex = 57
        Me.FInfoIcon.TabStop = False
        '
        'FInfoText
        '
        Me.FInfoText.Location = New System.Drawing.Point(25, 10)
        Me.FInfoText.Name = "FInfoText"
        Me.FInfoText.Size = New System.Drawing.Size(330, 17)
        Me.FInfoText.TabIndex = 56
        '
        'FIsSearch
        '
        Me.FIsSearch.AutoSize = True
        Me.FIsSearch.Location = New System.Drawing.Point(322, 10)
        Me.FIsSearch.Name = "FIsSearch"
        Me.FIsSearch.Size = New System.Drawing.Size(15, 14)
        Me.FIsSearch.TabIndex = 55
        Me.FIsSearch.UseVisualStyleBackColor = True
        Me.FIsSearch.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(603, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(67, 23)
        Me.Button2.TabIndex = 54
        Me.Button2.Tag = "GLO00017"
        Me.Button2.Text = "_< Zpět"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'FIsMenu
        '
        Me.FIsMenu.AutoSize = True
        Me.FIsMenu.Location = New System.Drawing.Point(340, 10)
        Me.FIsMenu.Name = "FIsMenu"
        Me.FIsMenu.Size = New System.Drawing.Size(15, 14)
        Me.FIsMenu.TabIndex = 53
        Me.FIsMenu.UseVisualStyleBackColor = True
        Me.FIsMenu.Visible = False
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(530, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(67, 23)
        Me.Button1.TabIndex = 49
        Me.Button1.Tag = "GLO00002"
        Me.Button1.Text = "_Zvařít"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.OK_Button.Location = New System.Drawing.Point(695, 4)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 47
        Me.OK_Button.Tag = "GLO00016"
        Me.OK_Button.Text = "_Dále >"
        Me.OK_Button.UseVisualStyleBackColor = True
        '
        'TimerA
        '
        Me.TimerA.Interval = 200
        '
        'TimerB
        '
        Me.TimerB.Interval = 200
        '
        'TimerC
        '
        Me.TimerC.Interval = 200
        '
        'TimerD
        '
        Me.TimerD.Interval = 200
        '
        'FMassCorrection
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(799, 573)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FMassCorrection"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "MAC00001"
        Me.Text = "_Hromadná oprava"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        CType(Me.FTTime_hour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FTTime_min, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FTTime_hour2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FTTime_min2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel4.ResumeLayout(False)
        CType(Me.FTBodyCount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.TableLayoutPanel11.PerformLayout()
        CType(Me.FTEnergyValue2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FTEnergyValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel12.ResumeLayout(False)
        Me.TableLayoutPanel12.PerformLayout()
        Me.TableLayoutPanel13.ResumeLayout(False)
        Me.TableLayoutPanel26.ResumeLayout(False)
        Me.TableLayoutPanel26.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        CType(Me.FTRatingC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatC5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatC4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatC3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatC2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatC1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.FTRatingB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatB5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatB4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatB3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatB2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatB1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel14.ResumeLayout(False)
        Me.TableLayoutPanel14.PerformLayout()
        Me.TableLayoutPanel15.ResumeLayout(False)
        Me.TableLayoutPanel15.PerformLayout()
        Me.TableLayoutPanel16.ResumeLayout(False)
        Me.TableLayoutPanel16.PerformLayout()
        Me.TableLayoutPanel17.ResumeLayout(False)
        Me.TableLayoutPanel24.ResumeLayout(False)
        Me.TableLayoutPanel24.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.FTRatingA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatA1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatA2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatA3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatA4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatA5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        CType(Me.FTRatingD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatD1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatD2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatD3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatD4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatD5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel18.ResumeLayout(False)
        Me.TableLayoutPanel19.ResumeLayout(False)
        Me.TableLayoutPanel33.ResumeLayout(False)
        Me.TableLayoutPanel33.PerformLayout()
        Me.TableLayoutPanel20.ResumeLayout(False)
        Me.TableLayoutPanel20.PerformLayout()
        Me.TableLayoutPanel21.ResumeLayout(False)
        Me.TableLayoutPanel21.PerformLayout()
        Me.TableLayoutPanel22.ResumeLayout(False)
        Me.TableLayoutPanel23.ResumeLayout(False)
        Me.TableLayoutPanel25.ResumeLayout(False)
        Me.TableLayoutPanel25.PerformLayout()
        Me.TableLayoutPanel27.ResumeLayout(False)
        Me.TableLayoutPanel27.PerformLayout()
        Me.TableLayoutPanel28.ResumeLayout(False)
        Me.TableLayoutPanel28.PerformLayout()
        Me.TableLayoutPanel29.ResumeLayout(False)
        Me.TableLayoutPanel29.PerformLayout()
        Me.TableLayoutPanel30.ResumeLayout(False)
        Me.TableLayoutPanel30.PerformLayout()
        CType(Me.FTProtein, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FTProtein2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel31.ResumeLayout(False)
        Me.TableLayoutPanel31.PerformLayout()
        CType(Me.FTCarbohydrate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FTCarbohydrate2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel32.ResumeLayout(False)
        Me.TableLayoutPanel32.PerformLayout()
        CType(Me.FTFats, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FTFats2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.FInfoIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
