' Builds and drives the main window. The Load handler runs the startup steps in a fixed order:
' resolve the language, load parameters in stages, check the database and run the external updater
' if needed, then open the tab chosen from settings and check the activation date. Tabs fill their
' content lazily on first display. Tree selection events reload the recipe or menu grid with
' constraints chosen from the selected node's Tag. The shared flags Main.App.AppReady and
' Main.App.AppRedyUserAction keep tree events from reloading the grid while code is loading or
' changing state, and Main.NoAutoChangePreview is held True during every grid reload.
Imports FirebirdSql.Data.FirebirdClient
Imports System.Drawing.Printing
Imports System.Security.Permissions

Partial Public Class FMain
    Inherits System.Windows.Forms.Form

#Region "Konstanty, Promene, Udalosti Formu, Objekty"

#End Region

#Region "Funkce a procedury Formu"
    ''' <summary>
    ''' Stores settings through SetParameters whenever closing starts. The handler ignores e, so it
    ''' never cancels the close.
    ''' </summary>
    Private Sub FMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SetParameters()
    End Sub
    ''' <summary>
    ''' Startup runs in a fixed order: language, LoadParameters0, tree images and layout,
    ''' localisation with LoadParameters1, database check and update, LoadParameters2 and data
    ''' loading, tab choice, then the activation check.
    ''' </summary>
    Private Sub FMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set before any other startup step; nothing in this file sets it back.
        Main.NoShowSelectInformation = True

        Dim i As Integer
        ' The two date values are compared as plain integers; the registry keeps the threshold
        ' under "FirstStartD".
        Dim mCasPosledni As Integer
        Dim mCasAktualni As Integer
        Try
            ' Appends Major.Minor.Build to the designer caption, so version 3.1.7 gives "<caption>
            ' 3.1.7"; the revision part is left out.
            Me.Text = Me.Text & " " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build

            ' The language is resolved only when nothing has set it yet. The registry is tried
            ' first, then english is chosen if its .lng file exists, else czech. The choice is
            ' written back so later starts skip the file check.
            If Main.App.Language = "" Then
                Main.App.Language = Functions.GetRegistryValue("Language", "")
                If Main.App.Language = "" Then
                    If System.IO.File.Exists(Main.App.Path & "\Language\english.lng") Then Main.App.Language = "english" Else Main.App.Language = "czech"
                    Functions.SetRegistryValue("Language", Main.App.Language)
                End If
                If Main.App.Language = "" Then Main.App.Language = "czech"
            End If

            ' Turned off during the whole load; the Finally block turns it back on even if a step
            ' throws.
            Me.ResizeRedraw = False

            LoadParameters0()   '#### Nacteni podminky u startu

            LoadImagesForTree()

            ' A 1-pixel-high item size under Fixed mode leaves TabControl2's tab headers
            ' practically invisible, so its pages are switched from code.
            TabControl2.ItemSize = New Size(0, 1)
            TabControl2.SizeMode = TabSizeMode.Normal
            TabControl2.SizeMode = TabSizeMode.Fixed

            ' Mono lays a ToolStripTextBox out at the width of its text, AutoSize False or not: the
            ' empty quick-search box would be 1 px wide there, so its designed size is its minimum.
            If Type.GetType("Mono.Runtime") IsNot Nothing Then FQuickSearch.TextBox.MinimumSize = FQuickSearch.Size

            SetSplitContainers()

            ' Gated on the button still holding this exact designer text. If the text differs,
            ' LoadParameters1, LokalForm, the tooltips and the menu localisation are all skipped.
            If ToolStripButton2.Text = "_Kalendář" Then
                LoadParameters1()    '#### Nacteni podminky po prekresleni 1
                LokalForm(Me)

                ' Each pair of equivalent buttons on the two search panels gets the same language
                ' key.
                ToolTip.SetToolTip(FBNoHledej, Functions.Lng("GLO00038"))
                ToolTip.SetToolTip(FBNoHledej2, Functions.Lng("GLO00038"))
                ToolTip.SetToolTip(FBHledej, Functions.Lng("EDM00021"))
                ToolTip.SetToolTip(FBHledej2, Functions.Lng("EDM00021"))
                ToolTip.SetToolTip(Button14, Functions.Lng("MAI00218"))
                ToolTip.SetToolTip(FBAdvance2, Functions.Lng("MAI00218"))

                'Provedeni lokalizace v kontextovem menu
                For i = 0 To ContextMenuStripGridRecipe.Items.Count - 1
                    CType(ContextMenuStripGridRecipe.Items(i), ToolStripItem).Text = Functions.Lng(CType(ContextMenuStripGridRecipe.Items(i), ToolStripItem).Tag)
                Next
                For i = 0 To ContextMenuStripGridMenu.Items.Count - 1
                    CType(ContextMenuStripGridMenu.Items(i), ToolStripItem).Text = Functions.Lng(CType(ContextMenuStripGridMenu.Items(i), ToolStripItem).Tag)
                Next
            End If

            '--Kontrola tabulky----
            FTInfo.Text = Functions.Lng("INF00003") & "..."

            ' AppDBRunUpdate is read right after this first table check; any positive value means
            ' an update path must run before data can be loaded.
            If PripojeniTabulky() = False Then Main.App.AppReady = False Else Main.App.AppReady = True
            ' The update path disables FTCheckUpdate and closes the splash so the message box can
            ' be seen. Value 1 and other positive values show different texts. The updater then
            ' runs and this thread waits for it to exit.
            If Main.App.AppDBRunUpdate > 0 Then
                FTCheckUpdate.Enabled = False
                Main.CloseSplash = True
                If Main.App.AppDBRunUpdate = 1 Then
                    MsgBox(Functions.Lng("DAT00014") & "." & vbCrLf & Functions.Lng("DAT00015") & "." & vbCrLf & Functions.Lng("DAT00017") & ".", MsgBoxStyle.Information, Functions.Lng("DAT00015"))
                Else
                    MsgBox(Functions.Lng("DAT00039") & ".", MsgBoxStyle.Information, Functions.Lng("GLO00015"))
                End If
                ' In development mode the updater runs from the project's Debug build folder
                ' instead of the application folder.
                If Main.App.Development = True Then
                    mRunFileAndWait(Main.App.PathProject & "\ixteNia\bin\Debug\ixteNia.exe")
                Else
                    mRunFileAndWait(Main.App.Path & "\ixteNia.exe")
                End If
            End If

            ' The table check is repeated so AppReady reflects the database state after the
            ' external updater has run.
            If PripojeniTabulky() = False Then Main.App.AppReady = False Else Main.App.AppReady = True

            ' mSubUpdateDB runs only on a ready database with no pending external update.
            If Main.App.AppReady = True And Main.App.AppDBRunUpdate = 0 Then
                mSubUpdateDB()
            End If

            FTInfo.Text = ""

            ' Without a ready database, or with an update pending, every data step below is
            ' skipped. The form still appears with its toolbars but with no grids or start page
            ' loaded.
            If Main.App.AppReady = True And Main.App.AppDBRunUpdate = 0 Then '--Kontrola tabulky----
                FTInfo.Text = Functions.Lng("INF00004") & "..."

                LoadParameters2()    '#### Nacteni podminky po prekresleni 1

                FTInfo.Text = ""

                ExecuteSQLFromFile()

                Main.RunWithParam()
                mAutoImport()

                If Main.App.EKAdmin = True Then FBGenerateRecPack.Visible = True

                ' Tree AfterSelect and AfterCheck events are ignored until this flag is set here.
                Main.App.AppRedyUserAction = True

                FHtmlStart.DocumentText = CreateStartPage()


                ' The first run opens Help. Otherwise setting eShowStartPage (default "1") chooses
                ' Start or Recipes. Changing the tab fires TabControl1_SelectedIndexChanged, which
                ' lazily loads that tab.
                If Main.App.FirstRun = True Then
                    TabControl1.SelectedTab = TabControl1.TabPages("FTabHelp")
                Else
                    If mCInt(NactiNastaveni("eShowStartPage", "1")) = 1 Then
                        TabControl1.SelectedTab = TabControl1.TabPages("FTabStart")
                    Else
                        TabControl1.SelectedTab = TabControl1.TabPages("FTabRecipes")
                    End If
                End If


                mCasAktualni = mCInt(Main.App.OriginalSysDate)
                ' 99999999 keeps the check at the comparison below false, so the activation dialog
                ' is not shown during a recipe update.
                If Main.App.IsUpdateRecipeActive = True Then
                    'Pokud se updatuje kucharka, neni treba kontrola verze
                    mCasPosledni = 99999999
                Else
                    mCasPosledni = GetRegistryValue("FirstStartD", "0")
                    ' On the first start the registry holds 0, so the threshold becomes today + 2.
                    ' Example: OriginalSysDate 100 stores 102, and no dialog appears until the
                    ' current value reaches 103.
                    If mCasPosledni = 0 Then
                        SetRegistryValue("FirstStartD", mCasAktualni + 2)
                        mCasPosledni = CDbl(Main.App.OriginalSysDate) + 2
                    End If
                End If

                ' Once the threshold is passed, it moves to current + 100 before the dialog opens.
                ' Example: current 103 stores 203, so the dialog shows again only when the value
                ' exceeds 203.
                If mCasPosledni < mCasAktualni Then
                    SetRegistryValue("FirstStartD", mCasAktualni + 100)
                    FActivate.ShowDialog(Me)
                End If
            End If

            ' The toolbars are shown even when the database is not ready.
            ToolStrip1.Visible = True
            ToolStrip2.Visible = True
            ToolStrip4.Visible = True
            ToolStrip5.Visible = True
        Catch ex As Exception
            ' Errors are logged and shown with their stack trace, and the rest of Load is
            ' abandoned. The form still opens, and the Finally block restores ResizeRedraw.
            WriteErrorLog(ex.Message & vbCrLf & vbCrLf & ex.StackTrace)
            MsgBox(ex.Message & vbCrLf & vbCrLf & ex.StackTrace)
        Finally
            Me.ResizeRedraw = True
        End Try
        ' Placed after the Try block, so the load event is reported to analytics even when startup
        ' failed. The report carries the ID, version and the recipe-update flag as a number.
        Call SendGAnalytics("FMain", "Load", Main.App.Ekucharka_ID, My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build, mCIntPlus(Main.App.IsUpdateRecipeActive))
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Modal, owned by the main form.
        FShoppingList.ShowDialog(Me)
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        FCallendar.ShowDialog(Me)
    End Sub
    ''' <summary>
    ''' Fills the recipe tree and grid only if the tree is still empty. It switches to Recipes when
    ''' a tab past index 1 is open, and keeps tree events blocked until the end.
    ''' </summary>
    Public Sub fMainShowRecipes()
        Me.ResizeRedraw = False

        Main.App.AppRedyUserAction = False

        If FStrom.Nodes.Count = 0 Then
            FTInfo.Text = Functions.Lng("INF00003") & "..."
            fMainLoadSettingRecipe()
            FTInfo.Text = ""
        End If
        If TabControl1.SelectedIndex > 1 Then TabControl1.SelectedTab = TabControl1.TabPages("FTabRecipes")

        Main.App.AppRedyUserAction = False

        Me.ResizeRedraw = True
        Main.App.AppRedyUserAction = True
    End Sub
    Public Sub fMainShowWww()
        ' Selecting this page fires SelectedIndexChanged, which loads the favourites and the last
        ' web address.
        TabControl1.SelectedTab = TabControl1.TabPages("FTabWww")
    End Sub
    ''' <summary>
    ''' Does nothing while Main.KucharkaNotReady is True. The status text is saved first and
    ''' restored only when the node's Tag matches no branch.
    ''' </summary>
    Public Sub fMainNodeSelect(ByVal RunNode As Boolean, ByVal SaveQuickSearch As Boolean)
        Dim mText As String
        If Main.KucharkaNotReady = False Then
            mText = FTInfo.Text
            FTInfo.Text = ""
            ' Refresh paints the cleared status bar before the possibly long reload, and then the
            ' loading text is shown.
            Me.Refresh()
            FTInfo.Text = Functions.Lng("GLO00019") & "..."
            Main.NoAutoChangePreview = True
            If RunNode = True Then
                If FStrom.SelectedNode Is Nothing Then
                    ChangeDefaultConstraints("", False, SaveQuickSearch, FTHledejText)
                    LoadRecipesToGridQuick(Main.App.DefaultRazeni & " " & Main.App.DefaultRazeniSmer, _
                                           Main.MyOmezeni, _
                                           Main.App.QuickOmezeni2, _
                                           Main.App.ZakazaneSurovinySQL, _
                                           "", _
                                           FTInfo, _
                                           "")
                Else
                    ' Only tags starting with "A.r" are used as a constraint here;
                    ' NodeSelectRecipe also accepts "C.R".
                    If Strings.Left(FStrom.SelectedNode.Tag, 3) = "A.r" Then
                        ChangeDefaultConstraints(FStrom.SelectedNode.Tag, False, SaveQuickSearch, FTHledejText)
                        LoadRecipesToGridQuick(Main.App.DefaultRazeni & " " & Main.App.DefaultRazeniSmer, _
                                               Main.MyOmezeni, _
                                               Main.App.QuickOmezeni2, _
                                               Main.App.ZakazaneSurovinySQL, _
                                               "", _
                                               FTInfo, _
                                               "")
                    ElseIf FStrom.SelectedNode.Tag = "AllCategory" Then
                        ChangeDefaultConstraints("", False, SaveQuickSearch, FTHledejText)
                        LoadRecipesToGridQuick(Main.App.DefaultRazeni & " " & Main.App.DefaultRazeniSmer, _
                                               Main.MyOmezeni, _
                                               Main.App.QuickOmezeni2, _
                                               Main.App.ZakazaneSurovinySQL, _
                                               "", _
                                               FTInfo, _
                                               "")
                    ElseIf FStrom.SelectedNode.Tag = "LastSearch" Then
                        ' LastSearch reloads with QuickOmezeni1 without calling
                        ' ChangeDefaultConstraints and without MyOmezeni or the
                        ' forbidden-ingredient SQL.
                        LoadRecipesToGridQuick(Main.App.DefaultRazeni & " " & Main.App.DefaultRazeniSmer, _
                                               "", _
                                               Main.App.QuickOmezeni1, _
                                               "", _
                                               "", _
                                               FTInfo, _
                                               "")
                    Else
                        FTInfo.Text = mText

                    End If
                End If
            Else
                ChangeDefaultConstraints("", False, SaveQuickSearch, FTHledejText)
                LoadRecipesToGridQuick(Main.App.DefaultRazeni & " " & Main.App.DefaultRazeniSmer, _
                                       Main.MyOmezeni, _
                                       Main.App.QuickOmezeni2, _
                                       Main.App.ZakazaneSurovinySQL, _
                                       "", _
                                       FTInfo, _
                                       "")
            End If
            Main.NoAutoChangePreview = False
            ' Clears the selection of the first cell after the reload, so no row appears selected.
            If FGrid.Rows.Count > 0 Then FGrid.Item(0, 0).Selected = False
        End If
    End Sub
    ''' <summary>
    ''' Runs its loading only while FStrom is empty, so repeated tab switches load the tree,
    ''' subcategories, grid columns and widths once.
    ''' </summary>
    Public Sub fMainLoadSettingRecipe()
        Dim mCurentSearch As String
        If FStrom.Nodes.Count = 0 Then
            LoadingTreeCategory(FStrom, False)
            NacteniSubKategorie(FTHledejSubCategory)

            LoadGridRecipeField()
            LoadWidthGridRecipe()

            ' When the grid has no data yet, the last saved search (eLastConstraints, passed
            ' through UnCleanString) is replayed as the only argument. The defaults are used when
            ' nothing was saved.
            If FGrid.DataSource Is Nothing Then
                mCurentSearch = UnCleanString(Firebird.SelectSQL("SELECT RSELECT FROM SETTINGSEXTENDED WHERE RNAME = 'eLastConstraints'"))

                Main.NoAutoChangePreview = True
                If mCurentSearch <> "" Then
                    LoadRecipesToGridQuick("", _
                                           "", _
                                           "", _
                                           "", _
                                           "", _
                                           FTInfo, _
                                           mCurentSearch)
                Else
                    LoadRecipesToGridQuick(Main.App.DefaultRazeni & " " & Main.App.DefaultRazeniSmer, _
                                           Main.MyOmezeni, _
                                           Main.App.QuickOmezeni2, _
                                           Main.App.ZakazaneSurovinySQL, _
                                           "", _
                                           FTInfo, _
                                           "")
                End If
                Main.NoAutoChangePreview = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Counterpart of fMainLoadSettingRecipe for the menu tab. It uses FStrom2, the three OmezeniX2
    ''' check boxes and the saved search eLastConstraints2.
    ''' </summary>
    Public Sub fMainLoadSettingMenu()
        Dim mCurentSearch As String
        'Pokud jsou jiz nacteny data, nemusí se znovu natahovat

        'Nacteni stromu
        If FStrom2.Nodes.Count = 0 Then
            LoadingTreeCategory(FStrom2, True)
            If Main.App.OmezeniCheck2 = True Then
                FCCheck2.CheckState = CheckState.Checked
            Else
                FCCheck2.CheckState = CheckState.Unchecked
            End If
            If Main.App.OmezeniVerifing2 = True Then
                FCVerifing2.CheckState = CheckState.Checked
            Else
                FCVerifing2.CheckState = CheckState.Unchecked
            End If
            If Main.App.OmezeniSelf2 = True Then
                FCSelf2.CheckState = CheckState.Checked
            Else
                FCSelf2.CheckState = CheckState.Unchecked
            End If
            NacteniSubKategorie(FTHledejSubCategory2)

            LoadGridMenuField()

            LoadWidthGridMenu()
            If FGrid2.DataSource Is Nothing Then
                mCurentSearch = UnCleanString(Firebird.SelectSQL("SELECT RSELECT FROM SETTINGSEXTENDED WHERE RNAME = 'eLastConstraints2'"))

                Main.NoAutoChangePreview = True
                If mCurentSearch <> "" Then
                    LoadRecipeMenuToGridQuick("", _
                                              "", _
                                              "", _
                                              "", _
                                              "", _
                                              FTInfo, _
                                              mCurentSearch)
                Else
                    ' Unlike the recipe version, the default path first resets the menu
                    ' constraints with ChangeDefaultConstraintsMenu.
                    ChangeDefaultConstraintsMenu("", False, FTHledejText2)
                    LoadRecipeMenuToGridQuick(Main.App.DefaultRazeni2 & " " & Main.App.DefaultRazeniSmer2, _
                                              Main.MyOmezeni, _
                                              Main.App.QuickOmezeniMenu2, _
                                              Main.App.ZakazaneSurovinySQL, _
                                              "", _
                                              FTInfo, _
                                              "")
                End If
                Main.NoAutoChangePreview = False
            End If
        End If

    End Sub
    ''' <summary>
    ''' Loads help once, and only when the application is ready: the beginner page on the first run,
    ''' otherwise the index.
    ''' </summary>
    Public Sub fMainLoadHelp()
        If Main.App.AppReady = True Then
            If FHtmlHelp.Document Is Nothing Then
                If Main.App.FirstRun = True Then
                    FHtmlHelp.Navigate(Main.App.Path & "\Html\zaciname.htm")
                Else
                    FHtmlHelp.Navigate(Main.App.Path & "\Html\index.htm")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs only while the browser has no document. The last saved address is opened only with a
    ''' network connection and an empty or placeholder page.
    ''' </summary>
    Public Sub fMainLoadWww()
        Dim mLastWww As String
        'LoadWww
        If FHtmlWww.Document Is Nothing Then
            InicializeImportItems()
            If IsConnectNet() = True And (FHtmlWww.DocumentText = "" Or FHtmlWww.DocumentText = "<HTML></HTML>") Then
                'Nacteni posledniho www
                mLastWww = Firebird.SelectSQL("SELECT rSelect FROM SETTINGSEXTENDED WHERE RNAME = 'eLastWww'")
                If mLastWww <> "" Then FHtmlWww.Navigate(mLastWww)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Blocks tree events while the chosen tab loads its content, and shows either a record count
    ''' or a fixed message in the status bar.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Main.App.AppRedyUserAction = False

        Select Case TabControl1.TabPages(TabControl1.SelectedIndex).Name
            Case "FTabStart"
                fMainLoadSettingRecipe()
                FTInfo.Text = Functions.Lng("MAI00122")

            Case "FTabRecipes"
                fMainLoadSettingRecipe()
                FTInfo.Text = ShowCountRecords(False)

            Case "FTabMenu"
                ' The menu tab also needs the recipe settings, so they are loaded before the menu
                ' grid.
                fMainLoadSettingRecipe()
                fMainLoadSettingMenu()
                FTInfo.Text = ShowCountRecords(True)

            Case "FTabWww"
                FTInfo.Text = Functions.Lng("MAI00122")
                If FButtonWww_Address.Items.Count = 0 Then LoadingFavouritMenu(FButtonWww_Address)
                fMainLoadWww()

            Case "FTabTips"
                FTInfo.Text = Functions.Lng("MAI00122")
                ' Tips are generated once; a non-empty document is kept on later visits.
                If FHtmlTips.DocumentText = "" Or FHtmlTips.DocumentText = "<HTML></HTML>" Then FHtmlTips.DocumentText = eGetTips("")

            Case "FTabHelp"
                FTInfo.Text = Functions.Lng("MAI00122")
                fMainLoadHelp()
        End Select

        Main.App.AppRedyUserAction = True
    End Sub
    ''' <summary>
    ''' Clears the flag during the reload so events raised by the reload itself are ignored, then
    ''' sets it again.
    ''' </summary>
    Private Sub FStrom2_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles FStrom2.AfterSelect
        If Main.App.AppReady = True And Main.App.AppRedyUserAction = True Then
            Main.App.AppRedyUserAction = False
            NodeSelectRecipeMenu(True, False)
            Main.App.AppRedyUserAction = True
        End If
    End Sub
    ''' <summary>
    ''' Passes the checked node so NodeSelectRecipe can use it in CheckNodes; the quick search is
    ''' saved here.
    ''' </summary>
    Private Sub FStrom_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles FStrom.AfterCheck
        If Main.App.AppReady = True And Main.App.AppRedyUserAction = True Then
            NodeSelectRecipe(True, True, e.Node)
        End If
    End Sub
    ''' <summary>
    ''' Clears AppRedyUserAction and does not set it again. Later tree events are ignored until it
    ''' is set True elsewhere, as in TabControl1_SelectedIndexChanged or fMainShowRecipes.
    ''' </summary>
    Private Sub FStrom_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles FStrom.AfterSelect
        If Main.App.AppReady = True And Main.App.AppRedyUserAction = True Then
            Main.App.AppRedyUserAction = False
            NodeSelectRecipe(True, False, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Checked nodes take precedence. When CheckNodes returns True, NodeName becomes the constraint
    ''' with the second argument True. Otherwise the selected node's Tag decides: none or
    ''' AllCategory give the defaults, while a "C.R" or "A.r" prefix uses the Tag. An unmatched Tag
    ''' loads nothing.
    ''' </summary>
    Public Sub NodeSelectRecipe(ByVal RunNode As Boolean, ByVal SaveQuickSearch As Boolean, Optional ByVal mCheckUncheckNode As TreeNode = Nothing)
        Dim NodeName As String = ""
        Dim mText As String
        If Main.App.AppReady = True Then
            mText = FTInfo.Text
            Main.NoAutoChangePreview = True
            If RunNode = True Then
                If CheckNodes(FStrom, NodeName, mCheckUncheckNode, False) = True Then
                    ChangeDefaultConstraints(NodeName, True, SaveQuickSearch, FTHledejText)
                    LoadRecipesToGridQuick(Main.App.DefaultRazeni & " " & Main.App.DefaultRazeniSmer, _
                       Main.MyOmezeni, _
                       Main.App.QuickOmezeni2, _
                       Main.App.ZakazaneSurovinySQL, _
                       "", FTInfo, "")
                ElseIf FStrom.SelectedNode Is Nothing Then
                    ChangeDefaultConstraints("", False, SaveQuickSearch, FTHledejText)
                    LoadRecipesToGridQuick(Main.App.DefaultRazeni & " " & Main.App.DefaultRazeniSmer, _
                    Main.MyOmezeni, _
                    Main.App.QuickOmezeni2, _
                    Main.App.ZakazaneSurovinySQL, _
                    "", FTInfo, "")
                ElseIf Strings.Left(FStrom.SelectedNode.Tag, 3) = "C.R" Or Strings.Left(FStrom.SelectedNode.Tag, 3) = "A.r" Then
                    ChangeDefaultConstraints(FStrom.SelectedNode.Tag, False, SaveQuickSearch, FTHledejText)
                    LoadRecipesToGridQuick(Main.App.DefaultRazeni & " " & Main.App.DefaultRazeniSmer, _
                   Main.MyOmezeni, _
                   Main.App.QuickOmezeni2, Main.App.ZakazaneSurovinySQL, "", FTInfo, "")
                ElseIf FStrom.SelectedNode.Tag = "AllCategory" Then
                    ChangeDefaultConstraints("", False, SaveQuickSearch, FTHledejText)
                    LoadRecipesToGridQuick(Main.App.DefaultRazeni & " " & Main.App.DefaultRazeniSmer, _
                    Main.MyOmezeni, _
                         Main.App.QuickOmezeni2, Main.App.ZakazaneSurovinySQL, "", FTInfo, "")
                ElseIf FStrom.SelectedNode.Tag = "LastSearch" Then
                    ' LastSearch passes MyOmezeni as the third argument with an empty second one,
                    ' and does not call ChangeDefaultConstraints.
                    LoadRecipesToGridQuick(Main.App.DefaultRazeni & " " & Main.App.DefaultRazeniSmer, _
                                    "", _
                                    Main.MyOmezeni, _
                                    "", _
                                    "", FTInfo, "")
                End If
            Else
                ChangeDefaultConstraints("", False, SaveQuickSearch, FTHledejText)
                LoadRecipesToGridQuick(Main.App.DefaultRazeni & " " & Main.App.DefaultRazeniSmer, _
                Main.MyOmezeni, _
                Main.App.QuickOmezeni2, Main.App.ZakazaneSurovinySQL, "", FTInfo, "")
            End If
            Main.NoAutoChangePreview = False
        End If
    End Sub
    ''' <summary>
    ''' Menu counterpart without CheckNodes. The "c.r" prefix is matched in any case, "A.r" only
    ''' exactly, and LastSearch uses DefaultOmezeni2 as its constraint.
    ''' </summary>
    Public Sub NodeSelectRecipeMenu(ByVal RunNode As Boolean, ByVal SaveQuickSearch As Boolean)
        Dim mText As String
        If Main.App.AppReady = True Then
            mText = FTInfo.Text
            Main.NoAutoChangePreview = True
            If RunNode = True Then
                If FStrom2.SelectedNode Is Nothing Then
                    ' Here SaveQuickSearch is passed straight on as the second argument of
                    ' ChangeDefaultConstraintsMenu.
                    ChangeDefaultConstraintsMenu("", SaveQuickSearch, FTHledejText2)
                    LoadRecipeMenuToGridQuick(Main.App.DefaultRazeni2 & " " & Main.App.DefaultRazeniSmer2, _
                    Main.MyOmezeni, _
                    Main.App.QuickOmezeniMenu2, _
                    Main.App.ZakazaneSurovinySQL, _
                    "", _
                    FTInfo, _
                    "")
                ElseIf LCase(Strings.Left(FStrom2.SelectedNode.Tag, 3)) = "c.r" Or Strings.Left(FStrom2.SelectedNode.Tag, 3) = "A.r" Then
                    ChangeDefaultConstraintsMenu(FStrom2.SelectedNode.Tag, SaveQuickSearch, FTHledejText2)
                    LoadRecipeMenuToGridQuick(Main.App.DefaultRazeni2 & " " & Main.App.DefaultRazeniSmer2, _
                      Main.MyOmezeni, _
                          Main.App.QuickOmezeniMenu2, Main.App.ZakazaneSurovinySQL, _
                          "", _
                          FTInfo, _
                          "")
                ElseIf FStrom2.SelectedNode.Tag = "AllCategory" Then
                    ChangeDefaultConstraintsMenu("", SaveQuickSearch, FTHledejText2)
                    LoadRecipeMenuToGridQuick(Main.App.DefaultRazeni2 & " " & Main.App.DefaultRazeniSmer2, _
                    Main.MyOmezeni, _
                    Main.App.QuickOmezeniMenu2, Main.App.ZakazaneSurovinySQL, "", FTInfo, "")
                ElseIf FStrom2.SelectedNode.Tag = "LastSearch" Then
                    LoadRecipeMenuToGridQuick(Main.App.DefaultRazeni2 & " " & Main.App.DefaultRazeniSmer2, _
                                              "", _
                                              Main.App.DefaultOmezeni2, _
                                              "", _
                                              "", _
                                              FTInfo, _
                                              "")
                End If
            Else
                ChangeDefaultConstraintsMenu("", SaveQuickSearch, FTHledejText2)
                LoadRecipeMenuToGridQuick(Main.App.DefaultRazeni2 & " " & Main.App.DefaultRazeniSmer2, _
                Main.MyOmezeni, _
                Main.App.QuickOmezeniMenu2, Main.App.ZakazaneSurovinySQL, "", FTInfo, "")
            End If
            Main.NoAutoChangePreview = False
        End If
    End Sub
#End Region

End Class
