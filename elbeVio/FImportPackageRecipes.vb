' Runs a wizard on TabControl1 that uploads the user's recipes and lists recipe packs in GridList
' for the user to tick. For an unpaid user it prices the selection, then downloads and imports the
' ticked packs, or imports packs already waiting in the NewRecipes folder, and shows the import
' counts. TabControl1_Select is the one step that switches tabs and sets the buttons; on tabs 2, 3
' and 8 it also starts fWorkerForm with mWorkType set to that tab. RunWorkerCompleted then moves
' on by itself, so tabs 2, 3 and 4 follow each other, and so do 8 and 9, without user action.
' While a job runs, TimerEnablad copies progress from the shared mBackbround variables into the
' form until mEnableForm turns True.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FImportPackageRecipes
    Inherits System.Windows.Forms.Form

    ' True after Back: the worker then neither uploads nor reloads the pack list again, and the
    ' list keeps the user's selection.
    Private NoRefresFromBack As Boolean
    ' True while code fills or switches GridList, so checkbox changes do not recount the packs.
    Private NoValidate As Boolean
    ' Pack credit of an unpaid user (eLastView); one unit counts as 10 in prices.
    Private BuyCredit As Integer
    ' The tab index that started the background worker: 2 upload, 3 pack list, 8 download and import.
    Private mWorkType As Integer

    Private Sub FImportPackageRecipes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each opening starts as a fresh run, so the upload and the pack list load take place at
        ' the start.
        NoRefresFromBack = False

        ' Only an unpaid user reads a stored credit; a paid user keeps BuyCredit at 0, so every
        ' price term BuyCredit * 10 is 0 for them.
        If PaidUpdateRecipes() = False Then
            BuyCredit = mCIntPlus(Trim(mNKDeCode(NactiNastaveni("eLastView", "qkl29WhUg0a="))))
        End If

        ' With this window title the tab headers shrink to one pixel high, so pages change only
        ' through Next, Back and the code.
        If Text = "_Aktualizace dat" Then
            TabControl1.ItemSize = New System.Drawing.Size(0, 1)
            LokalForm(Me)
        End If

        Label37.Text = Lng("IMR00187") & ": 0"
        Label69.Visible = False

        ' Label38, the price line, is visible only for an unpaid user; GridNextButtonValidated,
        ' TabControl1_Select and RunWorkerCompleted test its Visible value to tell paid from
        ' unpaid.
        If PaidUpdateRecipes() = False Then
            Label38.Visible = True
            TableLayoutPanel3.RowStyles(3).Height = 25
            TableLayoutPanel6.RowStyles(1).Height = 20
        Else
            Label38.Visible = False
            TableLayoutPanel3.RowStyles(3).Height = 25
            TableLayoutPanel6.RowStyles(1).SizeType = SizeType.Absolute
            TableLayoutPanel6.RowStyles(1).Height = 0
            Label38.Text = Lng("IMR00181") & ": " & (BuyCredit * 10) & ", " & Lng("IMR00182") & ": 0 " & LCase(Lng("IMR00175")) & " ( " & GetPriceActualization("CZK") & " Kč / " & GetPriceActualization("EUR") & " EUR )"
        End If

        ' External start: the packs already lie in NewRecipes, so the upload and list load are
        ' skipped and the grid is filled from the folder at tab 4, with NoValidate cleared so
        ' ticks recount. mEndProgresBar is set here because RunWorkerCompleted hides it and tab 2,
        ' which normally sets it, is not visited.
        If IsExternalRuning.Checked = True Then
            mEndProgresBar = ProgressBar1
            FImportFromDirectory.Checked = True
            SelectDownloadedPackages()
            TabControl1_Select(4)
            NoValidate = False
            GridNextButtonValidated()
            Back_Button.Enabled = False
        Else
            FImportFromDirectory.Checked = False

            ' Without a connection the agreement question is skipped and tab 2 starts at once.
            If IsConnectNet() = False Then
                TabControl1_Select(2)
            Else
                ' The agreement is asked until the user answers Yes once; No closes the form
                ' before any upload starts.
                If NactiNastaveni("eAgreedExportECF", "False") <> "True" Then
                    If MessageBox.Show(Lng("IMR00101") & "." & vbNewLine & vbNewLine & Lng("IMR00102") & "." & vbNewLine & vbNewLine & Lng("IMR00105") & ". " & Lng("IMR00104") & "." & vbNewLine & vbNewLine & Lng("IMR00103") & "?", Lng("IMR00001"), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                        UlozNastaveni("eAgreedExportECF", "True")
                        TabControl1_Select(2)
                    Else
                        Me.Close()
                    End If
                Else
                    TabControl1_Select(2)
                End If
            End If
        End If

        SendGAnalytics("FImportPackageRecipes", "Load", "", "", "")

        ' Any language other than Czech gets the other buy image.
        If LCase(App.Language) <> "czech" Then
            PictureBox11.Image = My.Resources.FActivate_BuyAct_SK
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

    Private Sub Next_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Next_Button.Click
        NoRefresFromBack = False
        ' Moves only while a later tab exists; tabs 5 and 6 jump to 8, so tab 5 goes to 8 and
        ' skips 6 and 7, while tab 4 goes to 5.
        If TabControl1.TabCount - 1 > TabControl1.SelectedIndex Then
            If TabControl1.SelectedIndex = 5 Or TabControl1.SelectedIndex = 6 Then
                TabControl1_Select(8)
            Else
                TabControl1_Select(TabControl1.SelectedIndex + 1)
            End If

        End If
    End Sub

    Private Sub Back_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Back_Button.Click
        ' Back from tab 4 or 5 reselects tab 3, which starts the worker again; with this flag True
        ' DoWork does nothing, and RunWorkerCompleted returns to tab 4 without reloading the list.
        ' Back from 6 or 7 returns to 5, the price summary.
        NoRefresFromBack = True
        If TabControl1.SelectedIndex < 6 Then
            TabControl1_Select(3)
        Else
            TabControl1_Select(5)
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Selecting tab 2 first starts the upload job when the worker is idle, before the main
        ' browser opens the pack page and this form closes.
        TabControl1_Select(2)
        FMain.FHtmlWww.Navigate("http://www.recipe-packs.example/packs")
        Me.Close()
    End Sub

    Private Sub GridList_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridList.CellValidated
    End Sub

    Private Sub GridList_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridList.KeyUp
        ' Space with no modifier toggles the tick in column 1. FSelectCellGrid returns "-1" when
        ' nothing is selected, otherwise two numbers split at a comma; the first one is used as
        ' the row index.
        If e.KeyCode = Keys.Space And e.Alt = False And e.Control = False And e.Shift = False Then

            Dim mSelCell As String = FSelectCellGrid(GridList)

            If mSelCell <> "-1" Then
                Dim mATemp() As String = Split(mSelCell, ",")
                Dim mCol, mRow As Integer
                mCol = CInt(mATemp(0))
                mRow = CInt(mATemp(1))

                If mCol > -1 Then
                    If GridList.Item(1, mCol).Value = True Then
                        GridList.Item(1, mCol).Value = False
                    Else
                        GridList.Item(1, mCol).Value = True
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Counts ticked rows in column 1, shows the count in Label37 and enables Next only when at
    ''' least one pack is ticked; for an unpaid user it also prices the selection.
    ''' </summary>
    Public Sub GridNextButtonValidated()
        Dim mRowCheck As Integer = 0
        Dim mBtnEnabled As Boolean = False
        Dim cislo As Integer
        Dim kod, name, price, currency As String
        For cislo = 0 To GridList.RowCount - 1 Step 1
            If GridList.Item(1, cislo).Value = True Then
                mBtnEnabled = True
                mRowCheck = mRowCheck + 1
            End If
        Next

        Label37.Text = Lng("IMR00187") & ": " & mRowCheck

        If Label38.Visible = True Then
            ' The cap is 10 packs plus the credit. With BuyCredit 2, ticking 13 packs shows the
            ' IMR00171 text and stores 0 in FSelectPacksText; 5 packs store 5 and send 5*10 - 2*10
            ' = 30 to GetSMSPrice.
            If mRowCheck > 10 + BuyCredit Then
                Label38.Text = Lng("IMR00171") & " ( " & GetPriceActualization("CZK") & " Kč / " & GetPriceActualization("EUR") & " EUR )"
                FSelectPacksText.Text = "0"
            Else

                kod = ""
                ' The loop counter cislo is reused here to receive the price from GetSMSPrice.
                cislo = 0
                currency = ""
                GetSMSPrice(mRowCheck * 10 - (BuyCredit * 10), kod, cislo, currency)

                ' FSelectPacksText carries the pack count on to tabs 5 and 6, which price it
                ' again.
                FSelectPacksText.Text = "" & mRowCheck

                Label38.Text = Lng("IMR00181") & ": " & (BuyCredit * 10) & " Kč, " & Lng("IMR00182") & ": " & cislo & " " & currency & " " & LCase(Lng("IMR00175")) & " ( " & GetPriceActualization("CZK") & " Kč / " & GetPriceActualization("EUR") & " EUR )"
            End If
        End If

        ' Enabled is written only when the wanted state differs.
        If mBtnEnabled <> Next_Button.Enabled Then
            Next_Button.Enabled = mBtnEnabled
        End If

    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' The subscription page opens in FWebForm only while App.OnlineRunning is True; otherwise
        ' a warning is shown.
        If App.OnlineRunning = True Then
            With FWebForm
                .Label_Title.Text = ""
                .WeBrowserFRM.Navigate("http://www.recipe-packs.example/subscriptioninfo.php?" & WWWNoNullParameter("ekid=", App.Ekucharka_ID))
                .ShowDialog()
            End With
        Else
            MsgBox(Lng("ERR00033") & "!" & vbNewLine & Lng("ERR00034") & ".", MsgBoxStyle.Exclamation, Lng("ERR00015"))
        End If
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' This form is closed before the activation dialog is shown modally.
        Me.Close()
        FActivate.ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs on the UI thread while a job is busy. Only the download and import job (mWorkType 8)
    ''' reports progress through the shared mBackbround variables, and the timer stops itself once
    ''' mEnableForm turns True.
    ''' </summary>
    Private Sub TimerEnablad_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerEnablad.Tick
        If mEnableForm = True Then
            TimerEnablad.Enabled = False
        Else
            If mWorkType = 8 Then
                ProgressBar3.Maximum = mCInt(CStr(mBackbroundValue2))

                ' Value is set only when it does not exceed the new Maximum, since a ProgressBar
                ' throws for a Value above Maximum; with Maximum 4 and a reported 6 the old Value
                ' stays.
                If mBackbroundValue2 >= mBackbroundValue1 Then
                    ProgressBar3.Value = mCInt(CStr(mBackbroundValue1))
                End If

                If mBackbroundLabelText Is Nothing = False Then
                    mBackbroundLabel.Text = mBackbroundLabelText
                End If

                If mBackbroundLabel2Text Is Nothing = False Then
                    mBackbroundLabel2.Text = mBackbroundLabel2Text
                End If

            End If
        End If

    End Sub

    Private Sub fWorkerForm_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles fWorkerForm.DoWork
        ' The job is picked by mWorkType, which TabControl1_Select sets to the starting tab just
        ' before RunWorkerAsync.
        Select Case mWorkType
            Case 2 'upload
                ' Skipped after Back, so recipes are not sent a second time.
                If NoRefresFromBack = False Then
                    mEnableForm = False
                    SendRecipe()
                End If
            Case 3
                If NoRefresFromBack = False Then
                    ' NoValidate stays True while the list is refilled, so filling checkbox cells
                    ' does not recount per row; RunWorkerCompleted clears it.
                    NoValidate = True
                    mCheckPackRecipes(0, 0, GridList, True)
                End If
            Case 8
                ' Download path: the names of the ticked packs come from column 2.
                If FImportFromDirectory.Checked = False Then
                    Dim mPacket As Integer = 0
                    Dim mArray(0) As String

                    ' The array grows one slot per ticked row, so 3 ticked packs fill indexes 0 to
                    ' 2. An unticked pack whose file is already in NewRecipes has that file
                    ' deleted.
                    For a As Integer = 0 To GridList.RowCount - 1 Step 1
                        If GridList.Item(1, a).Value = True Then
                            ReDim Preserve mArray(mPacket)
                            mArray(mPacket) = GridList.Item(2, a).Value
                            mPacket = mPacket + 1
                        Else
                            If IO.File.Exists(App.PathApplicationData & "\NewRecipes\" & GridList.Item(2, a).Value) = True Then
                                DeleteFile(App.PathApplicationData & "\NewRecipes\" & GridList.Item(2, a).Value)
                            End If
                        End If
                    Next

                    ' With nothing ticked no download runs; mGlobCount -1 tells tab 9 to show the
                    ' nothing-imported text.
                    If mPacket = 0 Then
                        mGlobCount = -1
                        mEnableForm = True
                    Else
                        mEnableForm = False
                        DownloadRecipes(mArray)
                    End If
                Else
                    ' Folder path: every counter starts at zero because RunWorkerCompleted shows
                    ' them after eImportPackage has run with them.
                    mEnableForm = False

                    mpErrorRecipes = 0
                    mpOkRecipes = 0
                    mpOkMenu = 0
                    mpChangeRecipes = 0
                    mpChangeMenu = 0
                    mpNoChangeRecipes = 0
                    mpNoChangeMenu = 0
                    mpErrorPasswordRecipes = 0
                    mpErrorNoAccessPackRecipes = 0
                    mpErrorPackRecipe = 0
                    mpDuplicityRecipes = 0
                    mpDuplicityMenu = 0
                    mpDuplicityPack = 0
                    mDeleteRecipePack = 0
                    mpImportedNutrition = 0
                    mpChangeNutrition = 0
                    mpImportedTip = 0

                    eImportPackage(mpChangeRecipes, mpOkRecipes, mpNoChangeRecipes, mpErrorRecipes, mpErrorPasswordRecipes, mpErrorNoAccessPackRecipes, mpErrorPackRecipe, mpDuplicityRecipes, mpDuplicityPack, mDeleteRecipePack, mpOkMenu, mpChangeMenu, mpNoChangeMenu, mpDuplicityMenu, mpImportedNutrition, mpChangeNutrition, mpImportedTip)
                End If

        End Select
    End Sub

    Private Sub fWorkerForm_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles fWorkerForm.RunWorkerCompleted
        ' Runs after every job and picks the next tab from the tab still selected, which is the
        ' one that started the job.
        mEnableForm = True


        TimerEnablad.Enabled = False
        Cancel_Button.Enabled = True
        Back_Button.Enabled = True
        Next_Button.Enabled = True
        mEndProgresBar.Visible = False

        ' Upload done: tab 3 follows at once and starts the list job.
        If TabControl1.SelectedIndex = 2 Then
            TabControl1_Select(3)
            Back_Button.Enabled = False
        ElseIf TabControl1.SelectedIndex = 3 Then
            ' List done: the grid shows on tab 4. On a fresh load an unpaid user starts with
            ' nothing ticked, downloaded packs are hidden, and column 7 is refreshed from
            ' DownloadedPacks; after Back none of this runs.
            TabControl1_Select(4)
            If NoRefresFromBack = False Then
                If Label38.Visible = True Then
                    UnSelectAll()
                End If

                ToolStripButton3.Checked = True
                GridShowHide()
                SelectDownloadedPackages()
            End If
            Back_Button.Enabled = False
            ' Clearing NoValidate turns recounting on for the user's own ticks; SelectAll then
            ' ticks the visible rows and recounts.
            NoValidate = False
            GridNextButtonValidated()
            SelectAll()
        ElseIf TabControl1.SelectedIndex = 5 Then
            TabControl1_Select(6)
        ElseIf TabControl1.SelectedIndex = 8 Then
            FLPocNeimport.Text = "" & mpErrorRecipes
            Label17.Text = "" & mpOkRecipes
            Label8.Text = "" & mpOkMenu
            FLPocNaimport.Text = "" & mpChangeRecipes
            Label11.Text = "" & mpChangeMenu
            Label30.Text = "" & mpNoChangeRecipes
            Label27.Text = "" & mpNoChangeMenu
            Label20.Text = "" & mpErrorPackRecipe
            Label22.Text = "" & mpDuplicityRecipes
            Label25.Text = "" & mpDuplicityMenu
            Label28.Text = "" & mpDuplicityPack
            Label34.Text = "" & mpImportedNutrition
            Label35.Text = "" & mpChangeNutrition
            Label36.Text = "" & mpImportedTip

            If mpErrorPackRecipe = 0 And mpErrorRecipes = 0 Then
                PictureBox4.Image = My.Resources.ok48
            Else
                PictureBox4.Image = My.Resources.critical48
            End If

            TabControl1_Select(9)
        End If


    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        SelectAll()
    End Sub

    ''' <summary>
    ''' Ticks only visible rows, so with the filter on, downloaded packs stay unticked. Each tick
    ''' recounts through CellValueChanged unless NoValidate is set, and the last call recounts once
    ''' more.
    ''' </summary>
    Private Sub SelectAll()
        For cislo As Integer = 0 To GridList.RowCount - 1 Step 1
            If GridList.Rows(cislo).Visible = True Then
                GridList.Item(1, cislo).Value = True
            End If
        Next

        GridNextButtonValidated()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        UnSelectAll()
    End Sub

    ''' <summary>
    ''' Unticks every row, hidden ones too.
    ''' </summary>
    Private Sub UnSelectAll()
        For cislo As Integer = 0 To GridList.RowCount - 1 Step 1
            GridList.Item(1, cislo).Value = False
        Next

        GridNextButtonValidated()
    End Sub

    Private Sub TabControl1_Select(ByVal mIndex As Integer)
        ' NoValidate is set first so grid changes made during the switch do not recount; only
        ' RunWorkerCompleted at tab 3 and the external Load path clear it again.
        NoValidate = True
        TabControl1.SelectedIndex = mIndex

        FTipsImage.Visible = False
        FTipText.Visible = False

        ' And binds tighter than Or, so Next reads GLO00018 from tab 4 on for a paid user and from
        ' tab 6 on for an unpaid one; elsewhere its text comes from the key in its Tag.
        If TabControl1.SelectedIndex > 3 And Label38.Visible = False Or TabControl1.SelectedIndex > 5 And Label38.Visible = True Then
            Next_Button.Text = Lng("GLO00018")
        Else
            Next_Button.Text = Lng(Next_Button.Tag)
        End If

        If TabControl1.SelectedIndex = 1 Then
            Label_Title.Text = Lng("IMR00134")
            Label_Title.Refresh()

            Next_Button.Enabled = False
            Back_Button.Enabled = False
        ElseIf TabControl1.SelectedIndex = 2 Then
            Label_Title.Text = Lng("IMR00005")
            Label_Title.Refresh()

            Cancel_Button.Enabled = False
            Back_Button.Enabled = False
            Next_Button.Enabled = False

            mEndLabel = Label2
            mEndProgresBar = ProgressBar1

            mEndProgresBar.Visible = True
            mGlobCount = 0

            ' A busy worker is not started twice; the page shows IMR00154 and IMR00155 and leaves
            ' only Cancel on.
            If fWorkerForm.IsBusy = True Then
                Cancel_Button.Enabled = True
                Next_Button.Enabled = False
                mEndLabel.Text = Lng("IMR00154") & "!" & vbNewLine & Lng("IMR00155") & "."
                mEndProgresBar.Visible = False
            Else
                mWorkType = TabControl1.SelectedIndex
                TimerEnablad.Enabled = True
                fWorkerForm.RunWorkerAsync()
            End If
        ElseIf TabControl1.SelectedIndex = 3 Then
            Cancel_Button.Enabled = False
            Next_Button.Enabled = False
            Label_Title.Text = Lng("IMR00006")
            Label_Title.Refresh()

            If fWorkerForm.IsBusy = False Then
                mWorkType = TabControl1.SelectedIndex
                fWorkerForm.RunWorkerAsync()
            End If

            Cancel_Button.Enabled = True
            Back_Button.Enabled = False
            Next_Button.Enabled = True

            ToolStripButton3.Checked = True
            GridShowHide()
        ElseIf TabControl1.SelectedIndex = 5 Then
            Label_Title.Text = Lng("IMR00013")
            Label_Title.Refresh()

            ' A paid user skips the price pages and goes straight to the download on tab 8.
            If PaidUpdateRecipes() = True Then
                TabControl1_Select(8)
            Else
                Dim mKodST As String = ""
                Dim mCenaST As Integer = 0
                Dim mCurrencyST As String = ""

                ' With 5 packs and BuyCredit 2, Label45 shows 50, Label46 shows 20 and GetSMSPrice
                ' gets 30; a returned price of 0 turns Button_BuyCredit off.
                GetSMSPrice(mCIntPlus(FSelectPacksText.Text) * 10 - (BuyCredit * 10), mKodST, mCenaST, mCurrencyST)

                Label44.Text = FSelectPacksText.Text
                Label45.Text = FSelectPacksText.Text * 10
                Label48.Text = mCurrencyST
                Label49.Text = mCurrencyST
                Label50.Text = mCurrencyST

                Label46.Text = (BuyCredit * 10)
                Label47.Text = mCenaST

                Label67.Text = mCenaST & " " & mCurrencyST
                Label68.Text = GetPriceActualization("CZK") & " Kč ( " & GetPriceActualization("EUR") & " EUR ) " & LCase(Lng("IMR00192"))

                Cancel_Button.Enabled = True
                Back_Button.Enabled = True
                Next_Button.Enabled = False

                Button_BuyCredit.Enabled = Not (mCenaST = 0)

                Label24.Text = Lng("IMR00189")

                Label26.Text = Lng("ACT00041") + ": " + GetSumCountRecipesInPacks()
            End If

        ElseIf TabControl1.SelectedIndex = 6 Then
            Label_Title.Text = Lng("IMR00014")
            Label_Title.Refresh()

            Dim mKodST As String = ""
            Dim mCenaST As Integer = 0
            Dim mCurrencyST As String = ""

            GetSMSPrice(mCIntPlus(FSelectPacksText.Text) * 10 - (BuyCredit * 10), mKodST, mCenaST, mCurrencyST)

            Label63.Text = (BuyCredit * 10)
            Label64.Text = mCenaST
            Label65.Text = mCurrencyST
            Label66.Text = mCurrencyST
            Label56.Text = mKodST

            Label57.Text = ReplacedString(Lng("IMR00176"), "#PRICE#", mCenaST)

        ElseIf TabControl1.SelectedIndex = 7 Then
            Label_Title.Text = Lng("IMR00015")
            Label_Title.Refresh()

            FWebBuy.Navigate("http://www.recipe-packs.example/buy.php?" & WWWNoNullParameter("ekid=", App.Ekucharka_ID) & WWWNoNullParameter("&email=", App.EmailAdresa) & WWWNoNullParameter("&name_user=", App.NazevUzivatele))
            Cancel_Button.Enabled = True
            Back_Button.Enabled = True
            Next_Button.Enabled = False
        ElseIf TabControl1.SelectedIndex = 8 Then
            Cancel_Button.Enabled = False
            Back_Button.Enabled = False
            Next_Button.Enabled = False
            Label_Title.Text = Lng("IMR00007")

            mBackbroundLabel = Label13
            mBackbroundLabel2 = Label_InfoDownloading

            mBackbroundLabel2.Visible = True
            mBackbroundLabelText = Lng("IMR00111") & "..."
            Label13.Text = mBackbroundLabelText

            mBackbroundLabel2Text = ""
            mBackbroundValue2 = 0
            mBackbroundValue1 = 0

            mEndProgresBar.Visible = True

            If fWorkerForm.IsBusy = True Then
                Cancel_Button.Enabled = True
                Back_Button.Enabled = False
                Next_Button.Enabled = False
                mBackbroundLabel.Text = Lng("IMR00154") & "!" & vbNewLine & Lng("IMR00155") & "."
                mBackbroundLabel2.Visible = False
                mEndProgresBar.Visible = False
            Else
                mWorkType = TabControl1.SelectedIndex
                TimerEnablad.Enabled = True
                fWorkerForm.RunWorkerAsync()
            End If

        ElseIf TabControl1.SelectedIndex = 9 Then
            Label_Title.Text = Lng("IMR00122")
            If mGlobCount = -1 Then
                mBackbroundLabel.Text = Lng("IMR00012") & "." & vbNewLine & Lng("IMR00131") & "."
            Else
                mBackbroundLabel.Text = Lng("IMR00122") & "."
            End If
            Back_Button.Enabled = False
            Next_Button.Enabled = False
            mBackbroundValue2 = 0
            mBackbroundValue1 = 0

            Label17.Text = "" & mpOkRecipes
            FLPocNaimport.Text = "" & mpChangeRecipes
            FLPocNeimport.Text = "" & mpErrorRecipes

            Label20.Text = "" & mpErrorPackRecipe

            Label22.Text = "" & mpDuplicityRecipes
            Label30.Text = "" & mpNoChangeRecipes
            Label28.Text = "" & mpDuplicityPack

            ' Afterwards every recipe with RSENDING 1 gets RSENDINGPICTURE 1.
            ExecuteSQL("UPDATE Recipe SET RSENDINGPICTURE = 1 WHERE RSENDING = 1", False)
        End If
    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        If App.OnlineRunning = True Then
            With FWebForm
                .Label_Title.Text = ""
                .WeBrowserFRM.Navigate("http://www.recipe-packs.example/buy.php?" & WWWNoNullParameter("ekid=", App.Ekucharka_ID) & WWWNoNullParameter("&email=", App.EmailAdresa) & WWWNoNullParameter("&name_user=", App.NazevUzivatele))
                .ShowDialog()
            End With
        Else
            MsgBox(Lng("ERR00033") & "!" & vbNewLine & Lng("ERR00034") & ".", MsgBoxStyle.Exclamation, Lng("ERR00015"))
        End If
    End Sub

    Private Sub GridList_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridList.CellValueChanged
        ' Only changes made by the user recount; code that fills the grid sets NoValidate first.
        If NoValidate = False Then
            ' Under Mono an EndEdit here sets the cell's value again, which raises this event
            ' again, without end; the value is already set there.
            If Type.GetType("Mono.Runtime") Is Nothing Then GridList.EndEdit()
            GridNextButtonValidated()
        End If
    End Sub

    Private Sub GridList_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridList.CellContentClick
        ' EndEdit commits a checkbox click at once, so CellValueChanged fires on the click rather
        ' than when the cell is left.
        GridList.EndEdit()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        GridShowHide()
    End Sub

    ''' <summary>
    ''' While ToolStripButton3 is checked, the rows of packs already downloaded (column _Downloaded
    ''' False) are hidden and unticked, so they are neither counted nor downloaded; unchecked shows
    ''' every row.
    ''' </summary>
    Private Sub GridShowHide()
        For cislo As Integer = 0 To GridList.RowCount - 1 Step 1
            ' A row stays visible when the filter is off or when column 7 is True.
            GridList.Rows(cislo).Visible = Not (ToolStripButton3.Checked = True And GridList.Item(7, cislo).Value = False)
            If GridList.Rows(cislo).Visible = False Then GridList.Item(1, cislo).Value = False
        Next
    End Sub

    ''' <summary>
    ''' Marks the packs already recorded in DownloadedPacks: column _Downloaded (7) is True for a
    ''' pack not yet downloaded, as mCheckPackRecipes fills it, and a downloaded pack is unticked.
    ''' When importing from the folder, the list is first filled with the packs waiting in
    ''' NewRecipes, ticked, since eImportPackage imports all of them.
    ''' </summary>
    Private Sub SelectDownloadedPackages()
        If FImportFromDirectory.Checked = True Then
            GridList.Rows.Clear()
            ' Each added row takes the file name in column 0 and a tick in column 1. Column 2 gets
            ' mFileSuck's result, the value the query below and the download use as the pack name.
            For Each mFile As String In IO.Directory.GetFiles(App.PathApplicationData & "\NewRecipes", "*.ecf")
                GridList.Rows.Add(IO.Path.GetFileNameWithoutExtension(mFile), True, mFileSuck(mFile))
            Next
        End If

        If OpenSQLConnection("") = True Then
            ' One parameterised command serves every row, and only the parameter value changes;
            ' without an open connection column 7 keeps its values.
            Dim mCommand As New FirebirdSql.Data.FirebirdClient.FbCommand("SELECT COUNT(*) FROM DownloadedPacks WHERE rName = @rName", Firebird.myConnection)
            mCommand.Parameters.Add("@rName", FirebirdSql.Data.FirebirdClient.FbDbType.VarChar)
            For cislo As Integer = 0 To GridList.RowCount - 1 Step 1
                mCommand.Parameters(0).Value = CStr(GridList.Item(2, cislo).Value)
                GridList.Item(7, cislo).Value = (CInt(mCommand.ExecuteScalar()) = 0)
                If GridList.Item(7, cislo).Value = False Then GridList.Item(1, cislo).Value = False
            Next
            mCommand.Dispose()
        End If
    End Sub
End Class
