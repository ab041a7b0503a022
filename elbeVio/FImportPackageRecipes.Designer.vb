Partial Class FImportPackageRecipes
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FImportPackageRecipes))
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.Next_Button = New System.Windows.Forms.Button
        Me.ProgressBar3 = New System.Windows.Forms.ProgressBar
        Me.Label_InfoDownloading = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.FLPocNaimport = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.FLPocNeimport = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Label2 = New System.Windows.Forms.Label
        Me.Back_Button = New System.Windows.Forms.Button
        Me.FNoFirstStep = New System.Windows.Forms.CheckBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.Label4 = New System.Windows.Forms.Label
        Me.GridList = New System.Windows.Forms.DataGridView
        Me._ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._Select = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me._Nazev = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._PocetReceptu = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._PocetNutri = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._PocetTipu = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._Poznamka = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._Downloaded = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.IsExternalRuning = New System.Windows.Forms.CheckBox
        Me.TimerEnablad = New System.Windows.Forms.Timer(Me.components)
        Me.fWorkerForm = New System.ComponentModel.BackgroundWorker
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.Label_Title = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.FSelectPacksText = New System.Windows.Forms.Label
        Me.FTipText = New System.Windows.Forms.Label
        Me.FTipsImage = New System.Windows.Forms.PictureBox
        Me.FImportFromDirectory = New System.Windows.Forms.CheckBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me._Null = New System.Windows.Forms.TabPage
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Label9 = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.ToolStrip1_listrecipe = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.TabPage0 = New System.Windows.Forms.TabPage
        Me.Label26 = New System.Windows.Forms.Label
        Me.PictureBox11 = New System.Windows.Forms.PictureBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Button_BuyCredit = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.FInfoIcon = New System.Windows.Forms.PictureBox
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label69 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label52 = New System.Windows.Forms.Label
        Me.SMSCode = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.FWebBuy = New System.Windows.Forms.WebBrowser
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        CType(Me.GridList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.FTipsImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.ToolStrip1_listrecipe.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TabPage0.SuspendLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.FInfoIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage8.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Cancel_Button.Location = New System.Drawing.Point(341, 7)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 15
        Me.Cancel_Button.Tag = "GLO00002"
        Me.Cancel_Button.Text = "_Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'Next_Button
        '
        Me.Next_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Next_Button.Enabled = False
        Me.Next_Button.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Next_Button.Location = New System.Drawing.Point(496, 7)
        Me.Next_Button.Name = "Next_Button"
        Me.Next_Button.Size = New System.Drawing.Size(67, 23)
        Me.Next_Button.TabIndex = 14
        Me.Next_Button.Tag = "GLO00016"
        Me.Next_Button.Text = "_Dále >"
        Me.Next_Button.UseVisualStyleBackColor = True
        '
        'ProgressBar3
        '
        Me.ProgressBar3.Location = New System.Drawing.Point(10, 179)
        Me.ProgressBar3.Name = "ProgressBar3"
        Me.ProgressBar3.Size = New System.Drawing.Size(540, 10)
        Me.ProgressBar3.Step = 1
        Me.ProgressBar3.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar3.TabIndex = 9
        '
        'Label_InfoDownloading
        '
        Me.Label_InfoDownloading.AutoSize = True
        Me.Label_InfoDownloading.Location = New System.Drawing.Point(16, 197)
        Me.Label_InfoDownloading.Name = "Label_InfoDownloading"
        Me.Label_InfoDownloading.Size = New System.Drawing.Size(0, 13)
        Me.Label_InfoDownloading.TabIndex = 8
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.92!)
        Me.Label13.Location = New System.Drawing.Point(7, 154)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(147, 13)
        Me.Label13.TabIndex = 5
        Me.Label13.Tag = "IMR00139"
        Me.Label13.Text = "_Probíhá ukládání receptů ..."
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(324, 68)
        Me.Label30.Name = "Label30"
        Me.Label30.Padding = New System.Windows.Forms.Padding(0, 0, 20, 0)
        Me.Label30.Size = New System.Drawing.Size(123, 20)
        Me.Label30.TabIndex = 39
        Me.Label30.Text = "0"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(23, 68)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(154, 13)
        Me.Label29.TabIndex = 38
        Me.Label29.Tag = "IMR00147"
        Me.Label29.Text = "_Počet neopravených receptů:"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(324, 128)
        Me.Label28.Name = "Label28"
        Me.Label28.Padding = New System.Windows.Forms.Padding(0, 0, 20, 0)
        Me.Label28.Size = New System.Drawing.Size(123, 20)
        Me.Label28.TabIndex = 37
        Me.Label28.Text = "0"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(23, 128)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(141, 13)
        Me.Label19.TabIndex = 36
        Me.Label19.Tag = "IMR00146"
        Me.Label19.Text = "_Počet duplicitních balíčků:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(324, 48)
        Me.Label22.Name = "Label22"
        Me.Label22.Padding = New System.Windows.Forms.Padding(0, 0, 20, 0)
        Me.Label22.Size = New System.Drawing.Size(123, 20)
        Me.Label22.TabIndex = 35
        Me.Label22.Text = "0"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label21
        '
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(23, 48)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(294, 15)
        Me.Label21.TabIndex = 34
        Me.Label21.Tag = "IMR00132"
        Me.Label21.Text = "_Počet duplicitních receptů:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(324, 28)
        Me.Label20.Name = "Label20"
        Me.Label20.Padding = New System.Windows.Forms.Padding(0, 0, 20, 0)
        Me.Label20.Size = New System.Drawing.Size(123, 20)
        Me.Label20.TabIndex = 33
        Me.Label20.Text = "0"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label18
        '
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(23, 28)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(294, 15)
        Me.Label18.TabIndex = 32
        Me.Label18.Tag = "IMR00130"
        Me.Label18.Text = "_Počet chybných balíčků receptů:"
        '
        'FLPocNaimport
        '
        Me.FLPocNaimport.AutoSize = True
        Me.FLPocNaimport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FLPocNaimport.Location = New System.Drawing.Point(324, 20)
        Me.FLPocNaimport.Name = "FLPocNaimport"
        Me.FLPocNaimport.Padding = New System.Windows.Forms.Padding(0, 0, 20, 0)
        Me.FLPocNaimport.Size = New System.Drawing.Size(123, 20)
        Me.FLPocNaimport.TabIndex = 4
        Me.FLPocNaimport.Text = "0"
        Me.FLPocNaimport.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label17.Location = New System.Drawing.Point(324, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Padding = New System.Windows.Forms.Padding(0, 0, 20, 0)
        Me.Label17.Size = New System.Drawing.Size(123, 20)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "0"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FLPocNeimport
        '
        Me.FLPocNeimport.AutoSize = True
        Me.FLPocNeimport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FLPocNeimport.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FLPocNeimport.Location = New System.Drawing.Point(324, 8)
        Me.FLPocNeimport.Name = "FLPocNeimport"
        Me.FLPocNeimport.Padding = New System.Windows.Forms.Padding(0, 0, 20, 0)
        Me.FLPocNeimport.Size = New System.Drawing.Size(123, 20)
        Me.FLPocNeimport.TabIndex = 4
        Me.FLPocNeimport.Text = "0"
        Me.FLPocNeimport.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.92!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.Location = New System.Drawing.Point(23, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(295, 20)
        Me.Label7.TabIndex = 3
        Me.Label7.Tag = "IMR00113"
        Me.Label7.Text = "_Počet nových receptů:"
        '
        'Label14
        '
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.92!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label14.Location = New System.Drawing.Point(23, 20)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(295, 20)
        Me.Label14.TabIndex = 3
        Me.Label14.Tag = "IMR00114"
        Me.Label14.Text = "_Počet opravených receptů:"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.92!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(23, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(294, 15)
        Me.Label15.TabIndex = 3
        Me.Label15.Tag = "IMR00115"
        Me.Label15.Text = "_Počet receptů u kterých vznikla chyba:"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(24, 169)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(517, 20)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.ProgressBar1.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.92!)
        Me.Label2.Location = New System.Drawing.Point(21, 138)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(147, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Tag = "IMR00150"
        Me.Label2.Text = "_Probíhá odesílání receptů..."
        '
        'Back_Button
        '
        Me.Back_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Back_Button.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Back_Button.Location = New System.Drawing.Point(423, 7)
        Me.Back_Button.Name = "Back_Button"
        Me.Back_Button.Size = New System.Drawing.Size(67, 23)
        Me.Back_Button.TabIndex = 14
        Me.Back_Button.Tag = "GLO00017"
        Me.Back_Button.Text = "_< Zpět"
        Me.Back_Button.UseVisualStyleBackColor = True
        '
        'FNoFirstStep
        '
        Me.FNoFirstStep.AutoSize = True
        Me.FNoFirstStep.Location = New System.Drawing.Point(171, 17)
        Me.FNoFirstStep.Name = "FNoFirstStep"
        Me.FNoFirstStep.Size = New System.Drawing.Size(81, 17)
        Me.FNoFirstStep.TabIndex = 21
        Me.FNoFirstStep.Text = "NoFirstStep"
        Me.FNoFirstStep.UseVisualStyleBackColor = True
        Me.FNoFirstStep.Visible = False
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(27, 383)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(535, 18)
        Me.Label24.TabIndex = 1
        Me.Label24.Tag = "IMR00189"
        Me.Label24.Text = "_Pro pokračování je nutné zakoupit předplatné aktualizace dat"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me.Label23.Location = New System.Drawing.Point(15, 38)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(415, 81)
        Me.Label23.TabIndex = 0
        Me.Label23.Tag = "IMR00185"
        Me.Label23.Text = "_Aktualizace dat - sdílení receptů mezi ostatními uživateli je zpoplatněno roční" & _
            "m předplatným."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.08!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(15, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(300, 17)
        Me.Label3.TabIndex = 3
        Me.Label3.Tag = "IMR00106"
        Me.Label3.Text = "_Nelze provést aktualizaci receptů z internetu."
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(35, 195)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(333, 13)
        Me.LinkLabel1.TabIndex = 5
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Tag = "IMR00159"
        Me.LinkLabel1.Text = "_Balíčky receptů si stáhněte ručně z internetových stránek kuchařky"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.24!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(14, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(218, 20)
        Me.Label4.TabIndex = 1
        Me.Label4.Tag = "IMR00004"
        Me.Label4.Text = "_Nejste připojeni k internetu"
        '
        'GridList
        '
        Me.GridList.AllowUserToAddRows = False
        Me.GridList.AllowUserToDeleteRows = False
        Me.GridList.AllowUserToResizeColumns = False
        Me.GridList.AllowUserToResizeRows = False
        Me.GridList.BackgroundColor = System.Drawing.Color.White
        Me.GridList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridList.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GridList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me._ID, Me._Select, Me._Nazev, Me._PocetReceptu, Me._PocetNutri, Me._PocetTipu, Me._Poznamka, Me._Downloaded})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridList.DefaultCellStyle = DataGridViewCellStyle8
        Me.GridList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridList.Location = New System.Drawing.Point(10, 8)
        Me.GridList.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.GridList.MultiSelect = False
        Me.GridList.Name = "GridList"
        Me.GridList.RowHeadersVisible = False
        Me.GridList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridList.Size = New System.Drawing.Size(561, 347)
        Me.GridList.TabIndex = 5
        '
        '_ID
        '
        Me._ID.HeaderText = ""
        Me._ID.Name = "_ID"
        Me._ID.ReadOnly = True
        Me._ID.Visible = False
        '
        '_Select
        '
        Me._Select.HeaderText = ""
        Me._Select.Name = "_Select"
        Me._Select.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me._Select.Width = 20
        '
        '_Nazev
        '
        Me._Nazev.HeaderText = "IMR00123"
        Me._Nazev.Name = "_Nazev"
        Me._Nazev.ReadOnly = True
        Me._Nazev.Width = 90
        '
        '_PocetReceptu
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        Me._PocetReceptu.DefaultCellStyle = DataGridViewCellStyle3
        Me._PocetReceptu.HeaderText = "IMR00138"
        Me._PocetReceptu.Name = "_PocetReceptu"
        Me._PocetReceptu.ReadOnly = True
        Me._PocetReceptu.Width = 60
        '
        '_PocetNutri
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        Me._PocetNutri.DefaultCellStyle = DataGridViewCellStyle4
        Me._PocetNutri.HeaderText = "IMR00169"
        Me._PocetNutri.Name = "_PocetNutri"
        Me._PocetNutri.ReadOnly = True
        Me._PocetNutri.Width = 70
        '
        '_PocetTipu
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        Me._PocetTipu.DefaultCellStyle = DataGridViewCellStyle5
        Me._PocetTipu.HeaderText = "IMR00170"
        Me._PocetTipu.Name = "_PocetTipu"
        Me._PocetTipu.ReadOnly = True
        Me._PocetTipu.Width = 60
        '
        '_Poznamka
        '
        Me._Poznamka.HeaderText = "IMR00124"
        Me._Poznamka.Name = "_Poznamka"
        Me._Poznamka.ReadOnly = True
        Me._Poznamka.Width = 220
        '
        '_Downloaded
        '
        Me._Downloaded.HeaderText = "Column1"
        Me._Downloaded.Name = "_Downloaded"
        Me._Downloaded.ReadOnly = True
        Me._Downloaded.Visible = False
        Me._Downloaded.Width = 5
        '
        'ToolTip
        '
        Me.ToolTip.AutomaticDelay = 5000
        Me.ToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "lock.gif")
        Me.ImageList.Images.SetKeyName(1, "unlock.gif")
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "pack.gif")
        '
        'IsExternalRuning
        '
        Me.IsExternalRuning.AutoSize = True
        Me.IsExternalRuning.Location = New System.Drawing.Point(247, 7)
        Me.IsExternalRuning.Name = "IsExternalRuning"
        Me.IsExternalRuning.Size = New System.Drawing.Size(81, 17)
        Me.IsExternalRuning.TabIndex = 28
        Me.IsExternalRuning.Text = "CheckBox2"
        Me.IsExternalRuning.UseVisualStyleBackColor = True
        Me.IsExternalRuning.Visible = False
        '
        'TimerEnablad
        '
        '
        'fWorkerForm
        '
        Me.fWorkerForm.WorkerSupportsCancellation = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox9, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(788, 533)
        Me.TableLayoutPanel1.TabIndex = 30
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label_Title, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel3, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.TabControl1, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(203, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(582, 527)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'Label_Title
        '
        Me.Label_Title.AutoSize = True
        Me.Label_Title.BackColor = System.Drawing.Color.Transparent
        Me.Label_Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.24!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label_Title.Location = New System.Drawing.Point(10, 10)
        Me.Label_Title.Margin = New System.Windows.Forms.Padding(10, 10, 3, 0)
        Me.Label_Title.Name = "Label_Title"
        Me.Label_Title.Size = New System.Drawing.Size(139, 20)
        Me.Label_Title.TabIndex = 0
        Me.Label_Title.Text = "Úvodní informace"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.FSelectPacksText)
        Me.Panel3.Controls.Add(Me.FTipText)
        Me.Panel3.Controls.Add(Me.FTipsImage)
        Me.Panel3.Controls.Add(Me.FImportFromDirectory)
        Me.Panel3.Controls.Add(Me.Back_Button)
        Me.Panel3.Controls.Add(Me.IsExternalRuning)
        Me.Panel3.Controls.Add(Me.Next_Button)
        Me.Panel3.Controls.Add(Me.Cancel_Button)
        Me.Panel3.Controls.Add(Me.FNoFirstStep)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 490)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(576, 34)
        Me.Panel3.TabIndex = 1
        '
        'FSelectPacksText
        '
        Me.FSelectPacksText.AutoSize = True
        Me.FSelectPacksText.Location = New System.Drawing.Point(276, 11)
        Me.FSelectPacksText.Name = "FSelectPacksText"
        Me.FSelectPacksText.Size = New System.Drawing.Size(13, 13)
        Me.FSelectPacksText.TabIndex = 32
        Me.FSelectPacksText.Text = "0"
        Me.FSelectPacksText.Visible = False
        '
        'FTipText
        '
        Me.FTipText.AutoSize = True
        Me.FTipText.Location = New System.Drawing.Point(33, 11)
        Me.FTipText.Name = "FTipText"
        Me.FTipText.Size = New System.Drawing.Size(212, 13)
        Me.FTipText.TabIndex = 31
        Me.FTipText.Tag = "IMR00112"
        Me.FTipText.Text = "_Označte balíčky, které chcete importovat."
        '
        'FTipsImage
        '
        Me.FTipsImage.Image = My.Resources.Resources.info
        Me.FTipsImage.Location = New System.Drawing.Point(5, 6)
        Me.FTipsImage.Name = "FTipsImage"
        Me.FTipsImage.Size = New System.Drawing.Size(24, 24)
        Me.FTipsImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.FTipsImage.TabIndex = 30
        Me.FTipsImage.TabStop = False
        '
        'FImportFromDirectory
        '
        Me.FImportFromDirectory.AutoSize = True
        Me.FImportFromDirectory.Location = New System.Drawing.Point(247, 17)
        Me.FImportFromDirectory.Name = "FImportFromDirectory"
        Me.FImportFromDirectory.Size = New System.Drawing.Size(81, 17)
        Me.FImportFromDirectory.TabIndex = 29
        Me.FImportFromDirectory.Text = "CheckBox2"
        Me.FImportFromDirectory.UseVisualStyleBackColor = True
        Me.FImportFromDirectory.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl1.Controls.Add(Me._Null)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage0)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 40)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(0, 0)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(582, 447)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 2
        Me.TabControl1.TabStop = False
        '
        '_Null
        '
        Me._Null.BackColor = System.Drawing.Color.White
        Me._Null.Location = New System.Drawing.Point(4, 25)
        Me._Null.Name = "_Null"
        Me._Null.Size = New System.Drawing.Size(574, 418)
        Me._Null.TabIndex = 8
        Me._Null.Text = "_Null"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.LinkLabel1)
        Me.TabPage1.Controls.Add(Me.PictureBox8)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(574, 418)
        Me.TabPage1.TabIndex = 4
        Me.TabPage1.Text = "_NoConnection"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(35, 167)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(296, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Tag = "IMR00158"
        Me.Label6.Text = "_Připojte se k internetu a proveďte aktualizaci receptů znovu"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.24!)
        Me.Label1.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label1.Location = New System.Drawing.Point(14, 134)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(139, 20)
        Me.Label1.TabIndex = 7
        Me.Label1.Tag = "IMR00135"
        Me.Label1.Text = "_Další možnosti?"
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = My.Resources.Resources.warning
        Me.PictureBox8.Location = New System.Drawing.Point(488, 25)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox8.TabIndex = 6
        Me.PictureBox8.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.White
        Me.TabPage3.Controls.Add(Me.PictureBox2)
        Me.TabPage3.Controls.Add(Me.ProgressBar1)
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(574, 418)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "SendRecipe"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.uploadpackages
        Me.PictureBox2.Location = New System.Drawing.Point(488, 25)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 3
        Me.PictureBox2.TabStop = False
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.White
        Me.TabPage4.Controls.Add(Me.Label9)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(574, 418)
        Me.TabPage4.TabIndex = 7
        Me.TabPage4.Text = "_DownRecInfo"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.92!)
        Me.Label9.Location = New System.Drawing.Point(21, 138)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(209, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Tag = "IMR00111"
        Me.Label9.Text = "_Probíhá načítání informací o balíčcích..."
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.White
        Me.TabPage5.Controls.Add(Me.TableLayoutPanel3)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(574, 418)
        Me.TabPage5.TabIndex = 3
        Me.TabPage5.Text = "ListRecipe"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.ToolStrip1_listrecipe, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.GridList, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel6, 0, 3)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 4
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(574, 418)
        Me.TableLayoutPanel3.TabIndex = 74
        '
        'ToolStrip1_listrecipe
        '
        Me.ToolStrip1_listrecipe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip1_listrecipe.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3})
        Me.ToolStrip1_listrecipe.Location = New System.Drawing.Point(0, 358)
        Me.ToolStrip1_listrecipe.Name = "ToolStrip1_listrecipe"
        Me.ToolStrip1_listrecipe.Size = New System.Drawing.Size(574, 30)
        Me.ToolStrip1_listrecipe.TabIndex = 6
        Me.ToolStrip1_listrecipe.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources.selectall
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(92, 27)
        Me.ToolStripButton1.Tag = "MAC00013"
        Me.ToolStripButton1.Text = "_Označit vše"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = My.Resources.Resources.unselectall
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(99, 27)
        Me.ToolStripButton2.Tag = "MAC00014"
        Me.ToolStripButton2.Text = "_Odznačit vše"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton3.Checked = True
        Me.ToolStripButton3.CheckOnClick = True
        Me.ToolStripButton3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripButton3.Image = My.Resources.Resources.noshowdownloaded
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(140, 27)
        Me.ToolStripButton3.Tag = "IMR00168"
        Me.ToolStripButton3.Text = "_Skrýt stažené balíčky"
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.BackColor = System.Drawing.Color.LemonChiffon
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.Label37, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Label38, 0, 0)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(3, 391)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(568, 24)
        Me.TableLayoutPanel6.TabIndex = 7
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label37.Location = New System.Drawing.Point(13, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(552, 24)
        Me.Label37.TabIndex = 0
        Me.Label37.Tag = "IMR00171"
        Me.Label37.Text = "_Aktualizace dat předplacena do: není předplaceno"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(3, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(1, 1)
        Me.Label38.TabIndex = 3
        Me.Label38.Text = "Label38"
        '
        'TabPage0
        '
        Me.TabPage0.BackColor = System.Drawing.Color.White
        Me.TabPage0.Controls.Add(Me.Label26)
        Me.TabPage0.Controls.Add(Me.PictureBox11)
        Me.TabPage0.Controls.Add(Me.Label68)
        Me.TabPage0.Controls.Add(Me.Label67)
        Me.TabPage0.Controls.Add(Me.Button_BuyCredit)
        Me.TabPage0.Controls.Add(Me.GroupBox3)
        Me.TabPage0.Controls.Add(Me.Label39)
        Me.TabPage0.Controls.Add(Me.Label23)
        Me.TabPage0.Controls.Add(Me.Label24)
        Me.TabPage0.Controls.Add(Me.FInfoIcon)
        Me.TabPage0.Controls.Add(Me.PictureBox7)
        Me.TabPage0.Location = New System.Drawing.Point(4, 25)
        Me.TabPage0.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage0.Name = "TabPage0"
        Me.TabPage0.Size = New System.Drawing.Size(574, 418)
        Me.TabPage0.TabIndex = 1
        Me.TabPage0.Text = "_InfoBuyPackages"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.Label26.Location = New System.Drawing.Point(15, 295)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(536, 50)
        Me.Label26.TabIndex = 66
        Me.Label26.Tag = "ACT00041"
        Me.Label26.Text = "_Aktuální počet dostupných receptů: 51000"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox11
        '
        Me.PictureBox11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox11.Image = My.Resources.Resources.FActivate_BuyAct_CZ
        Me.PictureBox11.Location = New System.Drawing.Point(170, 208)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(192, 60)
        Me.PictureBox11.TabIndex = 64
        Me.PictureBox11.TabStop = False
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(166, 273)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(196, 12)
        Me.Label68.TabIndex = 63
        Me.Label68.Text = "0"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(24, 389)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(196, 12)
        Me.Label67.TabIndex = 62
        Me.Label67.Text = "0"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label67.Visible = False
        '
        'Button_BuyCredit
        '
        Me.Button_BuyCredit.Image = My.Resources.Resources.buy
        Me.Button_BuyCredit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_BuyCredit.Location = New System.Drawing.Point(18, 344)
        Me.Button_BuyCredit.Name = "Button_BuyCredit"
        Me.Button_BuyCredit.Size = New System.Drawing.Size(79, 42)
        Me.Button_BuyCredit.TabIndex = 60
        Me.Button_BuyCredit.Tag = "IMR00190"
        Me.Button_BuyCredit.Text = "Zakoupit SMS kredit"
        Me.Button_BuyCredit.UseVisualStyleBackColor = True
        Me.Button_BuyCredit.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Panel1)
        Me.GroupBox3.Controls.Add(Me.Label49)
        Me.GroupBox3.Controls.Add(Me.Label48)
        Me.GroupBox3.Controls.Add(Me.Label46)
        Me.GroupBox3.Controls.Add(Me.Label45)
        Me.GroupBox3.Controls.Add(Me.Label44)
        Me.GroupBox3.Controls.Add(Me.Label42)
        Me.GroupBox3.Controls.Add(Me.Label41)
        Me.GroupBox3.Controls.Add(Me.Label40)
        Me.GroupBox3.Location = New System.Drawing.Point(18, 258)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(518, 10)
        Me.GroupBox3.TabIndex = 59
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LemonChiffon
        Me.Panel1.Controls.Add(Me.Label43)
        Me.Panel1.Controls.Add(Me.Label50)
        Me.Panel1.Controls.Add(Me.Label47)
        Me.Panel1.Location = New System.Drawing.Point(9, 83)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(503, 28)
        Me.Panel1.TabIndex = 9
        Me.Panel1.Visible = False
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(5, 6)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(96, 13)
        Me.Label43.TabIndex = 3
        Me.Label43.Tag = "IMR00182"
        Me.Label43.Text = "_Celkem k úhradě:"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(267, 6)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(20, 13)
        Me.Label50.TabIndex = 8
        Me.Label50.Text = "Kč"
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(216, 6)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(45, 18)
        Me.Label47.TabIndex = 7
        Me.Label47.Text = "0"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(276, 60)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(20, 13)
        Me.Label49.TabIndex = 8
        Me.Label49.Text = "Kč"
        Me.Label49.Visible = False
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(276, 37)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(20, 13)
        Me.Label48.TabIndex = 8
        Me.Label48.Text = "Kč"
        Me.Label48.Visible = False
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(225, 60)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(45, 18)
        Me.Label46.TabIndex = 6
        Me.Label46.Text = "0"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label46.Visible = False
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(225, 37)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(45, 18)
        Me.Label45.TabIndex = 5
        Me.Label45.Text = "0"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label45.Visible = False
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(225, 15)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(45, 18)
        Me.Label44.TabIndex = 4
        Me.Label44.Text = "0"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(14, 37)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(134, 13)
        Me.Label42.TabIndex = 2
        Me.Label42.Tag = "IMR00188"
        Me.Label42.Text = "_Cena za vybrané balíčky:"
        Me.Label42.Visible = False
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(14, 15)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(147, 13)
        Me.Label41.TabIndex = 1
        Me.Label41.Tag = "IMR00187"
        Me.Label41.Text = "_Vybráno balíčků ke stažení:"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(14, 60)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(91, 13)
        Me.Label40.TabIndex = 0
        Me.Label40.Tag = "IMR00181"
        Me.Label40.Text = "_Zbývající kredit:"
        Me.Label40.Visible = False
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label39.Location = New System.Drawing.Point(50, 122)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(486, 43)
        Me.Label39.TabIndex = 0
        Me.Label39.Tag = "IMR00186"
        Me.Label39.Text = "_Předplacením získáte neomezený přístup ke všem vydaným balíčků a balíčkům postup" & _
            "ně vydávaným." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'FInfoIcon
        '
        Me.FInfoIcon.Image = My.Resources.Resources.info
        Me.FInfoIcon.Location = New System.Drawing.Point(18, 122)
        Me.FInfoIcon.Name = "FInfoIcon"
        Me.FInfoIcon.Size = New System.Drawing.Size(24, 24)
        Me.FInfoIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.FInfoIcon.TabIndex = 58
        Me.FInfoIcon.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = My.Resources.Resources.shoping
        Me.PictureBox7.Location = New System.Drawing.Point(488, 25)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox7.TabIndex = 7
        Me.PictureBox7.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.Label69)
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.Label51)
        Me.TabPage2.Controls.Add(Me.PictureBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(574, 418)
        Me.TabPage2.TabIndex = 9
        Me.TabPage2.Text = "_BuyPackages"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label69.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label69.Location = New System.Drawing.Point(24, 400)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(59, 18)
        Me.Label69.TabIndex = 15
        Me.Label69.Tag = "IMR00198"
        Me.Label69.Text = "Label69"
        Me.Label69.Visible = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.PictureBox10)
        Me.GroupBox6.Controls.Add(Me.Label66)
        Me.GroupBox6.Controls.Add(Me.Label65)
        Me.GroupBox6.Controls.Add(Me.Label64)
        Me.GroupBox6.Controls.Add(Me.Label63)
        Me.GroupBox6.Controls.Add(Me.Label62)
        Me.GroupBox6.Controls.Add(Me.Label61)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.GroupBox6.ForeColor = System.Drawing.Color.RoyalBlue
        Me.GroupBox6.Location = New System.Drawing.Point(18, 307)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(517, 82)
        Me.GroupBox6.TabIndex = 14
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "3"
        '
        'PictureBox10
        '
        Me.PictureBox10.Image = My.Resources.Resources.ok48
        Me.PictureBox10.Location = New System.Drawing.Point(425, 25)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(60, 51)
        Me.PictureBox10.TabIndex = 6
        Me.PictureBox10.TabStop = False
        Me.PictureBox10.Visible = False
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label66.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label66.Location = New System.Drawing.Point(193, 48)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(23, 16)
        Me.Label66.TabIndex = 5
        Me.Label66.Text = "Kč"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label65.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label65.Location = New System.Drawing.Point(193, 25)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(23, 16)
        Me.Label65.TabIndex = 4
        Me.Label65.Text = "Kč"
        '
        'Label64
        '
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label64.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label64.Location = New System.Drawing.Point(152, 48)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(38, 16)
        Me.Label64.TabIndex = 3
        Me.Label64.Text = "0"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label63
        '
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label63.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label63.Location = New System.Drawing.Point(152, 25)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(38, 16)
        Me.Label63.TabIndex = 2
        Me.Label63.Text = "0"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label62.Location = New System.Drawing.Point(6, 48)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(115, 16)
        Me.Label62.TabIndex = 1
        Me.Label62.Tag = "IMR00182"
        Me.Label62.Text = "_Scházejicí kredit:"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label61.Location = New System.Drawing.Point(6, 25)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(118, 16)
        Me.Label61.TabIndex = 0
        Me.Label61.Tag = "IMR00181"
        Me.Label61.Text = "_Kredit k dispozici:"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.PictureBox6)
        Me.GroupBox5.Controls.Add(Me.PictureBox5)
        Me.GroupBox5.Controls.Add(Me.Label57)
        Me.GroupBox5.Controls.Add(Me.Label59)
        Me.GroupBox5.Controls.Add(Me.Label55)
        Me.GroupBox5.Controls.Add(Me.Label60)
        Me.GroupBox5.Controls.Add(Me.Label56)
        Me.GroupBox5.Controls.Add(Me.Label58)
        Me.GroupBox5.Controls.Add(Me.Label54)
        Me.GroupBox5.Controls.Add(Me.Label53)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.RoyalBlue
        Me.GroupBox5.Location = New System.Drawing.Point(18, 79)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(518, 141)
        Me.GroupBox5.TabIndex = 13
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "1"
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(28, 78)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox6.TabIndex = 6
        Me.PictureBox6.TabStop = False
        Me.PictureBox6.Visible = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(28, 56)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox5.TabIndex = 5
        Me.PictureBox5.TabStop = False
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label57.Location = New System.Drawing.Point(14, 92)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(498, 46)
        Me.Label57.TabIndex = 4
        Me.Label57.Text = resources.GetString("Label57.Text")
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label59.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label59.Location = New System.Drawing.Point(175, 78)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(64, 16)
        Me.Label59.TabIndex = 3
        Me.Label59.Text = "_na číslo:"
        Me.Label59.Visible = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label55.Location = New System.Drawing.Point(175, 56)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(64, 16)
        Me.Label55.TabIndex = 3
        Me.Label55.Tag = "IMR00179"
        Me.Label55.Text = "_na číslo:"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label60.Location = New System.Drawing.Point(265, 74)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(103, 25)
        Me.Label60.TabIndex = 2
        Me.Label60.Text = "9012345"
        Me.Label60.Visible = False
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label56.Location = New System.Drawing.Point(265, 49)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(103, 25)
        Me.Label56.TabIndex = 2
        Me.Label56.Text = "9012345"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label58.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label58.Location = New System.Drawing.Point(70, 74)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(89, 25)
        Me.Label58.TabIndex = 2
        Me.Label58.Text = "pm ecf "
        Me.Label58.Visible = False
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label54.Location = New System.Drawing.Point(70, 49)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(89, 25)
        Me.Label54.TabIndex = 2
        Me.Label54.Text = "pm ecf "
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(14, 30)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(145, 16)
        Me.Label53.TabIndex = 1
        Me.Label53.Tag = "IMR00178"
        Me.Label53.Text = "_Zašlete SMS ve tvaru:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Button1)
        Me.GroupBox4.Controls.Add(Me.Label52)
        Me.GroupBox4.Controls.Add(Me.SMSCode)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.RoyalBlue
        Me.GroupBox4.Location = New System.Drawing.Point(18, 226)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(518, 75)
        Me.GroupBox4.TabIndex = 12
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "2"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(425, 32)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(78, 27)
        Me.Button1.TabIndex = 2
        Me.Button1.Tag = "IMR00183"
        Me.Button1.Text = "_Ověřit"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Location = New System.Drawing.Point(6, 37)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(149, 16)
        Me.Label52.TabIndex = 1
        Me.Label52.Tag = "IMR00180"
        Me.Label52.Text = "_Zadejte Váš SMS kód:"
        '
        'SMSCode
        '
        Me.SMSCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.SMSCode.Location = New System.Drawing.Point(280, 25)
        Me.SMSCode.Name = "SMSCode"
        Me.SMSCode.Size = New System.Drawing.Size(139, 38)
        Me.SMSCode.TabIndex = 0
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.24!)
        Me.Label51.Location = New System.Drawing.Point(14, 25)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(372, 20)
        Me.Label51.TabIndex = 9
        Me.Label51.Tag = "IMR00177"
        Me.Label51.Text = "_Nákup kreditu pro stažení zvolených balíčků dat"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.shoping
        Me.PictureBox1.Location = New System.Drawing.Point(488, 25)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.Color.White
        Me.TabPage8.Controls.Add(Me.FWebBuy)
        Me.TabPage8.Location = New System.Drawing.Point(4, 25)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(574, 418)
        Me.TabPage8.TabIndex = 10
        Me.TabPage8.Text = "_BuySubscriptions"
        '
        'FWebBuy
        '
        Me.FWebBuy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FWebBuy.IsWebBrowserContextMenuEnabled = False
        Me.FWebBuy.Location = New System.Drawing.Point(0, 0)
        Me.FWebBuy.MinimumSize = New System.Drawing.Size(20, 20)
        Me.FWebBuy.Name = "FWebBuy"
        Me.FWebBuy.ScriptErrorsSuppressed = True
        Me.FWebBuy.Size = New System.Drawing.Size(574, 418)
        Me.FWebBuy.TabIndex = 0
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.White
        Me.TabPage6.Controls.Add(Me.PictureBox3)
        Me.TabPage6.Controls.Add(Me.Label_InfoDownloading)
        Me.TabPage6.Controls.Add(Me.ProgressBar3)
        Me.TabPage6.Controls.Add(Me.Label13)
        Me.TabPage6.Location = New System.Drawing.Point(4, 25)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(574, 418)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "_DownloadRecipe"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.downloadpackages
        Me.PictureBox3.Location = New System.Drawing.Point(488, 25)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 10
        Me.PictureBox3.TabStop = False
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.White
        Me.TabPage7.Controls.Add(Me.GroupBox2)
        Me.TabPage7.Controls.Add(Me.GroupBox1)
        Me.TabPage7.Controls.Add(Me.PictureBox4)
        Me.TabPage7.Location = New System.Drawing.Point(4, 25)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(574, 418)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "_Statistic"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TableLayoutPanel5)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 208)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(456, 170)
        Me.GroupBox2.TabIndex = 42
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Tag = ""
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 3
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.Label15, 1, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.Label30, 2, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.FLPocNeimport, 2, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.Label18, 1, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.Label20, 2, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.Label21, 1, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.Label22, 2, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.Label29, 1, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.Label28, 2, 7)
        Me.TableLayoutPanel5.Controls.Add(Me.Label19, 1, 7)
        Me.TableLayoutPanel5.Controls.Add(Me.Label12, 1, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.Label16, 1, 6)
        Me.TableLayoutPanel5.Controls.Add(Me.Label25, 2, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.Label27, 2, 6)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 9
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(450, 151)
        Me.TableLayoutPanel5.TabIndex = 40
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(23, 88)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(295, 20)
        Me.Label12.TabIndex = 40
        Me.Label12.Tag = "IMR00163"
        Me.Label12.Text = "_Počet duplicitních menu:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(23, 108)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(295, 20)
        Me.Label16.TabIndex = 41
        Me.Label16.Tag = "IMR00164"
        Me.Label16.Text = "_Počet neopravených menu:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(324, 88)
        Me.Label25.Name = "Label25"
        Me.Label25.Padding = New System.Windows.Forms.Padding(0, 0, 20, 0)
        Me.Label25.Size = New System.Drawing.Size(123, 20)
        Me.Label25.TabIndex = 42
        Me.Label25.Text = "0"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(324, 108)
        Me.Label27.Name = "Label27"
        Me.Label27.Padding = New System.Windows.Forms.Padding(0, 0, 20, 0)
        Me.Label27.Size = New System.Drawing.Size(123, 20)
        Me.Label27.TabIndex = 43
        Me.Label27.Text = "0"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel4)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 26)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(456, 160)
        Me.GroupBox1.TabIndex = 41
        Me.GroupBox1.TabStop = False
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 3
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Label7, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label5, 1, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.Label8, 2, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.Label17, 2, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label14, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.FLPocNaimport, 2, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Label10, 1, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.Label11, 2, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.Label31, 1, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.Label32, 1, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.Label33, 1, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.Label34, 2, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.Label35, 2, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.Label36, 2, 6)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 7
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(450, 141)
        Me.TableLayoutPanel4.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Location = New System.Drawing.Point(23, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(295, 20)
        Me.Label5.TabIndex = 5
        Me.Label5.Tag = "IMR00161"
        Me.Label5.Text = "_Počet nových menu:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Location = New System.Drawing.Point(324, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(0, 0, 20, 0)
        Me.Label8.Size = New System.Drawing.Size(123, 20)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "0"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Location = New System.Drawing.Point(23, 60)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(295, 20)
        Me.Label10.TabIndex = 7
        Me.Label10.Tag = "IMR00162"
        Me.Label10.Text = "_Počet opravených menu:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Location = New System.Drawing.Point(324, 60)
        Me.Label11.Name = "Label11"
        Me.Label11.Padding = New System.Windows.Forms.Padding(0, 0, 20, 0)
        Me.Label11.Size = New System.Drawing.Size(123, 20)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "0"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label31.Location = New System.Drawing.Point(23, 80)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(295, 20)
        Me.Label31.TabIndex = 9
        Me.Label31.Tag = "IMR00165"
        Me.Label31.Text = "_Počet nových nutričních hodnot"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label32.Location = New System.Drawing.Point(23, 100)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(295, 20)
        Me.Label32.TabIndex = 10
        Me.Label32.Tag = "IMR00166"
        Me.Label32.Text = "_Počet opravených nutričních hodnot"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label33.Location = New System.Drawing.Point(23, 120)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(295, 21)
        Me.Label33.TabIndex = 11
        Me.Label33.Tag = "IMR00167"
        Me.Label33.Text = "_Počet nových tipů"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label34.Location = New System.Drawing.Point(324, 80)
        Me.Label34.Name = "Label34"
        Me.Label34.Padding = New System.Windows.Forms.Padding(0, 0, 20, 0)
        Me.Label34.Size = New System.Drawing.Size(123, 20)
        Me.Label34.TabIndex = 12
        Me.Label34.Text = "0"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label35.Location = New System.Drawing.Point(324, 100)
        Me.Label35.Name = "Label35"
        Me.Label35.Padding = New System.Windows.Forms.Padding(0, 0, 20, 0)
        Me.Label35.Size = New System.Drawing.Size(123, 20)
        Me.Label35.TabIndex = 13
        Me.Label35.Text = "0"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label36.Location = New System.Drawing.Point(324, 120)
        Me.Label36.Name = "Label36"
        Me.Label36.Padding = New System.Windows.Forms.Padding(0, 0, 20, 0)
        Me.Label36.Size = New System.Drawing.Size(123, 21)
        Me.Label36.TabIndex = 14
        Me.Label36.Text = "0"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.ok48
        Me.PictureBox4.Location = New System.Drawing.Point(488, 25)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 40
        Me.PictureBox4.TabStop = False
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.White
        Me.PictureBox9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(194, 527)
        Me.PictureBox9.TabIndex = 2
        Me.PictureBox9.TabStop = False
        '
        'FImportPackageRecipes
        '
        Me.AcceptButton = Me.Next_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(788, 533)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FImportPackageRecipes"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "IMR00001"
        Me.Text = "_Aktualizace dat"
        CType(Me.GridList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.FTipsImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.ToolStrip1_listrecipe.ResumeLayout(False)
        Me.ToolStrip1_listrecipe.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TabPage0.ResumeLayout(False)
        Me.TabPage0.PerformLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.FInfoIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Next_Button As System.Windows.Forms.Button
    Friend WithEvents ProgressBar3 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label_InfoDownloading As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents FLPocNaimport As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents FLPocNeimport As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Back_Button As System.Windows.Forms.Button
    Friend WithEvents FNoFirstStep As System.Windows.Forms.CheckBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GridList As System.Windows.Forms.DataGridView
    Friend WithEvents _ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _Select As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents _Nazev As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _PocetReceptu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _PocetNutri As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _PocetTipu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _Poznamka As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _Downloaded As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents IsExternalRuning As System.Windows.Forms.CheckBox
    Friend WithEvents TimerEnablad As System.Windows.Forms.Timer
    Friend WithEvents fWorkerForm As System.ComponentModel.BackgroundWorker
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label_Title As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents FSelectPacksText As System.Windows.Forms.Label
    Friend WithEvents FTipText As System.Windows.Forms.Label
    Friend WithEvents FTipsImage As System.Windows.Forms.PictureBox
    Friend WithEvents FImportFromDirectory As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents _Null As System.Windows.Forms.TabPage
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ToolStrip1_listrecipe As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TabPage0 As System.Windows.Forms.TabPage
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Button_BuyCredit As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents FInfoIcon As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents SMSCode As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents FWebBuy As System.Windows.Forms.WebBrowser
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
End Class
