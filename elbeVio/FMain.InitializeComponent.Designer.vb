Partial Class FMain
    Inherits System.Windows.Forms.Form

    'UPOZORNĚNÍ: Následující procedura je vyžadována v Návrháři formulářů systému Windows
    'Může se upravovat pomocí Návrháře formulářů systému Windows.
    'Neupravujte ji pomocí editoru kódu.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FMain))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton
        Me.AktualizaceReceptuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HledaniReceptuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NastrojeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IndexTelesneHmotnostiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SeznamNebezpecnychEcekToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AlkoholTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MinutkaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.StatistikaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AktivaceAktualizaceReceptuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NastveniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.DatabazeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ZalohaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UdrzbaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.WwwToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem
        Me.OProgramuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip_Logo = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.FTInfo = New System.Windows.Forms.ToolStripStatusLabel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.FTabStart = New System.Windows.Forms.TabPage
        Me.gaWebBrowser = New System.Windows.Forms.WebBrowser
        Me.FBGenerateRecPack = New System.Windows.Forms.Button
        Me.FHtmlStart = New System.Windows.Forms.WebBrowser
        Me.FTabRecipes = New System.Windows.Forms.TabPage
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.FStrom = New System.Windows.Forms.TreeView
        Me.FImageTreeRecipe = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.FBHledej = New System.Windows.Forms.Button
        Me.FTHledejText = New System.Windows.Forms.TextBox
        Me.FBNoHledej = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.FCIsPicture = New System.Windows.Forms.CheckBox
        Me.FCIsBio = New System.Windows.Forms.CheckBox
        Me.FCCheck = New System.Windows.Forms.CheckBox
        Me.FCVerifing = New System.Windows.Forms.CheckBox
        Me.FCSelf = New System.Windows.Forms.CheckBox
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel
        Me.FTHledejSubCategory = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TableLayoutPanel16 = New System.Windows.Forms.TableLayoutPanel
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.FGrid = New System.Windows.Forms.DataGridView
        Me.recID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.recCheck = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.recName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.recTime = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.recRating = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.recDifficulty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.recAuthor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.recMedia = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenuStripGridRecipe = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.FHtmlRecipe = New System.Windows.Forms.WebBrowser
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton21 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton20 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton18 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton19 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton25 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton22 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton33 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton17 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton16 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton23 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton
        Me.FQuickSearch = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.FTabMenu = New System.Windows.Forms.TabPage
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.FStrom2 = New System.Windows.Forms.TreeView
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel
        Me.FBHledej2 = New System.Windows.Forms.Button
        Me.FTHledejText2 = New System.Windows.Forms.TextBox
        Me.FBNoHledej2 = New System.Windows.Forms.Button
        Me.FBAdvance2 = New System.Windows.Forms.Button
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel
        Me.FCCheck2 = New System.Windows.Forms.CheckBox
        Me.FCVerifing2 = New System.Windows.Forms.CheckBox
        Me.FCSelf2 = New System.Windows.Forms.CheckBox
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel
        Me.FTHledejSubCategory2 = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer
        Me.FGrid2 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenuStripGridMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem
        Me.FHtmlMenu = New System.Windows.Forms.WebBrowser
        Me.ToolStrip5 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton26 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton27 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton28 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton29 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton30 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton31 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton32 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton34 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton35 = New System.Windows.Forms.ToolStripButton
        Me.FTabWww = New System.Windows.Forms.TabPage
        Me.SplitContainer5 = New System.Windows.Forms.SplitContainer
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel11 = New System.Windows.Forms.TableLayoutPanel
        Me.Button6 = New System.Windows.Forms.Button
        Me.FImportButtons = New System.Windows.Forms.ImageList(Me.components)
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.TableLayoutPanel12 = New System.Windows.Forms.TableLayoutPanel
        Me.FTLanguage = New System.Windows.Forms.ComboBox
        Me.FTSubCategory = New System.Windows.Forms.ComboBox
        Me.FTCountry = New System.Windows.Forms.ComboBox
        Me.FTIsBio = New System.Windows.Forms.CheckBox
        Me.FTUserItem3 = New System.Windows.Forms.ComboBox
        Me.FTUserItem2 = New System.Windows.Forms.ComboBox
        Me.FLUserItem1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.FLUserItem2 = New System.Windows.Forms.Label
        Me.FLUserItem3 = New System.Windows.Forms.Label
        Me.FTUserItem1 = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TableLayoutPanel14 = New System.Windows.Forms.TableLayoutPanel
        Me.FTTag = New System.Windows.Forms.TextBox
        Me.Button12 = New System.Windows.Forms.Button
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.FTRatingA = New System.Windows.Forms.NumericUpDown
        Me.FRatA1 = New System.Windows.Forms.PictureBox
        Me.FRatA2 = New System.Windows.Forms.PictureBox
        Me.FRatA3 = New System.Windows.Forms.PictureBox
        Me.FRatA4 = New System.Windows.Forms.PictureBox
        Me.FRatA5 = New System.Windows.Forms.PictureBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.FTRatingB = New System.Windows.Forms.NumericUpDown
        Me.FRatB5 = New System.Windows.Forms.PictureBox
        Me.FRatB4 = New System.Windows.Forms.PictureBox
        Me.FRatB3 = New System.Windows.Forms.PictureBox
        Me.FRatB2 = New System.Windows.Forms.PictureBox
        Me.FRatB1 = New System.Windows.Forms.PictureBox
        Me.TableLayoutPanel13 = New System.Windows.Forms.TableLayoutPanel
        Me.FBStorno = New System.Windows.Forms.Button
        Me.Button_save = New System.Windows.Forms.Button
        Me.FBOK = New System.Windows.Forms.Button
        Me.TabControl3 = New System.Windows.Forms.TabControl
        Me._Obrazek = New System.Windows.Forms.TabPage
        Me.PictureBox31 = New System.Windows.Forms.PictureBox
        Me._Video = New System.Windows.Forms.TabPage
        Me.FHtmlVideoImport = New System.Windows.Forms.WebBrowser
        Me.TableLayoutPanel15 = New System.Windows.Forms.TableLayoutPanel
        Me.Button13 = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.FTCategoryText = New System.Windows.Forms.TextBox
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.FHtmlWww = New System.Windows.Forms.WebBrowser
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.RTFBox = New System.Windows.Forms.RichTextBox
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton24 = New System.Windows.Forms.ToolStripButton
        Me.FButtonWww_Address = New System.Windows.Forms.ToolStripComboBox
        Me.FTabTips = New System.Windows.Forms.TabPage
        Me.FHtmlTips = New System.Windows.Forms.WebBrowser
        Me.FTabHelp = New System.Windows.Forms.TabPage
        Me.FHtmlHelp = New System.Windows.Forms.WebBrowser
        Me.FMainWorker = New System.ComponentModel.BackgroundWorker
        Me.FTCheckUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.FTView = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDial = New System.Windows.Forms.OpenFileDialog
        Me.TimerA = New System.Windows.Forms.Timer(Me.components)
        Me.TimerB = New System.Windows.Forms.Timer(Me.components)
        Me.FMainDiscusion = New System.ComponentModel.BackgroundWorker
        Me.FTChangeInfoPanel = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanel17 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.FTCategory = New System.Windows.Forms.TextBox
        Me.FmPicture = New System.Windows.Forms.PictureBox
        Me.FHtmlInfo = New System.Windows.Forms.WebBrowser
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.FTabStart.SuspendLayout()
        Me.FTabRecipes.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel16.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.FGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripGridRecipe.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.FTabMenu.SuspendLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        CType(Me.SplitContainer4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.Panel2.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        CType(Me.FGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripGridMenu.SuspendLayout()
        Me.ToolStrip5.SuspendLayout()
        Me.FTabWww.SuspendLayout()
        CType(Me.SplitContainer5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer5.Panel1.SuspendLayout()
        Me.SplitContainer5.Panel2.SuspendLayout()
        Me.SplitContainer5.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TableLayoutPanel11.SuspendLayout()
        Me.TableLayoutPanel12.SuspendLayout()
        Me.TableLayoutPanel14.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.FTRatingA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatA1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatA2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatA3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatA4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatA5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.FTRatingB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatB5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatB4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatB3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatB2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FRatB1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel13.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me._Obrazek.SuspendLayout()
        CType(Me.PictureBox31, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._Video.SuspendLayout()
        Me.TableLayoutPanel15.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.ToolStrip4.SuspendLayout()
        Me.FTabTips.SuspendLayout()
        Me.FTabHelp.SuspendLayout()
        Me.TableLayoutPanel17.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.FmPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.White
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripDropDownButton1, Me.ToolStrip_Logo, Me.ToolStripSeparator10})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.ShowItemToolTips = False
        Me.ToolStrip1.Size = New System.Drawing.Size(851, 50)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolStripButton2.Image = My.Resources.Resources.main_callendar
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(114, 47)
        Me.ToolStripButton2.Tag = "MAI00157"
        Me.ToolStripButton2.Text = "_Kalendář"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolStripButton3.Image = My.Resources.Resources.main_shoppingcart
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(169, 47)
        Me.ToolStripButton3.Tag = "SHL00001"
        Me.ToolStripButton3.Text = "_Nákupní seznam"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AktualizaceReceptuToolStripMenuItem, Me.HledaniReceptuToolStripMenuItem, Me.NastrojeToolStripMenuItem, Me.ToolStripSeparator1, Me.StatistikaToolStripMenuItem, Me.AktivaceAktualizaceReceptuToolStripMenuItem, Me.NastveniToolStripMenuItem, Me.ToolStripSeparator2, Me.DatabazeToolStripMenuItem, Me.ToolStripSeparator3, Me.WwwToolStripMenuItem21, Me.OProgramuToolStripMenuItem})
        Me.ToolStripDropDownButton1.Image = My.Resources.Resources.main_tools
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(121, 47)
        Me.ToolStripDropDownButton1.Tag = "MAI00013"
        Me.ToolStripDropDownButton1.Text = "_Nástroje"
        '
        'AktualizaceReceptuToolStripMenuItem
        '
        Me.AktualizaceReceptuToolStripMenuItem.Image = CType(resources.GetObject("AktualizaceReceptuToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AktualizaceReceptuToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AktualizaceReceptuToolStripMenuItem.Name = "AktualizaceReceptuToolStripMenuItem"
        Me.AktualizaceReceptuToolStripMenuItem.Size = New System.Drawing.Size(297, 38)
        Me.AktualizaceReceptuToolStripMenuItem.Tag = "IMR00001"
        Me.AktualizaceReceptuToolStripMenuItem.Text = "_Aktualizace receptů"
        '
        'HledaniReceptuToolStripMenuItem
        '
        Me.HledaniReceptuToolStripMenuItem.Image = CType(resources.GetObject("HledaniReceptuToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HledaniReceptuToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.HledaniReceptuToolStripMenuItem.Name = "HledaniReceptuToolStripMenuItem"
        Me.HledaniReceptuToolStripMenuItem.Size = New System.Drawing.Size(297, 38)
        Me.HledaniReceptuToolStripMenuItem.Tag = "SER00001"
        Me.HledaniReceptuToolStripMenuItem.Text = "_Hledání receptů"
        '
        'NastrojeToolStripMenuItem
        '
        Me.NastrojeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IndexTelesneHmotnostiToolStripMenuItem, Me.SeznamNebezpecnychEcekToolStripMenuItem, Me.AlkoholTestToolStripMenuItem, Me.MinutkaToolStripMenuItem})
        Me.NastrojeToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.NastrojeToolStripMenuItem.Name = "NastrojeToolStripMenuItem"
        Me.NastrojeToolStripMenuItem.Size = New System.Drawing.Size(297, 38)
        Me.NastrojeToolStripMenuItem.Tag = "MAI00013"
        Me.NastrojeToolStripMenuItem.Text = "_Nástroje"
        '
        'IndexTelesneHmotnostiToolStripMenuItem
        '
        Me.IndexTelesneHmotnostiToolStripMenuItem.Image = CType(resources.GetObject("IndexTelesneHmotnostiToolStripMenuItem.Image"), System.Drawing.Image)
        Me.IndexTelesneHmotnostiToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.IndexTelesneHmotnostiToolStripMenuItem.Name = "IndexTelesneHmotnostiToolStripMenuItem"
        Me.IndexTelesneHmotnostiToolStripMenuItem.Size = New System.Drawing.Size(295, 38)
        Me.IndexTelesneHmotnostiToolStripMenuItem.Tag = "BMI00001"
        Me.IndexTelesneHmotnostiToolStripMenuItem.Text = "_Index tělesné hmotnosti"
        '
        'SeznamNebezpecnychEcekToolStripMenuItem
        '
        Me.SeznamNebezpecnychEcekToolStripMenuItem.Image = CType(resources.GetObject("SeznamNebezpecnychEcekToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SeznamNebezpecnychEcekToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SeznamNebezpecnychEcekToolStripMenuItem.Name = "SeznamNebezpecnychEcekToolStripMenuItem"
        Me.SeznamNebezpecnychEcekToolStripMenuItem.Size = New System.Drawing.Size(295, 38)
        Me.SeznamNebezpecnychEcekToolStripMenuItem.Tag = "TOL00001"
        Me.SeznamNebezpecnychEcekToolStripMenuItem.Text = "_Seznam nebezpečných éček"
        '
        'AlkoholTestToolStripMenuItem
        '
        Me.AlkoholTestToolStripMenuItem.Image = CType(resources.GetObject("AlkoholTestToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AlkoholTestToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AlkoholTestToolStripMenuItem.Name = "AlkoholTestToolStripMenuItem"
        Me.AlkoholTestToolStripMenuItem.Size = New System.Drawing.Size(295, 38)
        Me.AlkoholTestToolStripMenuItem.Tag = "ALC00001"
        Me.AlkoholTestToolStripMenuItem.Text = "_Alkohol test"
        '
        'MinutkaToolStripMenuItem
        '
        Me.MinutkaToolStripMenuItem.Image = CType(resources.GetObject("MinutkaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MinutkaToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MinutkaToolStripMenuItem.Name = "MinutkaToolStripMenuItem"
        Me.MinutkaToolStripMenuItem.Size = New System.Drawing.Size(295, 38)
        Me.MinutkaToolStripMenuItem.Tag = "TOL00002"
        Me.MinutkaToolStripMenuItem.Text = "_Minutka"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(294, 6)
        '
        'StatistikaToolStripMenuItem
        '
        Me.StatistikaToolStripMenuItem.Image = CType(resources.GetObject("StatistikaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.StatistikaToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.StatistikaToolStripMenuItem.Name = "StatistikaToolStripMenuItem"
        Me.StatistikaToolStripMenuItem.Size = New System.Drawing.Size(297, 38)
        Me.StatistikaToolStripMenuItem.Tag = "STA00001"
        Me.StatistikaToolStripMenuItem.Text = "_Statistika"
        '
        'AktivaceAktualizaceReceptuToolStripMenuItem
        '
        Me.AktivaceAktualizaceReceptuToolStripMenuItem.Image = CType(resources.GetObject("AktivaceAktualizaceReceptuToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AktivaceAktualizaceReceptuToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AktivaceAktualizaceReceptuToolStripMenuItem.Name = "AktivaceAktualizaceReceptuToolStripMenuItem"
        Me.AktivaceAktualizaceReceptuToolStripMenuItem.Size = New System.Drawing.Size(297, 38)
        Me.AktivaceAktualizaceReceptuToolStripMenuItem.Tag = "ACT00001"
        Me.AktivaceAktualizaceReceptuToolStripMenuItem.Text = "_Aktivace aktualizace receptů"
        '
        'NastveniToolStripMenuItem
        '
        Me.NastveniToolStripMenuItem.Image = CType(resources.GetObject("NastveniToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NastveniToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.NastveniToolStripMenuItem.Name = "NastveniToolStripMenuItem"
        Me.NastveniToolStripMenuItem.Size = New System.Drawing.Size(297, 38)
        Me.NastveniToolStripMenuItem.Tag = "SET00001"
        Me.NastveniToolStripMenuItem.Text = "_Nastavení"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(294, 6)
        '
        'DatabazeToolStripMenuItem
        '
        Me.DatabazeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZalohaToolStripMenuItem, Me.UdrzbaToolStripMenuItem})
        Me.DatabazeToolStripMenuItem.Name = "DatabazeToolStripMenuItem"
        Me.DatabazeToolStripMenuItem.Size = New System.Drawing.Size(297, 38)
        Me.DatabazeToolStripMenuItem.Tag = "DTB00001"
        Me.DatabazeToolStripMenuItem.Text = "_Databáze"
        '
        'ZalohaToolStripMenuItem
        '
        Me.ZalohaToolStripMenuItem.Image = My.Resources.Resources.databasebackuprestore
        Me.ZalohaToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ZalohaToolStripMenuItem.Name = "ZalohaToolStripMenuItem"
        Me.ZalohaToolStripMenuItem.Size = New System.Drawing.Size(153, 38)
        Me.ZalohaToolStripMenuItem.Tag = "DTB00002"
        Me.ZalohaToolStripMenuItem.Text = "_Záloha"
        '
        'UdrzbaToolStripMenuItem
        '
        Me.UdrzbaToolStripMenuItem.Image = CType(resources.GetObject("UdrzbaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UdrzbaToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.UdrzbaToolStripMenuItem.Name = "UdrzbaToolStripMenuItem"
        Me.UdrzbaToolStripMenuItem.Size = New System.Drawing.Size(153, 38)
        Me.UdrzbaToolStripMenuItem.Tag = "DTB00004"
        Me.UdrzbaToolStripMenuItem.Text = "_Údržba"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(294, 6)
        '
        'WwwToolStripMenuItem21
        '
        Me.WwwToolStripMenuItem21.Image = My.Resources.Resources.www_page
        Me.WwwToolStripMenuItem21.Name = "WwwToolStripMenuItem21"
        Me.WwwToolStripMenuItem21.Size = New System.Drawing.Size(297, 38)
        Me.WwwToolStripMenuItem21.Tag = "MAI00219"
        Me.WwwToolStripMenuItem21.Text = "_Webová stránka programu"
        '
        'OProgramuToolStripMenuItem
        '
        Me.OProgramuToolStripMenuItem.Image = CType(resources.GetObject("OProgramuToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OProgramuToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.OProgramuToolStripMenuItem.Name = "OProgramuToolStripMenuItem"
        Me.OProgramuToolStripMenuItem.Size = New System.Drawing.Size(297, 38)
        Me.OProgramuToolStripMenuItem.Tag = "MAI00203"
        Me.OProgramuToolStripMenuItem.Text = "_O programu"
        '
        'ToolStrip_Logo
        '
        Me.ToolStrip_Logo.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStrip_Logo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStrip_Logo.Image = My.Resources.Resources.logo
        Me.ToolStrip_Logo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStrip_Logo.Margin = New System.Windows.Forms.Padding(0, 1, 20, 2)
        Me.ToolStrip_Logo.Name = "ToolStrip_Logo"
        Me.ToolStrip_Logo.Size = New System.Drawing.Size(166, 47)
        Me.ToolStrip_Logo.Text = "ToolStripLabel2"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Margin = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 50)
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.StatusStrip1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FTInfo})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 846)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(851, 23)
        Me.StatusStrip1.Stretch = False
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'FTInfo
        '
        Me.FTInfo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FTInfo.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.FTInfo.Name = "FTInfo"
        Me.FTInfo.Size = New System.Drawing.Size(39, 18)
        Me.FTInfo.Text = "FTInfo"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.FTabStart)
        Me.TabControl1.Controls.Add(Me.FTabRecipes)
        Me.TabControl1.Controls.Add(Me.FTabMenu)
        Me.TabControl1.Controls.Add(Me.FTabWww)
        Me.TabControl1.Controls.Add(Me.FTabTips)
        Me.TabControl1.Controls.Add(Me.FTabHelp)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.ItemSize = New System.Drawing.Size(46, 40)
        Me.TabControl1.Location = New System.Drawing.Point(3, 59)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(8, 4)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(845, 736)
        Me.TabControl1.TabIndex = 1
        '
        'FTabStart
        '
        Me.FTabStart.Controls.Add(Me.gaWebBrowser)
        Me.FTabStart.Controls.Add(Me.FBGenerateRecPack)
        Me.FTabStart.Controls.Add(Me.FHtmlStart)
        Me.FTabStart.Location = New System.Drawing.Point(4, 44)
        Me.FTabStart.Name = "FTabStart"
        Me.FTabStart.Size = New System.Drawing.Size(837, 688)
        Me.FTabStart.TabIndex = 5
        Me.FTabStart.Tag = "MAI00214"
        Me.FTabStart.Text = "_Start"
        Me.FTabStart.UseVisualStyleBackColor = True
        '
        'gaWebBrowser
        '
        Me.gaWebBrowser.Location = New System.Drawing.Point(213, 3)
        Me.gaWebBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.gaWebBrowser.Name = "gaWebBrowser"
        Me.gaWebBrowser.Size = New System.Drawing.Size(129, 59)
        Me.gaWebBrowser.TabIndex = 13
        Me.gaWebBrowser.TabStop = False
        Me.gaWebBrowser.Visible = False
        '
        'FBGenerateRecPack
        '
        Me.FBGenerateRecPack.Location = New System.Drawing.Point(58, 29)
        Me.FBGenerateRecPack.Name = "FBGenerateRecPack"
        Me.FBGenerateRecPack.Size = New System.Drawing.Size(128, 33)
        Me.FBGenerateRecPack.TabIndex = 12
        Me.FBGenerateRecPack.Text = "Generovat balíček"
        Me.FBGenerateRecPack.UseVisualStyleBackColor = True
        Me.FBGenerateRecPack.Visible = False
        '
        'FHtmlStart
        '
        Me.FHtmlStart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FHtmlStart.IsWebBrowserContextMenuEnabled = False
        Me.FHtmlStart.Location = New System.Drawing.Point(0, 0)
        Me.FHtmlStart.MinimumSize = New System.Drawing.Size(20, 20)
        Me.FHtmlStart.Name = "FHtmlStart"
        Me.FHtmlStart.ScriptErrorsSuppressed = True
        Me.FHtmlStart.Size = New System.Drawing.Size(837, 688)
        Me.FHtmlStart.TabIndex = 0
        Me.FHtmlStart.WebBrowserShortcutsEnabled = False
        '
        'FTabRecipes
        '
        Me.FTabRecipes.Controls.Add(Me.SplitContainer1)
        Me.FTabRecipes.Location = New System.Drawing.Point(4, 44)
        Me.FTabRecipes.Name = "FTabRecipes"
        Me.FTabRecipes.Padding = New System.Windows.Forms.Padding(3)
        Me.FTabRecipes.Size = New System.Drawing.Size(837, 688)
        Me.FTabRecipes.TabIndex = 0
        Me.FTabRecipes.Tag = "MAI00001"
        Me.FTabRecipes.Text = "_Recepty"
        Me.FTabRecipes.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer1.MinimumSize = New System.Drawing.Size(200, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TableLayoutPanel3)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(831, 682)
        Me.SplitContainer1.SplitterDistance = 262
        Me.SplitContainer1.TabIndex = 0
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.GroupBox1, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.GroupBox2, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.GroupBox3, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel16, 0, 3)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 4
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 175.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(262, 682)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.FStrom)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(256, 416)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'FStrom
        '
        Me.FStrom.BackColor = System.Drawing.Color.White
        Me.FStrom.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FStrom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FStrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.92!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FStrom.ImageIndex = 0
        Me.FStrom.ImageList = Me.FImageTreeRecipe
        Me.FStrom.LineColor = System.Drawing.Color.Gray
        Me.FStrom.Location = New System.Drawing.Point(3, 16)
        Me.FStrom.Name = "FStrom"
        Me.FStrom.SelectedImageIndex = 0
        Me.FStrom.Size = New System.Drawing.Size(250, 397)
        Me.FStrom.TabIndex = 2
        '
        'FImageTreeRecipe
        '
        Me.FImageTreeRecipe.ImageStream = CType(resources.GetObject("FImageTreeRecipe.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.FImageTreeRecipe.TransparentColor = System.Drawing.Color.Transparent
        Me.FImageTreeRecipe.Images.SetKeyName(0, "folder-empty0.png")
        Me.FImageTreeRecipe.Images.SetKeyName(1, "folder-empty1.png")
        Me.FImageTreeRecipe.Images.SetKeyName(2, "folder-rating.png")
        Me.FImageTreeRecipe.Images.SetKeyName(3, "folder-time.png")
        Me.FImageTreeRecipe.Images.SetKeyName(4, "folder-dificulty.png")
        Me.FImageTreeRecipe.Images.SetKeyName(5, "folder-favorite.png")
        Me.FImageTreeRecipe.Images.SetKeyName(6, "folder-new.png")
        Me.FImageTreeRecipe.Images.SetKeyName(7, "folder-lastdownload.png")
        Me.FImageTreeRecipe.Images.SetKeyName(8, "folder-search.png")
        Me.FImageTreeRecipe.Images.SetKeyName(9, "folder-delete.png")
        Me.FImageTreeRecipe.Images.SetKeyName(10, "folder-item1.png")
        Me.FImageTreeRecipe.Images.SetKeyName(11, "folder-item2.png")
        Me.FImageTreeRecipe.Images.SetKeyName(12, "folder-item3.png")
        Me.FImageTreeRecipe.Images.SetKeyName(13, "folder-tag.png")
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TableLayoutPanel4)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(3, 425)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(256, 49)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Tag = "MAI00217"
        Me.GroupBox2.Text = "_Rychlé hledání"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 3
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.FBHledej, 2, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.FTHledejText, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.FBNoHledej, 1, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(250, 30)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'FBHledej
        '
        Me.FBHledej.Dock = System.Windows.Forms.DockStyle.Right
        Me.FBHledej.Image = My.Resources.Resources.search
        Me.FBHledej.Location = New System.Drawing.Point(223, 3)
        Me.FBHledej.Name = "FBHledej"
        Me.FBHledej.Size = New System.Drawing.Size(24, 24)
        Me.FBHledej.TabIndex = 2
        Me.FBHledej.Tag = ""
        Me.FBHledej.UseVisualStyleBackColor = True
        '
        'FTHledejText
        '
        Me.FTHledejText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTHledejText.Location = New System.Drawing.Point(3, 3)
        Me.FTHledejText.Name = "FTHledejText"
        Me.FTHledejText.Size = New System.Drawing.Size(184, 20)
        Me.FTHledejText.TabIndex = 0
        '
        'FBNoHledej
        '
        Me.FBNoHledej.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FBNoHledej.Image = My.Resources.Resources.cancelsearch
        Me.FBNoHledej.Location = New System.Drawing.Point(193, 3)
        Me.FBNoHledej.Name = "FBNoHledej"
        Me.FBNoHledej.Size = New System.Drawing.Size(24, 24)
        Me.FBNoHledej.TabIndex = 3
        Me.FBNoHledej.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TableLayoutPanel5)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(3, 480)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(256, 169)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Tag = "MAI00201"
        Me.GroupBox3.Text = "_Omezení"
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.FCIsPicture, 0, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.FCIsBio, 0, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.FCCheck, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.FCVerifing, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.FCSelf, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.TableLayoutPanel6, 0, 5)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel5.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 6
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(250, 150)
        Me.TableLayoutPanel5.TabIndex = 0
        '
        'FCIsPicture
        '
        Me.FCIsPicture.AutoSize = True
        Me.FCIsPicture.Location = New System.Drawing.Point(3, 95)
        Me.FCIsPicture.Name = "FCIsPicture"
        Me.FCIsPicture.Size = New System.Drawing.Size(109, 17)
        Me.FCIsPicture.TabIndex = 8
        Me.FCIsPicture.Tag = "MAI00166"
        Me.FCIsPicture.Text = "_pouze s obrázky"
        Me.FCIsPicture.UseVisualStyleBackColor = True
        '
        'FCIsBio
        '
        Me.FCIsBio.AutoSize = True
        Me.FCIsBio.Location = New System.Drawing.Point(3, 72)
        Me.FCIsBio.Name = "FCIsBio"
        Me.FCIsBio.Size = New System.Drawing.Size(82, 17)
        Me.FCIsBio.TabIndex = 7
        Me.FCIsBio.Tag = "MAI00007"
        Me.FCIsBio.Text = "_pouze BIO"
        Me.FCIsBio.UseVisualStyleBackColor = True
        '
        'FCCheck
        '
        Me.FCCheck.AutoSize = True
        Me.FCCheck.Location = New System.Drawing.Point(3, 49)
        Me.FCCheck.Name = "FCCheck"
        Me.FCCheck.Size = New System.Drawing.Size(104, 17)
        Me.FCCheck.TabIndex = 6
        Me.FCCheck.Tag = "MAI00006"
        Me.FCCheck.Text = "_pouze ověřené"
        Me.FCCheck.UseVisualStyleBackColor = True
        '
        'FCVerifing
        '
        Me.FCVerifing.AutoSize = True
        Me.FCVerifing.Location = New System.Drawing.Point(3, 26)
        Me.FCVerifing.Name = "FCVerifing"
        Me.FCVerifing.Size = New System.Drawing.Size(121, 17)
        Me.FCVerifing.TabIndex = 5
        Me.FCVerifing.Tag = "MAI00005"
        Me.FCVerifing.Text = "_pouze vyzkoušené"
        Me.FCVerifing.UseVisualStyleBackColor = True
        '
        'FCSelf
        '
        Me.FCSelf.AutoSize = True
        Me.FCSelf.Location = New System.Drawing.Point(3, 3)
        Me.FCSelf.Name = "FCSelf"
        Me.FCSelf.Size = New System.Drawing.Size(135, 17)
        Me.FCSelf.TabIndex = 0
        Me.FCSelf.Tag = "MAI00012"
        Me.FCSelf.Text = "_Pouze vlastní recepty"
        Me.FCSelf.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.FTHledejSubCategory, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(0, 115)
        Me.TableLayoutPanel6.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(250, 35)
        Me.TableLayoutPanel6.TabIndex = 11
        '
        'FTHledejSubCategory
        '
        Me.FTHledejSubCategory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTHledejSubCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FTHledejSubCategory.FormattingEnabled = True
        Me.FTHledejSubCategory.Location = New System.Drawing.Point(87, 3)
        Me.FTHledejSubCategory.Name = "FTHledejSubCategory"
        Me.FTHledejSubCategory.Size = New System.Drawing.Size(160, 21)
        Me.FTHledejSubCategory.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label2.Size = New System.Drawing.Size(78, 35)
        Me.Label2.TabIndex = 2
        Me.Label2.Tag = "MAI00011"
        Me.Label2.Text = "_podkategorie:"
        '
        'TableLayoutPanel16
        '
        Me.TableLayoutPanel16.ColumnCount = 2
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel16.Controls.Add(Me.Button14, 0, 0)
        Me.TableLayoutPanel16.Controls.Add(Me.Button15, 1, 0)
        Me.TableLayoutPanel16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel16.Location = New System.Drawing.Point(1, 653)
        Me.TableLayoutPanel16.Margin = New System.Windows.Forms.Padding(1)
        Me.TableLayoutPanel16.Name = "TableLayoutPanel16"
        Me.TableLayoutPanel16.RowCount = 1
        Me.TableLayoutPanel16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel16.Size = New System.Drawing.Size(260, 28)
        Me.TableLayoutPanel16.TabIndex = 3
        '
        'Button14
        '
        Me.Button14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button14.Location = New System.Drawing.Point(3, 3)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(124, 22)
        Me.Button14.TabIndex = 0
        Me.Button14.Tag = "MAI00003"
        Me.Button14.Text = "_Podrobné hledání"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button15.Location = New System.Drawing.Point(133, 3)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(124, 22)
        Me.Button15.TabIndex = 1
        Me.Button15.Tag = "MAI00215"
        Me.Button15.Text = "_Uložit výběr"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.FGrid)
        Me.SplitContainer2.Panel1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.FHtmlRecipe)
        Me.SplitContainer2.Panel2.Controls.Add(Me.ToolStrip2)
        Me.SplitContainer2.Size = New System.Drawing.Size(565, 682)
        Me.SplitContainer2.SplitterDistance = 230
        Me.SplitContainer2.TabIndex = 0
        '
        'FGrid
        '
        Me.FGrid.AllowUserToAddRows = False
        Me.FGrid.AllowUserToDeleteRows = False
        Me.FGrid.AllowUserToOrderColumns = True
        Me.FGrid.AllowUserToResizeRows = False
        Me.FGrid.BackgroundColor = System.Drawing.Color.White
        Me.FGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FGrid.CausesValidation = False
        Me.FGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.FGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.92!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.FGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.FGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.recID, Me.recCheck, Me.recName, Me.recTime, Me.recRating, Me.recDifficulty, Me.recAuthor, Me.recMedia})
        Me.FGrid.ContextMenuStrip = Me.ContextMenuStripGridRecipe
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.92!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FGrid.DefaultCellStyle = DataGridViewCellStyle13
        Me.FGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.FGrid.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.FGrid.Location = New System.Drawing.Point(0, 0)
        Me.FGrid.Name = "FGrid"
        Me.FGrid.RightToLeft = System.Windows.Forms.RightToLeft.No
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.92!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.FGrid.RowHeadersVisible = False
        Me.FGrid.RowHeadersWidth = 20
        Me.FGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.FGrid.ShowCellToolTips = False
        Me.FGrid.ShowEditingIcon = False
        Me.FGrid.Size = New System.Drawing.Size(565, 225)
        Me.FGrid.TabIndex = 8
        '
        'recID
        '
        Me.recID.HeaderText = "MAI00113"
        Me.recID.Name = "recID"
        Me.recID.ReadOnly = True
        Me.recID.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.recID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'recCheck
        '
        Me.recCheck.HeaderText = ""
        Me.recCheck.Name = "recCheck"
        Me.recCheck.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.recCheck.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.recCheck.Width = 50
        '
        'recName
        '
        Me.recName.HeaderText = "MAI00104"
        Me.recName.Name = "recName"
        Me.recName.ReadOnly = True
        '
        'recTime
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.recTime.DefaultCellStyle = DataGridViewCellStyle15
        Me.recTime.HeaderText = "MAI00216"
        Me.recTime.Name = "recTime"
        Me.recTime.ReadOnly = True
        '
        'recRating
        '
        Me.recRating.HeaderText = "MAI00114"
        Me.recRating.Name = "recRating"
        '
        'recDifficulty
        '
        Me.recDifficulty.HeaderText = "MAI00106"
        Me.recDifficulty.Name = "recDifficulty"
        Me.recDifficulty.ReadOnly = True
        '
        'recAuthor
        '
        Me.recAuthor.HeaderText = "MAI00107"
        Me.recAuthor.Name = "recAuthor"
        Me.recAuthor.ReadOnly = True
        '
        'recMedia
        '
        Me.recMedia.HeaderText = "MAI00109"
        Me.recMedia.Name = "recMedia"
        '
        'ContextMenuStripGridRecipe
        '
        Me.ContextMenuStripGridRecipe.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem11, Me.ToolStripMenuItem12, Me.ToolStripMenuItem13, Me.ToolStripMenuItem14, Me.ToolStripMenuItem15, Me.ToolStripSeparator13, Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripSeparator8, Me.ToolStripMenuItem6, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5})
        Me.ContextMenuStripGridRecipe.Name = "ContextMenuStrip1"
        Me.ContextMenuStripGridRecipe.Size = New System.Drawing.Size(268, 258)
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Image = My.Resources.Resources.ui_check_box
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.ShortcutKeyDisplayString = ""
        Me.ToolStripMenuItem11.ShortcutKeys = System.Windows.Forms.Keys.Insert
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(267, 22)
        Me.ToolStripMenuItem11.Tag = "MAI00134"
        Me.ToolStripMenuItem11.Text = "_Označit"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Image = My.Resources.Resources.ui_check_box_uncheck
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Insert), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(267, 22)
        Me.ToolStripMenuItem12.Tag = "MAI00135"
        Me.ToolStripMenuItem12.Text = "_Zrušit označení"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Image = CType(resources.GetObject("ToolStripMenuItem13.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(267, 22)
        Me.ToolStripMenuItem13.Tag = "MAI00136"
        Me.ToolStripMenuItem13.Text = "_Označit vše"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Image = CType(resources.GetObject("ToolStripMenuItem14.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(267, 22)
        Me.ToolStripMenuItem14.Tag = "MAI00137"
        Me.ToolStripMenuItem14.Text = "_Zrušit označení všeho"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Image = My.Resources.Resources.ui_check_box_mix
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(267, 22)
        Me.ToolStripMenuItem15.Tag = "MAI00138"
        Me.ToolStripMenuItem15.Text = "_Inverze označení"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(264, 6)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = My.Resources.Resources.edit16
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(267, 22)
        Me.ToolStripMenuItem1.Tag = "MAI00124"
        Me.ToolStripMenuItem1.Text = "_Oprava"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Image = My.Resources.Resources.edits16
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(267, 22)
        Me.ToolStripMenuItem2.Tag = "MAI00125"
        Me.ToolStripMenuItem2.Text = "_Hromadná oprava..."
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Image = My.Resources.Resources.delete16
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(267, 22)
        Me.ToolStripMenuItem3.Tag = "MAI00126"
        Me.ToolStripMenuItem3.Text = "_Smazání"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(264, 6)
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Checked = True
        Me.ToolStripMenuItem6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(267, 22)
        Me.ToolStripMenuItem6.Tag = "RAT00012"
        Me.ToolStripMenuItem6.Text = "_Oblíbený recept"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Image = My.Resources.Resources.star16
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(267, 22)
        Me.ToolStripMenuItem4.Tag = "RAT00020"
        Me.ToolStripMenuItem4.Text = "_Přidat hodnocení"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Image = My.Resources.Resources.comment16
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(267, 22)
        Me.ToolStripMenuItem5.Tag = "RAT00001"
        Me.ToolStripMenuItem5.Text = "_Zobrazit komentáře"
        '
        'FHtmlRecipe
        '
        Me.FHtmlRecipe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FHtmlRecipe.IsWebBrowserContextMenuEnabled = False
        Me.FHtmlRecipe.Location = New System.Drawing.Point(0, 32)
        Me.FHtmlRecipe.MinimumSize = New System.Drawing.Size(20, 20)
        Me.FHtmlRecipe.Name = "FHtmlRecipe"
        Me.FHtmlRecipe.ScriptErrorsSuppressed = True
        Me.FHtmlRecipe.Size = New System.Drawing.Size(565, 416)
        Me.FHtmlRecipe.TabIndex = 1
        '
        'ToolStrip2
        '
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripButton21, Me.ToolStripButton20, Me.ToolStripSeparator4, Me.ToolStripButton1, Me.ToolStripButton18, Me.ToolStripButton19, Me.ToolStripButton25, Me.ToolStripSeparator12, Me.ToolStripButton22, Me.ToolStripButton12, Me.ToolStripSeparator5, Me.ToolStripButton33, Me.ToolStripButton17, Me.ToolStripButton16, Me.ToolStripButton23, Me.ToolStripButton15, Me.FQuickSearch, Me.ToolStripLabel1})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip2.Size = New System.Drawing.Size(565, 32)
        Me.ToolStrip2.TabIndex = 0
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = My.Resources.Resources.new_25
        Me.ToolStripButton4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ToolStripButton4.Size = New System.Drawing.Size(33, 29)
        Me.ToolStripButton4.Tag = "MAI00123"
        Me.ToolStripButton4.Text = "ToolStripButton4"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = My.Resources.Resources.edit_25
        Me.ToolStripButton5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ToolStripButton5.Size = New System.Drawing.Size(33, 29)
        Me.ToolStripButton5.Tag = "MAI00124"
        Me.ToolStripButton5.Text = "ToolStripButton5"
        '
        'ToolStripButton21
        '
        Me.ToolStripButton21.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton21.Image = My.Resources.Resources.edits_25
        Me.ToolStripButton21.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton21.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton21.Name = "ToolStripButton21"
        Me.ToolStripButton21.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ToolStripButton21.Size = New System.Drawing.Size(33, 29)
        Me.ToolStripButton21.Tag = "MAI00125"
        Me.ToolStripButton21.Text = "ToolStripButton21"
        '
        'ToolStripButton20
        '
        Me.ToolStripButton20.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton20.Image = My.Resources.Resources.delete_25
        Me.ToolStripButton20.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton20.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton20.Name = "ToolStripButton20"
        Me.ToolStripButton20.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ToolStripButton20.Size = New System.Drawing.Size(33, 29)
        Me.ToolStripButton20.Tag = "MAI00126"
        Me.ToolStripButton20.Text = "ToolStripButton20"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 32)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.Resources.screen_25
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ToolStripButton1.Size = New System.Drawing.Size(33, 29)
        Me.ToolStripButton1.Tag = "MAI00127"
        Me.ToolStripButton1.Text = "ToolStripButton1"
        '
        'ToolStripButton18
        '
        Me.ToolStripButton18.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton18.Image = My.Resources.Resources.shoppinglist_25
        Me.ToolStripButton18.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton18.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton18.Name = "ToolStripButton18"
        Me.ToolStripButton18.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ToolStripButton18.Size = New System.Drawing.Size(33, 29)
        Me.ToolStripButton18.Tag = "MAI00167"
        Me.ToolStripButton18.Text = "ToolStripButton18"
        '
        'ToolStripButton19
        '
        Me.ToolStripButton19.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton19.Image = CType(resources.GetObject("ToolStripButton19.Image"), System.Drawing.Image)
        Me.ToolStripButton19.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton19.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton19.Name = "ToolStripButton19"
        Me.ToolStripButton19.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ToolStripButton19.Size = New System.Drawing.Size(33, 29)
        Me.ToolStripButton19.Tag = "MAI00168"
        Me.ToolStripButton19.Text = "ToolStripButton19"
        '
        'ToolStripButton25
        '
        Me.ToolStripButton25.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton25.Image = My.Resources.Resources.addmenu_25
        Me.ToolStripButton25.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton25.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton25.Name = "ToolStripButton25"
        Me.ToolStripButton25.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ToolStripButton25.Size = New System.Drawing.Size(33, 29)
        Me.ToolStripButton25.Tag = "MAI00204"
        Me.ToolStripButton25.Text = "ToolStripButton25"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 32)
        '
        'ToolStripButton22
        '
        Me.ToolStripButton22.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton22.Image = My.Resources.Resources.print_25
        Me.ToolStripButton22.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton22.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton22.Name = "ToolStripButton22"
        Me.ToolStripButton22.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ToolStripButton22.Size = New System.Drawing.Size(33, 29)
        Me.ToolStripButton22.Tag = "MAI00169"
        Me.ToolStripButton22.Text = "ToolStripButton22"
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton12.Image = My.Resources.Resources.mail_25
        Me.ToolStripButton12.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ToolStripButton12.Size = New System.Drawing.Size(33, 29)
        Me.ToolStripButton12.Text = "ToolStripButton12"
        Me.ToolStripButton12.Visible = False
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 32)
        '
        'ToolStripButton33
        '
        Me.ToolStripButton33.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton33.Image = My.Resources.Resources.addrating
        Me.ToolStripButton33.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton33.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton33.Name = "ToolStripButton33"
        Me.ToolStripButton33.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ToolStripButton33.Size = New System.Drawing.Size(33, 29)
        Me.ToolStripButton33.Tag = "MAI00205"
        Me.ToolStripButton33.Text = "ToolStripButton33"
        '
        'ToolStripButton17
        '
        Me.ToolStripButton17.AutoToolTip = False
        Me.ToolStripButton17.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ToolStripButton17.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton17.Image = My.Resources.Resources.comments_25
        Me.ToolStripButton17.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton17.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton17.Name = "ToolStripButton17"
        Me.ToolStripButton17.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ToolStripButton17.Size = New System.Drawing.Size(33, 29)
        Me.ToolStripButton17.Tag = ""
        Me.ToolStripButton17.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'ToolStripButton16
        '
        Me.ToolStripButton16.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton16.Image = My.Resources.Resources.changecount_25
        Me.ToolStripButton16.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton16.Name = "ToolStripButton16"
        Me.ToolStripButton16.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ToolStripButton16.Size = New System.Drawing.Size(33, 29)
        Me.ToolStripButton16.Tag = "MAI00187"
        Me.ToolStripButton16.Text = "ToolStripButton16"
        '
        'ToolStripButton23
        '
        Me.ToolStripButton23.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton23.Image = My.Resources.Resources.calculation_25
        Me.ToolStripButton23.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton23.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton23.Name = "ToolStripButton23"
        Me.ToolStripButton23.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ToolStripButton23.Size = New System.Drawing.Size(33, 29)
        Me.ToolStripButton23.Tag = "MAI00194"
        Me.ToolStripButton23.Text = "ToolStripButton23"
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton15.Image = My.Resources.Resources.timer_25
        Me.ToolStripButton15.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ToolStripButton15.Size = New System.Drawing.Size(33, 29)
        Me.ToolStripButton15.Tag = "MAI00170"
        Me.ToolStripButton15.Text = "ToolStripButton15"
        '
        'FQuickSearch
        '
        Me.FQuickSearch.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.FQuickSearch.AutoSize = False
        Me.FQuickSearch.BackColor = System.Drawing.SystemColors.HighlightText
        Me.FQuickSearch.Margin = New System.Windows.Forms.Padding(2)
        Me.FQuickSearch.Name = "FQuickSearch"
        Me.FQuickSearch.Padding = New System.Windows.Forms.Padding(2)
        Me.FQuickSearch.Size = New System.Drawing.Size(200, 23)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(50, 15)
        Me.ToolStripLabel1.Tag = "MAI00158"
        Me.ToolStripLabel1.Text = "_Hledat:"
        '
        'FTabMenu
        '
        Me.FTabMenu.Controls.Add(Me.SplitContainer3)
        Me.FTabMenu.Location = New System.Drawing.Point(4, 44)
        Me.FTabMenu.Name = "FTabMenu"
        Me.FTabMenu.Padding = New System.Windows.Forms.Padding(3)
        Me.FTabMenu.Size = New System.Drawing.Size(837, 688)
        Me.FTabMenu.TabIndex = 1
        Me.FTabMenu.Tag = "MAI00200"
        Me.FTabMenu.Text = "_Menu"
        Me.FTabMenu.UseVisualStyleBackColor = True
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer3.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer3.MinimumSize = New System.Drawing.Size(200, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.TableLayoutPanel7)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.SplitContainer4)
        Me.SplitContainer3.Size = New System.Drawing.Size(831, 682)
        Me.SplitContainer3.SplitterDistance = 262
        Me.SplitContainer3.TabIndex = 0
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.ColumnCount = 1
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.GroupBox4, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.GroupBox5, 0, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.GroupBox6, 0, 2)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 3
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 83.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(262, 682)
        Me.TableLayoutPanel7.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.FStrom2)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(256, 463)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        '
        'FStrom2
        '
        Me.FStrom2.BackColor = System.Drawing.Color.White
        Me.FStrom2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FStrom2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FStrom2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.92!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FStrom2.ImageIndex = 0
        Me.FStrom2.ImageList = Me.FImageTreeRecipe
        Me.FStrom2.LineColor = System.Drawing.Color.Gray
        Me.FStrom2.Location = New System.Drawing.Point(3, 16)
        Me.FStrom2.Name = "FStrom2"
        Me.FStrom2.SelectedImageIndex = 0
        Me.FStrom2.Size = New System.Drawing.Size(250, 444)
        Me.FStrom2.TabIndex = 3
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TableLayoutPanel10)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5.Location = New System.Drawing.Point(3, 472)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(256, 77)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Tag = "MAI00217"
        Me.GroupBox5.Text = "_Rychlé hledání"
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.ColumnCount = 3
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.FBHledej2, 2, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.FTHledejText2, 0, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.FBNoHledej2, 1, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.FBAdvance2, 0, 1)
        Me.TableLayoutPanel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 2
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(250, 58)
        Me.TableLayoutPanel10.TabIndex = 1
        '
        'FBHledej2
        '
        Me.FBHledej2.Dock = System.Windows.Forms.DockStyle.Right
        Me.FBHledej2.Image = My.Resources.Resources.search
        Me.FBHledej2.Location = New System.Drawing.Point(223, 3)
        Me.FBHledej2.Name = "FBHledej2"
        Me.FBHledej2.Size = New System.Drawing.Size(24, 24)
        Me.FBHledej2.TabIndex = 2
        Me.FBHledej2.Tag = ""
        Me.FBHledej2.UseVisualStyleBackColor = True
        '
        'FTHledejText2
        '
        Me.FTHledejText2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTHledejText2.Location = New System.Drawing.Point(3, 3)
        Me.FTHledejText2.Name = "FTHledejText2"
        Me.FTHledejText2.Size = New System.Drawing.Size(184, 20)
        Me.FTHledejText2.TabIndex = 0
        '
        'FBNoHledej2
        '
        Me.FBNoHledej2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FBNoHledej2.Image = My.Resources.Resources.cancelsearch
        Me.FBNoHledej2.Location = New System.Drawing.Point(193, 3)
        Me.FBNoHledej2.Name = "FBNoHledej2"
        Me.FBNoHledej2.Size = New System.Drawing.Size(24, 24)
        Me.FBNoHledej2.TabIndex = 4
        Me.FBNoHledej2.UseVisualStyleBackColor = True
        '
        'FBAdvance2
        '
        Me.FBAdvance2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FBAdvance2.Location = New System.Drawing.Point(3, 33)
        Me.FBAdvance2.Name = "FBAdvance2"
        Me.FBAdvance2.Size = New System.Drawing.Size(184, 22)
        Me.FBAdvance2.TabIndex = 5
        Me.FBAdvance2.Tag = "MAI00003"
        Me.FBAdvance2.Text = "_Podrobné hledání"
        Me.FBAdvance2.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TableLayoutPanel8)
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox6.Location = New System.Drawing.Point(3, 555)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(256, 124)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Tag = "MAI00201"
        Me.GroupBox6.Text = "_Omezení"
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.ColumnCount = 1
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.FCCheck2, 0, 2)
        Me.TableLayoutPanel8.Controls.Add(Me.FCVerifing2, 0, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.FCSelf2, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.TableLayoutPanel9, 0, 3)
        Me.TableLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel8.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 4
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(250, 105)
        Me.TableLayoutPanel8.TabIndex = 1
        '
        'FCCheck2
        '
        Me.FCCheck2.AutoSize = True
        Me.FCCheck2.Location = New System.Drawing.Point(3, 49)
        Me.FCCheck2.Name = "FCCheck2"
        Me.FCCheck2.Size = New System.Drawing.Size(104, 17)
        Me.FCCheck2.TabIndex = 6
        Me.FCCheck2.Tag = "MAI00006"
        Me.FCCheck2.Text = "_pouze ověřené"
        Me.FCCheck2.UseVisualStyleBackColor = True
        '
        'FCVerifing2
        '
        Me.FCVerifing2.AutoSize = True
        Me.FCVerifing2.Location = New System.Drawing.Point(3, 26)
        Me.FCVerifing2.Name = "FCVerifing2"
        Me.FCVerifing2.Size = New System.Drawing.Size(121, 17)
        Me.FCVerifing2.TabIndex = 5
        Me.FCVerifing2.Tag = "MAI00005"
        Me.FCVerifing2.Text = "_pouze vyzkoušené"
        Me.FCVerifing2.UseVisualStyleBackColor = True
        '
        'FCSelf2
        '
        Me.FCSelf2.AutoSize = True
        Me.FCSelf2.Location = New System.Drawing.Point(3, 3)
        Me.FCSelf2.Name = "FCSelf2"
        Me.FCSelf2.Size = New System.Drawing.Size(126, 17)
        Me.FCSelf2.TabIndex = 0
        Me.FCSelf2.Tag = "MAI00211"
        Me.FCSelf2.Text = "_Pouze vlastní menu"
        Me.FCSelf2.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.ColumnCount = 2
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.FTHledejSubCategory2, 1, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Label3, 0, 0)
        Me.TableLayoutPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(0, 69)
        Me.TableLayoutPanel9.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 1
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(250, 36)
        Me.TableLayoutPanel9.TabIndex = 11
        '
        'FTHledejSubCategory2
        '
        Me.FTHledejSubCategory2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTHledejSubCategory2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FTHledejSubCategory2.FormattingEnabled = True
        Me.FTHledejSubCategory2.Location = New System.Drawing.Point(87, 3)
        Me.FTHledejSubCategory2.Name = "FTHledejSubCategory2"
        Me.FTHledejSubCategory2.Size = New System.Drawing.Size(160, 21)
        Me.FTHledejSubCategory2.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label3.Size = New System.Drawing.Size(78, 36)
        Me.Label3.TabIndex = 2
        Me.Label3.Tag = "MAI00011"
        Me.Label3.Text = "_podkategorie:"
        '
        'SplitContainer4
        '
        Me.SplitContainer4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer4.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer4.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer4.Name = "SplitContainer4"
        Me.SplitContainer4.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer4.Panel1
        '
        Me.SplitContainer4.Panel1.Controls.Add(Me.FGrid2)
        '
        'SplitContainer4.Panel2
        '
        Me.SplitContainer4.Panel2.Controls.Add(Me.FHtmlMenu)
        Me.SplitContainer4.Panel2.Controls.Add(Me.ToolStrip5)
        Me.SplitContainer4.Size = New System.Drawing.Size(565, 682)
        Me.SplitContainer4.SplitterDistance = 237
        Me.SplitContainer4.TabIndex = 0
        '
        'FGrid2
        '
        Me.FGrid2.AllowUserToAddRows = False
        Me.FGrid2.AllowUserToDeleteRows = False
        Me.FGrid2.AllowUserToOrderColumns = True
        Me.FGrid2.AllowUserToResizeRows = False
        Me.FGrid2.BackgroundColor = System.Drawing.Color.White
        Me.FGrid2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FGrid2.CausesValidation = False
        Me.FGrid2.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.FGrid2.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.92!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FGrid2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.FGrid2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.FGrid2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewCheckBoxColumn1, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6})
        Me.FGrid2.ContextMenuStrip = Me.ContextMenuStripGridMenu
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.92!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FGrid2.DefaultCellStyle = DataGridViewCellStyle1
        Me.FGrid2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FGrid2.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.FGrid2.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.FGrid2.Location = New System.Drawing.Point(0, 0)
        Me.FGrid2.Name = "FGrid2"
        Me.FGrid2.RightToLeft = System.Windows.Forms.RightToLeft.No
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.92!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FGrid2.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.FGrid2.RowHeadersVisible = False
        Me.FGrid2.RowHeadersWidth = 20
        Me.FGrid2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.FGrid2.ShowCellToolTips = False
        Me.FGrid2.ShowEditingIcon = False
        Me.FGrid2.Size = New System.Drawing.Size(565, 237)
        Me.FGrid2.TabIndex = 9
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "MAI00113"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.HeaderText = ""
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewCheckBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewCheckBoxColumn1.Width = 50
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "MAI00104"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn4.HeaderText = "MAI00216"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "MAI00114"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "MAI00106"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'ContextMenuStripGridMenu
        '
        Me.ContextMenuStripGridMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem16, Me.ToolStripMenuItem17, Me.ToolStripMenuItem18, Me.ToolStripMenuItem19, Me.ToolStripMenuItem20, Me.ToolStripSeparator14, Me.ToolStripMenuItem7, Me.ToolStripMenuItem8, Me.ToolStripMenuItem9, Me.ToolStripSeparator9, Me.ToolStripMenuItem10})
        Me.ContextMenuStripGridMenu.Name = "ContextMenuStripGridMenu"
        Me.ContextMenuStripGridMenu.Size = New System.Drawing.Size(268, 214)
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Image = My.Resources.Resources.ui_check_box
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.ShortcutKeys = System.Windows.Forms.Keys.Insert
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(267, 22)
        Me.ToolStripMenuItem16.Tag = "MAI00134"
        Me.ToolStripMenuItem16.Text = "_Označit"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Image = My.Resources.Resources.ui_check_box_uncheck
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Insert), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(267, 22)
        Me.ToolStripMenuItem17.Tag = "MAI00135"
        Me.ToolStripMenuItem17.Text = "_Odznačit"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Image = My.Resources.Resources.selectall
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(267, 22)
        Me.ToolStripMenuItem18.Tag = "MAI00136"
        Me.ToolStripMenuItem18.Text = "_Označit vše"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Image = My.Resources.Resources.unselectall
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(267, 22)
        Me.ToolStripMenuItem19.Tag = "MAI00137"
        Me.ToolStripMenuItem19.Text = "_Zrušit označení všeho"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Image = My.Resources.Resources.ui_check_box_mix
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(267, 22)
        Me.ToolStripMenuItem20.Tag = "MAI00138"
        Me.ToolStripMenuItem20.Text = "_Inverze označení"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(264, 6)
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Image = My.Resources.Resources.edit16
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(267, 22)
        Me.ToolStripMenuItem7.Tag = "MAI00207"
        Me.ToolStripMenuItem7.Text = "_Oprava"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Image = My.Resources.Resources.edits16
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(267, 22)
        Me.ToolStripMenuItem8.Tag = "MAI00208"
        Me.ToolStripMenuItem8.Text = "_Hromadná oprava"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Image = My.Resources.Resources.delete16
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(267, 22)
        Me.ToolStripMenuItem9.Tag = "MAI00209"
        Me.ToolStripMenuItem9.Text = "_Smazání"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(264, 6)
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Checked = True
        Me.ToolStripMenuItem10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(267, 22)
        Me.ToolStripMenuItem10.Tag = "RAT00034"
        Me.ToolStripMenuItem10.Text = "_Oblíbené menu"
        '
        'FHtmlMenu
        '
        Me.FHtmlMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FHtmlMenu.IsWebBrowserContextMenuEnabled = False
        Me.FHtmlMenu.Location = New System.Drawing.Point(0, 32)
        Me.FHtmlMenu.MinimumSize = New System.Drawing.Size(20, 20)
        Me.FHtmlMenu.Name = "FHtmlMenu"
        Me.FHtmlMenu.Size = New System.Drawing.Size(565, 409)
        Me.FHtmlMenu.TabIndex = 1
        Me.FHtmlMenu.Url = New System.Uri("", System.UriKind.Relative)
        '
        'ToolStrip5
        '
        Me.ToolStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton6, Me.ToolStripButton26, Me.ToolStripButton27, Me.ToolStripButton28, Me.ToolStripSeparator6, Me.ToolStripButton29, Me.ToolStripButton30, Me.ToolStripButton31, Me.ToolStripButton32, Me.ToolStripSeparator7, Me.ToolStripButton34, Me.ToolStripButton35})
        Me.ToolStrip5.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip5.Name = "ToolStrip5"
        Me.ToolStrip5.Size = New System.Drawing.Size(565, 32)
        Me.ToolStrip5.TabIndex = 0
        Me.ToolStrip5.Text = "ToolStrip5"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = My.Resources.Resources.new_25
        Me.ToolStripButton6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ToolStripButton6.Size = New System.Drawing.Size(33, 29)
        Me.ToolStripButton6.Tag = "MAI00206"
        Me.ToolStripButton6.Text = "ToolStripButton6"
        '
        'ToolStripButton26
        '
        Me.ToolStripButton26.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton26.Image = My.Resources.Resources.edit_25
        Me.ToolStripButton26.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton26.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton26.Name = "ToolStripButton26"
        Me.ToolStripButton26.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ToolStripButton26.Size = New System.Drawing.Size(33, 29)
        Me.ToolStripButton26.Tag = "MAI00207"
        Me.ToolStripButton26.Text = "ToolStripButton26"
        '
        'ToolStripButton27
        '
        Me.ToolStripButton27.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton27.Image = My.Resources.Resources.edits_25
        Me.ToolStripButton27.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton27.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton27.Name = "ToolStripButton27"
        Me.ToolStripButton27.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ToolStripButton27.Size = New System.Drawing.Size(33, 29)
        Me.ToolStripButton27.Tag = "MAI00208"
        Me.ToolStripButton27.Text = "ToolStripButton27"
        '
        'ToolStripButton28
        '
        Me.ToolStripButton28.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton28.Image = My.Resources.Resources.delete_25
        Me.ToolStripButton28.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton28.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton28.Name = "ToolStripButton28"
        Me.ToolStripButton28.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ToolStripButton28.Size = New System.Drawing.Size(33, 29)
        Me.ToolStripButton28.Tag = "MAI00209"
        Me.ToolStripButton28.Text = "ToolStripButton28"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 32)
        '
        'ToolStripButton29
        '
        Me.ToolStripButton29.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton29.Image = My.Resources.Resources.screen_25
        Me.ToolStripButton29.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton29.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton29.Name = "ToolStripButton29"
        Me.ToolStripButton29.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ToolStripButton29.Size = New System.Drawing.Size(33, 29)
        Me.ToolStripButton29.Tag = "MAI00210"
        Me.ToolStripButton29.Text = "ToolStripButton29"
        '
        'ToolStripButton30
        '
        Me.ToolStripButton30.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton30.Image = My.Resources.Resources.shoppinglist_25
        Me.ToolStripButton30.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton30.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton30.Name = "ToolStripButton30"
        Me.ToolStripButton30.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ToolStripButton30.Size = New System.Drawing.Size(33, 29)
        Me.ToolStripButton30.Tag = "MAI00167"
        Me.ToolStripButton30.Text = "ToolStripButton30"
        '
        'ToolStripButton31
        '
        Me.ToolStripButton31.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton31.Image = CType(resources.GetObject("ToolStripButton31.Image"), System.Drawing.Image)
        Me.ToolStripButton31.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton31.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton31.Name = "ToolStripButton31"
        Me.ToolStripButton31.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ToolStripButton31.Size = New System.Drawing.Size(33, 29)
        Me.ToolStripButton31.Tag = "MAI00168"
        Me.ToolStripButton31.Text = "ToolStripButton31"
        '
        'ToolStripButton32
        '
        Me.ToolStripButton32.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton32.Image = My.Resources.Resources.print_25
        Me.ToolStripButton32.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton32.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton32.Name = "ToolStripButton32"
        Me.ToolStripButton32.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ToolStripButton32.Size = New System.Drawing.Size(33, 29)
        Me.ToolStripButton32.Tag = "MAI00169"
        Me.ToolStripButton32.Text = "ToolStripButton32"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 32)
        '
        'ToolStripButton34
        '
        Me.ToolStripButton34.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton34.Image = My.Resources.Resources.calculation_25
        Me.ToolStripButton34.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton34.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton34.Name = "ToolStripButton34"
        Me.ToolStripButton34.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ToolStripButton34.Size = New System.Drawing.Size(33, 29)
        Me.ToolStripButton34.Tag = "MAI00194"
        Me.ToolStripButton34.Text = "ToolStripButton34"
        '
        'ToolStripButton35
        '
        Me.ToolStripButton35.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton35.Image = My.Resources.Resources.timer_25
        Me.ToolStripButton35.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton35.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton35.Name = "ToolStripButton35"
        Me.ToolStripButton35.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ToolStripButton35.Size = New System.Drawing.Size(33, 29)
        Me.ToolStripButton35.Tag = "MAI00170"
        Me.ToolStripButton35.Text = "ToolStripButton35"
        '
        'FTabWww
        '
        Me.FTabWww.Controls.Add(Me.SplitContainer5)
        Me.FTabWww.Location = New System.Drawing.Point(4, 44)
        Me.FTabWww.Name = "FTabWww"
        Me.FTabWww.Size = New System.Drawing.Size(837, 688)
        Me.FTabWww.TabIndex = 2
        Me.FTabWww.Tag = "MAI00102"
        Me.FTabWww.Text = "_Www"
        Me.FTabWww.UseVisualStyleBackColor = True
        '
        'SplitContainer5
        '
        Me.SplitContainer5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer5.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer5.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer5.Name = "SplitContainer5"
        '
        'SplitContainer5.Panel1
        '
        Me.SplitContainer5.Panel1.Controls.Add(Me.GroupBox7)
        Me.SplitContainer5.Panel1MinSize = 0
        '
        'SplitContainer5.Panel2
        '
        Me.SplitContainer5.Panel2.Controls.Add(Me.TabControl2)
        Me.SplitContainer5.Panel2.Controls.Add(Me.ToolStrip4)
        Me.SplitContainer5.Size = New System.Drawing.Size(837, 688)
        Me.SplitContainer5.SplitterDistance = 178
        Me.SplitContainer5.TabIndex = 0
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.TableLayoutPanel11)
        Me.GroupBox7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox7.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(178, 688)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        '
        'TableLayoutPanel11
        '
        Me.TableLayoutPanel11.ColumnCount = 1
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel11.Controls.Add(Me.Button6, 0, 5)
        Me.TableLayoutPanel11.Controls.Add(Me.Button5, 0, 4)
        Me.TableLayoutPanel11.Controls.Add(Me.Button4, 0, 3)
        Me.TableLayoutPanel11.Controls.Add(Me.Button3, 0, 2)
        Me.TableLayoutPanel11.Controls.Add(Me.Button2, 0, 1)
        Me.TableLayoutPanel11.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.Button7, 0, 6)
        Me.TableLayoutPanel11.Controls.Add(Me.Button8, 0, 7)
        Me.TableLayoutPanel11.Controls.Add(Me.Button9, 0, 8)
        Me.TableLayoutPanel11.Controls.Add(Me.Button10, 0, 9)
        Me.TableLayoutPanel11.Controls.Add(Me.TableLayoutPanel12, 0, 12)
        Me.TableLayoutPanel11.Controls.Add(Me.TableLayoutPanel13, 0, 15)
        Me.TableLayoutPanel11.Controls.Add(Me.TabControl3, 0, 13)
        Me.TableLayoutPanel11.Controls.Add(Me.TableLayoutPanel15, 0, 10)
        Me.TableLayoutPanel11.Controls.Add(Me.FTCategoryText, 0, 11)
        Me.TableLayoutPanel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel11.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        Me.TableLayoutPanel11.RowCount = 16
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel11.Size = New System.Drawing.Size(172, 669)
        Me.TableLayoutPanel11.TabIndex = 0
        '
        'Button6
        '
        Me.Button6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button6.ImageIndex = 0
        Me.Button6.ImageList = Me.FImportButtons
        Me.Button6.Location = New System.Drawing.Point(3, 143)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(166, 21)
        Me.Button6.TabIndex = 4
        Me.Button6.Tag = "MAI00179"
        Me.Button6.Text = "_Doba přípravy"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'FImportButtons
        '
        Me.FImportButtons.ImageStream = CType(resources.GetObject("FImportButtons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.FImportButtons.TransparentColor = System.Drawing.Color.Transparent
        Me.FImportButtons.Images.SetKeyName(0, "state-0.png")
        Me.FImportButtons.Images.SetKeyName(1, "state-1.png")
        Me.FImportButtons.Images.SetKeyName(2, "state-2.png")
        '
        'Button5
        '
        Me.Button5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button5.ImageIndex = 0
        Me.Button5.ImageList = Me.FImportButtons
        Me.Button5.Location = New System.Drawing.Point(3, 116)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(166, 21)
        Me.Button5.TabIndex = 3
        Me.Button5.Tag = "MAI00178"
        Me.Button5.Text = "_Počet porcí"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.ImageIndex = 1
        Me.Button4.ImageList = Me.FImportButtons
        Me.Button4.Location = New System.Drawing.Point(3, 89)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(166, 21)
        Me.Button4.TabIndex = 2
        Me.Button4.Tag = "MAI00177"
        Me.Button4.Text = "_Postup"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.ImageIndex = 1
        Me.Button3.ImageList = Me.FImportButtons
        Me.Button3.Location = New System.Drawing.Point(3, 62)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(166, 21)
        Me.Button3.TabIndex = 1
        Me.Button3.Tag = "MAI00176"
        Me.Button3.Text = "_Suroviny"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.ImageIndex = 1
        Me.Button2.ImageList = Me.FImportButtons
        Me.Button2.Location = New System.Drawing.Point(3, 35)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(166, 21)
        Me.Button2.TabIndex = 0
        Me.Button2.Tag = "MAI00175"
        Me.Button2.Text = "_Název"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(166, 32)
        Me.Label1.TabIndex = 5
        Me.Label1.Tag = "MAI00184"
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button7
        '
        Me.Button7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button7.ImageIndex = 0
        Me.Button7.ImageList = Me.FImportButtons
        Me.Button7.Location = New System.Drawing.Point(3, 170)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(166, 21)
        Me.Button7.TabIndex = 6
        Me.Button7.Tag = "MAI00180"
        Me.Button7.Text = "_Autor"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button8.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button8.ImageIndex = 0
        Me.Button8.ImageList = Me.FImportButtons
        Me.Button8.Location = New System.Drawing.Point(3, 197)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(166, 21)
        Me.Button8.TabIndex = 7
        Me.Button8.Tag = "MAI00181"
        Me.Button8.Text = "_Poznámka"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button9.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button9.ImageIndex = 0
        Me.Button9.ImageList = Me.FImportButtons
        Me.Button9.Location = New System.Drawing.Point(3, 224)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(166, 21)
        Me.Button9.TabIndex = 8
        Me.Button9.Tag = "MAI00182"
        Me.Button9.Text = "_Obrázek"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button10.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button10.ImageIndex = 0
        Me.Button10.ImageList = Me.FImportButtons
        Me.Button10.Location = New System.Drawing.Point(3, 251)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(166, 21)
        Me.Button10.TabIndex = 9
        Me.Button10.Tag = "MAI00188"
        Me.Button10.Text = "_Video"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel12
        '
        Me.TableLayoutPanel12.ColumnCount = 2
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel12.Controls.Add(Me.FTLanguage, 1, 5)
        Me.TableLayoutPanel12.Controls.Add(Me.FTSubCategory, 1, 4)
        Me.TableLayoutPanel12.Controls.Add(Me.FTCountry, 1, 3)
        Me.TableLayoutPanel12.Controls.Add(Me.FTIsBio, 1, 11)
        Me.TableLayoutPanel12.Controls.Add(Me.FTUserItem3, 1, 9)
        Me.TableLayoutPanel12.Controls.Add(Me.FTUserItem2, 1, 8)
        Me.TableLayoutPanel12.Controls.Add(Me.FLUserItem1, 0, 7)
        Me.TableLayoutPanel12.Controls.Add(Me.Label5, 0, 1)
        Me.TableLayoutPanel12.Controls.Add(Me.Label6, 0, 2)
        Me.TableLayoutPanel12.Controls.Add(Me.Label7, 0, 3)
        Me.TableLayoutPanel12.Controls.Add(Me.Label8, 0, 4)
        Me.TableLayoutPanel12.Controls.Add(Me.Label10, 0, 5)
        Me.TableLayoutPanel12.Controls.Add(Me.FLUserItem2, 0, 8)
        Me.TableLayoutPanel12.Controls.Add(Me.FLUserItem3, 0, 9)
        Me.TableLayoutPanel12.Controls.Add(Me.FTUserItem1, 1, 7)
        Me.TableLayoutPanel12.Controls.Add(Me.Label4, 0, 6)
        Me.TableLayoutPanel12.Controls.Add(Me.TableLayoutPanel14, 1, 6)
        Me.TableLayoutPanel12.Controls.Add(Me.Panel4, 1, 1)
        Me.TableLayoutPanel12.Controls.Add(Me.Panel5, 1, 2)
        Me.TableLayoutPanel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel12.Location = New System.Drawing.Point(3, 332)
        Me.TableLayoutPanel12.Name = "TableLayoutPanel12"
        Me.TableLayoutPanel12.Padding = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.TableLayoutPanel12.RowCount = 13
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel12.Size = New System.Drawing.Size(166, 92)
        Me.TableLayoutPanel12.TabIndex = 121
        '
        'FTLanguage
        '
        Me.FTLanguage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FTLanguage.FormattingEnabled = True
        Me.FTLanguage.Location = New System.Drawing.Point(91, 106)
        Me.FTLanguage.Name = "FTLanguage"
        Me.FTLanguage.Size = New System.Drawing.Size(72, 21)
        Me.FTLanguage.TabIndex = 130
        '
        'FTSubCategory
        '
        Me.FTSubCategory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTSubCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FTSubCategory.FormattingEnabled = True
        Me.FTSubCategory.Location = New System.Drawing.Point(91, 79)
        Me.FTSubCategory.Name = "FTSubCategory"
        Me.FTSubCategory.Size = New System.Drawing.Size(72, 21)
        Me.FTSubCategory.TabIndex = 125
        Me.FTSubCategory.Tag = "EDR00064"
        '
        'FTCountry
        '
        Me.FTCountry.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FTCountry.FormattingEnabled = True
        Me.FTCountry.Location = New System.Drawing.Point(91, 52)
        Me.FTCountry.Name = "FTCountry"
        Me.FTCountry.Size = New System.Drawing.Size(72, 21)
        Me.FTCountry.TabIndex = 124
        Me.FTCountry.Tag = "EDR00019"
        '
        'FTIsBio
        '
        Me.FTIsBio.AutoSize = True
        Me.FTIsBio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTIsBio.Location = New System.Drawing.Point(91, 241)
        Me.FTIsBio.Name = "FTIsBio"
        Me.FTIsBio.Size = New System.Drawing.Size(72, 17)
        Me.FTIsBio.TabIndex = 122
        Me.FTIsBio.Tag = "EDR00020"
        Me.FTIsBio.Text = "_Bio"
        Me.FTIsBio.UseVisualStyleBackColor = True
        '
        'FTUserItem3
        '
        Me.FTUserItem3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTUserItem3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FTUserItem3.FormattingEnabled = True
        Me.FTUserItem3.Location = New System.Drawing.Point(91, 214)
        Me.FTUserItem3.Name = "FTUserItem3"
        Me.FTUserItem3.Size = New System.Drawing.Size(72, 21)
        Me.FTUserItem3.TabIndex = 120
        '
        'FTUserItem2
        '
        Me.FTUserItem2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTUserItem2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FTUserItem2.FormattingEnabled = True
        Me.FTUserItem2.Location = New System.Drawing.Point(91, 187)
        Me.FTUserItem2.Name = "FTUserItem2"
        Me.FTUserItem2.Size = New System.Drawing.Size(72, 21)
        Me.FTUserItem2.TabIndex = 119
        '
        'FLUserItem1
        '
        Me.FLUserItem1.AutoSize = True
        Me.FLUserItem1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FLUserItem1.Location = New System.Drawing.Point(6, 157)
        Me.FLUserItem1.Name = "FLUserItem1"
        Me.FLUserItem1.Size = New System.Drawing.Size(79, 27)
        Me.FLUserItem1.TabIndex = 115
        Me.FLUserItem1.Text = "Label10:"
        Me.FLUserItem1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Location = New System.Drawing.Point(6, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 23)
        Me.Label5.TabIndex = 102
        Me.Label5.Tag = "EDR00017"
        Me.Label5.Text = "_Hodnocení:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Location = New System.Drawing.Point(6, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(79, 23)
        Me.Label6.TabIndex = 103
        Me.Label6.Tag = "EDR00018"
        Me.Label6.Text = "_Náročnost:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Location = New System.Drawing.Point(6, 49)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(79, 27)
        Me.Label7.TabIndex = 104
        Me.Label7.Tag = "EDR00019"
        Me.Label7.Text = "_Země:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Location = New System.Drawing.Point(6, 76)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 27)
        Me.Label8.TabIndex = 105
        Me.Label8.Tag = "EDR00064"
        Me.Label8.Text = "_Podkategorie:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Location = New System.Drawing.Point(6, 103)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(79, 27)
        Me.Label10.TabIndex = 106
        Me.Label10.Tag = "EDR00065"
        Me.Label10.Text = "_Jazyk:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FLUserItem2
        '
        Me.FLUserItem2.AutoSize = True
        Me.FLUserItem2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FLUserItem2.Location = New System.Drawing.Point(6, 184)
        Me.FLUserItem2.Name = "FLUserItem2"
        Me.FLUserItem2.Size = New System.Drawing.Size(79, 27)
        Me.FLUserItem2.TabIndex = 116
        Me.FLUserItem2.Text = "Label11:"
        Me.FLUserItem2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FLUserItem3
        '
        Me.FLUserItem3.AutoSize = True
        Me.FLUserItem3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FLUserItem3.Location = New System.Drawing.Point(6, 211)
        Me.FLUserItem3.Name = "FLUserItem3"
        Me.FLUserItem3.Size = New System.Drawing.Size(79, 27)
        Me.FLUserItem3.TabIndex = 117
        Me.FLUserItem3.Text = "Label12"
        Me.FLUserItem3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FTUserItem1
        '
        Me.FTUserItem1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTUserItem1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FTUserItem1.FormattingEnabled = True
        Me.FTUserItem1.Location = New System.Drawing.Point(91, 160)
        Me.FTUserItem1.Name = "FTUserItem1"
        Me.FTUserItem1.Size = New System.Drawing.Size(72, 21)
        Me.FTUserItem1.TabIndex = 118
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(6, 130)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 27)
        Me.Label4.TabIndex = 127
        Me.Label4.Tag = "EDR00076"
        Me.Label4.Text = "_Štítek:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel14
        '
        Me.TableLayoutPanel14.ColumnCount = 2
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel14.Controls.Add(Me.FTTag, 0, 0)
        Me.TableLayoutPanel14.Controls.Add(Me.Button12, 1, 0)
        Me.TableLayoutPanel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel14.Location = New System.Drawing.Point(88, 130)
        Me.TableLayoutPanel14.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel14.Name = "TableLayoutPanel14"
        Me.TableLayoutPanel14.RowCount = 1
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel14.Size = New System.Drawing.Size(78, 27)
        Me.TableLayoutPanel14.TabIndex = 131
        '
        'FTTag
        '
        Me.FTTag.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTTag.Location = New System.Drawing.Point(3, 3)
        Me.FTTag.Name = "FTTag"
        Me.FTTag.Size = New System.Drawing.Size(48, 20)
        Me.FTTag.TabIndex = 130
        '
        'Button12
        '
        Me.Button12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button12.Location = New System.Drawing.Point(57, 3)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(18, 21)
        Me.Button12.TabIndex = 131
        Me.Button12.Text = "+"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.FTRatingA)
        Me.Panel4.Controls.Add(Me.FRatA1)
        Me.Panel4.Controls.Add(Me.FRatA2)
        Me.Panel4.Controls.Add(Me.FRatA3)
        Me.Panel4.Controls.Add(Me.FRatA4)
        Me.Panel4.Controls.Add(Me.FRatA5)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(88, 3)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(78, 23)
        Me.Panel4.TabIndex = 132
        '
        'FTRatingA
        '
        Me.FTRatingA.Location = New System.Drawing.Point(85, 3)
        Me.FTRatingA.Name = "FTRatingA"
        Me.FTRatingA.Size = New System.Drawing.Size(42, 20)
        Me.FTRatingA.TabIndex = 87
        Me.FTRatingA.Visible = False
        '
        'FRatA1
        '
        Me.FRatA1.Image = My.Resources.Resources.rating_off
        Me.FRatA1.Location = New System.Drawing.Point(3, 3)
        Me.FRatA1.Name = "FRatA1"
        Me.FRatA1.Size = New System.Drawing.Size(16, 17)
        Me.FRatA1.TabIndex = 82
        Me.FRatA1.TabStop = False
        '
        'FRatA2
        '
        Me.FRatA2.Image = My.Resources.Resources.rating_off
        Me.FRatA2.Location = New System.Drawing.Point(18, 3)
        Me.FRatA2.Name = "FRatA2"
        Me.FRatA2.Size = New System.Drawing.Size(16, 17)
        Me.FRatA2.TabIndex = 83
        Me.FRatA2.TabStop = False
        '
        'FRatA3
        '
        Me.FRatA3.Image = My.Resources.Resources.rating_off
        Me.FRatA3.Location = New System.Drawing.Point(33, 3)
        Me.FRatA3.Name = "FRatA3"
        Me.FRatA3.Size = New System.Drawing.Size(16, 17)
        Me.FRatA3.TabIndex = 84
        Me.FRatA3.TabStop = False
        '
        'FRatA4
        '
        Me.FRatA4.Image = My.Resources.Resources.rating_off
        Me.FRatA4.Location = New System.Drawing.Point(48, 3)
        Me.FRatA4.Name = "FRatA4"
        Me.FRatA4.Size = New System.Drawing.Size(16, 17)
        Me.FRatA4.TabIndex = 85
        Me.FRatA4.TabStop = False
        '
        'FRatA5
        '
        Me.FRatA5.Image = My.Resources.Resources.rating_off
        Me.FRatA5.Location = New System.Drawing.Point(63, 3)
        Me.FRatA5.Name = "FRatA5"
        Me.FRatA5.Size = New System.Drawing.Size(16, 17)
        Me.FRatA5.TabIndex = 86
        Me.FRatA5.TabStop = False
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.FTRatingB)
        Me.Panel5.Controls.Add(Me.FRatB5)
        Me.Panel5.Controls.Add(Me.FRatB4)
        Me.Panel5.Controls.Add(Me.FRatB3)
        Me.Panel5.Controls.Add(Me.FRatB2)
        Me.Panel5.Controls.Add(Me.FRatB1)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(88, 26)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(78, 23)
        Me.Panel5.TabIndex = 133
        '
        'FTRatingB
        '
        Me.FTRatingB.Location = New System.Drawing.Point(85, 3)
        Me.FTRatingB.Name = "FTRatingB"
        Me.FTRatingB.Size = New System.Drawing.Size(38, 20)
        Me.FTRatingB.TabIndex = 93
        Me.FTRatingB.Visible = False
        '
        'FRatB5
        '
        Me.FRatB5.Image = CType(resources.GetObject("FRatB5.Image"), System.Drawing.Image)
        Me.FRatB5.Location = New System.Drawing.Point(63, 3)
        Me.FRatB5.Name = "FRatB5"
        Me.FRatB5.Size = New System.Drawing.Size(16, 16)
        Me.FRatB5.TabIndex = 92
        Me.FRatB5.TabStop = False
        '
        'FRatB4
        '
        Me.FRatB4.Image = CType(resources.GetObject("FRatB4.Image"), System.Drawing.Image)
        Me.FRatB4.Location = New System.Drawing.Point(48, 3)
        Me.FRatB4.Name = "FRatB4"
        Me.FRatB4.Size = New System.Drawing.Size(16, 16)
        Me.FRatB4.TabIndex = 91
        Me.FRatB4.TabStop = False
        '
        'FRatB3
        '
        Me.FRatB3.Image = CType(resources.GetObject("FRatB3.Image"), System.Drawing.Image)
        Me.FRatB3.Location = New System.Drawing.Point(33, 3)
        Me.FRatB3.Name = "FRatB3"
        Me.FRatB3.Size = New System.Drawing.Size(16, 16)
        Me.FRatB3.TabIndex = 90
        Me.FRatB3.TabStop = False
        '
        'FRatB2
        '
        Me.FRatB2.Image = CType(resources.GetObject("FRatB2.Image"), System.Drawing.Image)
        Me.FRatB2.Location = New System.Drawing.Point(18, 3)
        Me.FRatB2.Name = "FRatB2"
        Me.FRatB2.Size = New System.Drawing.Size(16, 16)
        Me.FRatB2.TabIndex = 89
        Me.FRatB2.TabStop = False
        '
        'FRatB1
        '
        Me.FRatB1.Image = CType(resources.GetObject("FRatB1.Image"), System.Drawing.Image)
        Me.FRatB1.Location = New System.Drawing.Point(3, 3)
        Me.FRatB1.Name = "FRatB1"
        Me.FRatB1.Size = New System.Drawing.Size(16, 16)
        Me.FRatB1.TabIndex = 88
        Me.FRatB1.TabStop = False
        '
        'TableLayoutPanel13
        '
        Me.TableLayoutPanel13.ColumnCount = 3
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel13.Controls.Add(Me.FBStorno, 0, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.Button_save, 2, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.FBOK, 1, 0)
        Me.TableLayoutPanel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel13.Location = New System.Drawing.Point(3, 640)
        Me.TableLayoutPanel13.Name = "TableLayoutPanel13"
        Me.TableLayoutPanel13.RowCount = 1
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel13.Size = New System.Drawing.Size(166, 26)
        Me.TableLayoutPanel13.TabIndex = 123
        '
        'FBStorno
        '
        Me.FBStorno.BackColor = System.Drawing.Color.Transparent
        Me.FBStorno.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FBStorno.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.FBStorno.Location = New System.Drawing.Point(3, 3)
        Me.FBStorno.Name = "FBStorno"
        Me.FBStorno.Size = New System.Drawing.Size(49, 20)
        Me.FBStorno.TabIndex = 112
        Me.FBStorno.Tag = "GLO00021"
        Me.FBStorno.Text = "_Vyčistit"
        Me.FBStorno.UseVisualStyleBackColor = False
        '
        'Button_save
        '
        Me.Button_save.BackColor = System.Drawing.Color.Transparent
        Me.Button_save.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_save.Enabled = False
        Me.Button_save.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button_save.Location = New System.Drawing.Point(113, 3)
        Me.Button_save.Name = "Button_save"
        Me.Button_save.Size = New System.Drawing.Size(50, 20)
        Me.Button_save.TabIndex = 110
        Me.Button_save.Tag = "GLO00003"
        Me.Button_save.Text = "_Uložit"
        Me.Button_save.UseVisualStyleBackColor = False
        '
        'FBOK
        '
        Me.FBOK.BackColor = System.Drawing.Color.Transparent
        Me.FBOK.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FBOK.Enabled = False
        Me.FBOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.FBOK.Location = New System.Drawing.Point(58, 3)
        Me.FBOK.Name = "FBOK"
        Me.FBOK.Size = New System.Drawing.Size(49, 20)
        Me.FBOK.TabIndex = 111
        Me.FBOK.Tag = "GLO00024"
        Me.FBOK.Text = "_Otevřít"
        Me.FBOK.UseVisualStyleBackColor = False
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me._Obrazek)
        Me.TabControl3.Controls.Add(Me._Video)
        Me.TabControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl3.Location = New System.Drawing.Point(3, 430)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(166, 194)
        Me.TabControl3.TabIndex = 125
        '
        '_Obrazek
        '
        Me._Obrazek.Controls.Add(Me.PictureBox31)
        Me._Obrazek.Location = New System.Drawing.Point(4, 22)
        Me._Obrazek.Name = "_Obrazek"
        Me._Obrazek.Padding = New System.Windows.Forms.Padding(3)
        Me._Obrazek.Size = New System.Drawing.Size(158, 168)
        Me._Obrazek.TabIndex = 0
        Me._Obrazek.Tag = "EDR00007"
        Me._Obrazek.Text = "_Obrázek"
        Me._Obrazek.UseVisualStyleBackColor = True
        '
        'PictureBox31
        '
        Me.PictureBox31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox31.Location = New System.Drawing.Point(6, 8)
        Me.PictureBox31.Name = "PictureBox31"
        Me.PictureBox31.Size = New System.Drawing.Size(195, 151)
        Me.PictureBox31.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox31.TabIndex = 4
        Me.PictureBox31.TabStop = False
        '
        '_Video
        '
        Me._Video.Controls.Add(Me.FHtmlVideoImport)
        Me._Video.Location = New System.Drawing.Point(4, 22)
        Me._Video.Name = "_Video"
        Me._Video.Padding = New System.Windows.Forms.Padding(3)
        Me._Video.Size = New System.Drawing.Size(158, 168)
        Me._Video.TabIndex = 1
        Me._Video.Tag = "EDR00068"
        Me._Video.Text = "_Video"
        Me._Video.UseVisualStyleBackColor = True
        '
        'FHtmlVideoImport
        '
        Me.FHtmlVideoImport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FHtmlVideoImport.Location = New System.Drawing.Point(3, 3)
        Me.FHtmlVideoImport.MinimumSize = New System.Drawing.Size(20, 20)
        Me.FHtmlVideoImport.Name = "FHtmlVideoImport"
        Me.FHtmlVideoImport.Size = New System.Drawing.Size(152, 162)
        Me.FHtmlVideoImport.TabIndex = 0
        Me.FHtmlVideoImport.WebBrowserShortcutsEnabled = False
        '
        'TableLayoutPanel15
        '
        Me.TableLayoutPanel15.ColumnCount = 2
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel15.Controls.Add(Me.Button13, 1, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.Label9, 0, 0)
        Me.TableLayoutPanel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel15.Location = New System.Drawing.Point(0, 275)
        Me.TableLayoutPanel15.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel15.Name = "TableLayoutPanel15"
        Me.TableLayoutPanel15.RowCount = 1
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel15.Size = New System.Drawing.Size(172, 27)
        Me.TableLayoutPanel15.TabIndex = 126
        '
        'Button13
        '
        Me.Button13.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button13.Location = New System.Drawing.Point(126, 3)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(43, 21)
        Me.Button13.TabIndex = 15
        Me.Button13.Text = "..."
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(3, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Padding = New System.Windows.Forms.Padding(0, 7, 0, 0)
        Me.Label9.Size = New System.Drawing.Size(61, 20)
        Me.Label9.TabIndex = 14
        Me.Label9.Tag = "EDR00010"
        Me.Label9.Text = "_Kategorie:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FTCategoryText
        '
        Me.FTCategoryText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTCategoryText.Enabled = False
        Me.FTCategoryText.Location = New System.Drawing.Point(3, 305)
        Me.FTCategoryText.Name = "FTCategoryText"
        Me.FTCategoryText.Size = New System.Drawing.Size(166, 20)
        Me.FTCategoryText.TabIndex = 134
        '
        'TabControl2
        '
        Me.TabControl2.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl2.Controls.Add(Me.TabPage1)
        Me.TabControl2.Controls.Add(Me.TabPage2)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl2.ItemSize = New System.Drawing.Size(62, 20)
        Me.TabControl2.Location = New System.Drawing.Point(0, 31)
        Me.TabControl2.Margin = New System.Windows.Forms.Padding(0)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.Padding = New System.Drawing.Point(0, 0)
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(655, 657)
        Me.TabControl2.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.FHtmlWww)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(647, 629)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "WWW"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'FHtmlWww
        '
        Me.FHtmlWww.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FHtmlWww.Location = New System.Drawing.Point(3, 3)
        Me.FHtmlWww.MinimumSize = New System.Drawing.Size(20, 20)
        Me.FHtmlWww.Name = "FHtmlWww"
        Me.FHtmlWww.ScriptErrorsSuppressed = True
        Me.FHtmlWww.Size = New System.Drawing.Size(641, 623)
        Me.FHtmlWww.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.RTFBox)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(647, 629)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "RTF"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'RTFBox
        '
        Me.RTFBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RTFBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RTFBox.Location = New System.Drawing.Point(3, 3)
        Me.RTFBox.Name = "RTFBox"
        Me.RTFBox.Size = New System.Drawing.Size(641, 623)
        Me.RTFBox.TabIndex = 17
        Me.RTFBox.Text = ""
        '
        'ToolStrip4
        '
        Me.ToolStrip4.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton8, Me.ToolStripButton9, Me.ToolStripButton10, Me.ToolStripButton14, Me.ToolStripButton13, Me.ToolStripButton11, Me.ToolStripButton7, Me.ToolStripButton24, Me.FButtonWww_Address})
        Me.ToolStrip4.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip4.Name = "ToolStrip4"
        Me.ToolStrip4.Size = New System.Drawing.Size(655, 31)
        Me.ToolStrip4.TabIndex = 0
        Me.ToolStrip4.Text = "ToolStrip4"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = My.Resources.Resources.back
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(28, 28)
        Me.ToolStripButton8.Text = "ToolStripButton8"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = My.Resources.Resources._next
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(28, 28)
        Me.ToolStripButton9.Text = "ToolStripButton9"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton10.Image = My.Resources.Resources.reload
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(28, 28)
        Me.ToolStripButton10.Text = "ToolStripButton10"
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton14.CheckOnClick = True
        Me.ToolStripButton14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton14.Image = My.Resources.Resources.downloadpanel
        Me.ToolStripButton14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Size = New System.Drawing.Size(28, 28)
        Me.ToolStripButton14.Text = "ToolStripButton14"
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton13.Enabled = False
        Me.ToolStripButton13.Image = My.Resources.Resources.removefavorite
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(28, 28)
        Me.ToolStripButton13.Text = "ToolStripButton13"
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton11.Image = My.Resources.Resources.addfavorite
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(28, 28)
        Me.ToolStripButton11.Text = "ToolStripButton11"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(28, 28)
        '
        'ToolStripButton24
        '
        Me.ToolStripButton24.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton24.Image = My.Resources.Resources.open1
        Me.ToolStripButton24.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton24.Name = "ToolStripButton24"
        Me.ToolStripButton24.Size = New System.Drawing.Size(28, 28)
        Me.ToolStripButton24.Text = "ToolStripButton24"
        '
        'FButtonWww_Address
        '
        Me.FButtonWww_Address.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.FButtonWww_Address.AutoSize = False
        Me.FButtonWww_Address.MaxDropDownItems = 20
        Me.FButtonWww_Address.Name = "FButtonWww_Address"
        Me.FButtonWww_Address.Size = New System.Drawing.Size(240, 23)
        '
        'FTabTips
        '
        Me.FTabTips.Controls.Add(Me.FHtmlTips)
        Me.FTabTips.Location = New System.Drawing.Point(4, 44)
        Me.FTabTips.Name = "FTabTips"
        Me.FTabTips.Size = New System.Drawing.Size(837, 688)
        Me.FTabTips.TabIndex = 3
        Me.FTabTips.Tag = "MAI00009"
        Me.FTabTips.Text = "_Tipy"
        Me.FTabTips.UseVisualStyleBackColor = True
        '
        'FHtmlTips
        '
        Me.FHtmlTips.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FHtmlTips.IsWebBrowserContextMenuEnabled = False
        Me.FHtmlTips.Location = New System.Drawing.Point(0, 0)
        Me.FHtmlTips.MinimumSize = New System.Drawing.Size(20, 20)
        Me.FHtmlTips.Name = "FHtmlTips"
        Me.FHtmlTips.ScriptErrorsSuppressed = True
        Me.FHtmlTips.Size = New System.Drawing.Size(837, 688)
        Me.FHtmlTips.TabIndex = 1
        '
        'FTabHelp
        '
        Me.FTabHelp.Controls.Add(Me.FHtmlHelp)
        Me.FTabHelp.Location = New System.Drawing.Point(4, 44)
        Me.FTabHelp.Name = "FTabHelp"
        Me.FTabHelp.Size = New System.Drawing.Size(837, 688)
        Me.FTabHelp.TabIndex = 4
        Me.FTabHelp.Tag = "MAI00128"
        Me.FTabHelp.Text = "_Nápověda"
        Me.FTabHelp.UseVisualStyleBackColor = True
        '
        'FHtmlHelp
        '
        Me.FHtmlHelp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FHtmlHelp.IsWebBrowserContextMenuEnabled = False
        Me.FHtmlHelp.Location = New System.Drawing.Point(0, 0)
        Me.FHtmlHelp.MinimumSize = New System.Drawing.Size(20, 20)
        Me.FHtmlHelp.Name = "FHtmlHelp"
        Me.FHtmlHelp.ScriptErrorsSuppressed = True
        Me.FHtmlHelp.Size = New System.Drawing.Size(837, 688)
        Me.FHtmlHelp.TabIndex = 0
        '
        'FMainWorker
        '
        Me.FMainWorker.WorkerSupportsCancellation = True
        '
        'FTCheckUpdate
        '
        Me.FTCheckUpdate.Enabled = True
        Me.FTCheckUpdate.Interval = 10000
        '
        'OpenFileDial
        '
        Me.OpenFileDial.FileName = "OpenFileDialog1"
        '
        'TimerA
        '
        Me.TimerA.Interval = 200
        '
        'TimerB
        '
        Me.TimerB.Interval = 200
        '
        'FMainDiscusion
        '
        Me.FMainDiscusion.WorkerSupportsCancellation = True
        '
        'FTChangeInfoPanel
        '
        Me.FTChangeInfoPanel.Interval = 20000
        '
        'TableLayoutPanel17
        '
        Me.TableLayoutPanel17.ColumnCount = 1
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel17.Controls.Add(Me.ToolStrip1, 0, 2)
        Me.TableLayoutPanel17.Controls.Add(Me.TabControl1, 0, 5)
        Me.TableLayoutPanel17.Controls.Add(Me.Panel6, 0, 1)
        Me.TableLayoutPanel17.Controls.Add(Me.Panel7, 0, 3)
        Me.TableLayoutPanel17.Controls.Add(Me.StatusStrip1, 0, 7)
        Me.TableLayoutPanel17.Controls.Add(Me.Panel8, 0, 6)
        Me.TableLayoutPanel17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel17.Location = New System.Drawing.Point(2, 2)
        Me.TableLayoutPanel17.Name = "TableLayoutPanel17"
        Me.TableLayoutPanel17.RowCount = 8
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 2.0!))
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 1.0!))
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 1.0!))
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 2.0!))
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel17.Size = New System.Drawing.Size(851, 869)
        Me.TableLayoutPanel17.TabIndex = 3
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Black
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 2)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(851, 1)
        Me.Panel6.TabIndex = 0
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Black
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 53)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(851, 1)
        Me.Panel7.TabIndex = 1
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.FTCategory)
        Me.Panel8.Controls.Add(Me.FmPicture)
        Me.Panel8.Controls.Add(Me.FHtmlInfo)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(3, 801)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(845, 42)
        Me.Panel8.TabIndex = 2
        Me.Panel8.Visible = False
        '
        'FTCategory
        '
        Me.FTCategory.Location = New System.Drawing.Point(156, 54)
        Me.FTCategory.Name = "FTCategory"
        Me.FTCategory.Size = New System.Drawing.Size(17, 20)
        Me.FTCategory.TabIndex = 14
        Me.FTCategory.Visible = False
        '
        'FmPicture
        '
        Me.FmPicture.Location = New System.Drawing.Point(464, 61)
        Me.FmPicture.Name = "FmPicture"
        Me.FmPicture.Size = New System.Drawing.Size(10, 12)
        Me.FmPicture.TabIndex = 13
        Me.FmPicture.TabStop = False
        Me.FmPicture.Visible = False
        '
        'FHtmlInfo
        '
        Me.FHtmlInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FHtmlInfo.IsWebBrowserContextMenuEnabled = False
        Me.FHtmlInfo.Location = New System.Drawing.Point(0, 0)
        Me.FHtmlInfo.MinimumSize = New System.Drawing.Size(20, 20)
        Me.FHtmlInfo.Name = "FHtmlInfo"
        Me.FHtmlInfo.ScriptErrorsSuppressed = True
        Me.FHtmlInfo.ScrollBarsEnabled = False
        Me.FHtmlInfo.Size = New System.Drawing.Size(845, 42)
        Me.FHtmlInfo.TabIndex = 11
        Me.FHtmlInfo.WebBrowserShortcutsEnabled = False
        '
        'FMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(855, 873)
        Me.Controls.Add(Me.TableLayoutPanel17)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FMain"
        Me.Padding = New System.Windows.Forms.Padding(2)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "elbeVio"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.FTabStart.ResumeLayout(False)
        Me.FTabRecipes.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TableLayoutPanel16.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.FGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripGridRecipe.ResumeLayout(False)
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.FTabMenu.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.Panel2.ResumeLayout(False)
        Me.SplitContainer4.Panel2.PerformLayout()
        CType(Me.SplitContainer4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer4.ResumeLayout(False)
        CType(Me.FGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripGridMenu.ResumeLayout(False)
        Me.ToolStrip5.ResumeLayout(False)
        Me.ToolStrip5.PerformLayout()
        Me.FTabWww.ResumeLayout(False)
        Me.SplitContainer5.Panel1.ResumeLayout(False)
        Me.SplitContainer5.Panel2.ResumeLayout(False)
        Me.SplitContainer5.Panel2.PerformLayout()
        CType(Me.SplitContainer5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer5.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.TableLayoutPanel11.PerformLayout()
        Me.TableLayoutPanel12.ResumeLayout(False)
        Me.TableLayoutPanel12.PerformLayout()
        Me.TableLayoutPanel14.ResumeLayout(False)
        Me.TableLayoutPanel14.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        CType(Me.FTRatingA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatA1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatA2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatA3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatA4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatA5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        CType(Me.FTRatingB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatB5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatB4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatB3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatB2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FRatB1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel13.ResumeLayout(False)
        Me.TabControl3.ResumeLayout(False)
        Me._Obrazek.ResumeLayout(False)
        CType(Me.PictureBox31, System.ComponentModel.ISupportInitialize).EndInit()
        Me._Video.ResumeLayout(False)
        Me.TableLayoutPanel15.ResumeLayout(False)
        Me.TableLayoutPanel15.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ToolStrip4.ResumeLayout(False)
        Me.ToolStrip4.PerformLayout()
        Me.FTabTips.ResumeLayout(False)
        Me.FTabHelp.ResumeLayout(False)
        Me.TableLayoutPanel17.ResumeLayout(False)
        Me.TableLayoutPanel17.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.FmPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
