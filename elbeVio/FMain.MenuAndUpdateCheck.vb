' Handles the main form's recipe grid events, its help and web browser tabs, its menu commands and
' a background check for updates. The grid handlers keep three things in step with the grid: the
' favourite check mark in the context menu, the row and selection count in FTInfo, and the stored
' column widths, kept as percentages. mNavigateDocument sends an address either to the rich text
' box or to the web browser. A one-shot timer starts FMainWorker, whose MainUpdate fills the
' shared MainInfo array off the UI thread; when the worker completes, mCreateInfoFrame turns that
' array into HTML for the info panel, or falls back to a remote page when the array holds no text.
' The statistics command fills a resource template with database counts and opens the result in
' the browser.
Imports FirebirdSql.Data.FirebirdClient
Imports System.ComponentModel
Imports System.Threading
Imports System.IO


Partial Public Class FMain
    Inherits System.Windows.Forms.Form

#Region "Button"

    ''' <summary>
    ''' Enables the recipe context menu only for rows whose ID cell is not empty, and checks the
    ''' favourite item when RFAVOURITE reads "1". It then selects the MARK cell of the clicked row.
    ''' Any exception, for instance from an out-of-range row index, is logged and not raised.
    ''' </summary>
    Private Sub FGrid_CellContextMenuStripNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellContextMenuStripNeededEventArgs) Handles FGrid.CellContextMenuStripNeeded
        Try
            If FGrid.Item(GetIndexColumn(FGrid, "ID"), e.RowIndex).Value <> "" Then
                ContextMenuStripGridRecipe.Enabled = True
                ' The row ID goes through SaveField before it is joined into the SQL text; the
                ' query returns a single value compared as a string.
                Dim mAvailableRecipe As String = SelectSQL("SELECT RFAVOURITE FROM RECIPE WHERE rID = " & SaveField(CStr(FGrid.Item(GetIndexColumn(FGrid, "ID"), e.RowIndex).Value), 0))
                If mAvailableRecipe = "1" Then
                    ToolStripMenuItem6.Checked = True
                Else
                    ToolStripMenuItem6.Checked = False
                End If
            Else
                ContextMenuStripGridRecipe.Enabled = False
            End If
            FGrid.Item(GetIndexColumn(FGrid, "MARK"), e.RowIndex).Selected = True
        Catch ex As Exception
            WriteErrorLog(ex.Message & vbNewLine & vbNewLine & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Counts the rows whose MARK cell reads "True" and writes the total, plus the selection count
    ''' when it is not zero, into FTInfo. After the For loop ends, mRowIndex equals RowCount, so it
    ''' serves as the row total. For example, 5 rows with 2 marked leave mRowIndex = 5 and add the
    ''' suffix with 2.
    ''' </summary>
    Private Sub FGrid_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles FGrid.CellValueChanged
        Try
            If NoShowSelectInformation = False Then
                Dim mSelectCount As Integer = 0
                Dim mColIndex As Integer = GetIndexColumn(FGrid, "MARK")
                Dim mRowIndex As Integer
                For mRowIndex = 0 To FGrid.RowCount - 1
                    If CStr(FGrid.Item(mColIndex, mRowIndex).Value) = "True" Then mSelectCount += 1
                Next
                If mSelectCount = 0 Then
                    FTInfo.Text = Lng("MAI00143") & " " & mRowIndex & " " & LCase(mConvertWord(FGrid.RowCount - 1, "MAI00146", "MAI00145", "MAI00144"))
                Else
                    FTInfo.Text = Lng("MAI00143") & " " & mRowIndex & " " & LCase(mConvertWord(FGrid.RowCount - 1, "MAI00146", "MAI00145", "MAI00144")) & " (" & LCase(Lng("MAI00112")) & ": " & mSelectCount & ")"
                End If
                ' Commits the cell being edited; the flag keeps the commit from coming back here.
                NoShowSelectInformation = True
                FGrid.EndEdit()
                NoShowSelectInformation = False
            End If
        Catch ex As Exception
            WriteErrorLog(ex.Message & vbNewLine & vbNewLine & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Stores each column width as a percentage of the grid width, rounded to 5 decimals. For
    ''' example, a 140 px column in a 700 px grid gives 140 / 7 = 20. Width changes made while
    ''' App.AppRedyUserAction is false are not stored.
    ''' </summary>
    Private Sub FGrid_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles FGrid.ColumnWidthChanged
        Try
            If App.AppRedyUserAction Then
                For mI = 0 To FGrid.ColumnCount - 1
                    ' The column index is used directly as the index into GridRecipeCollumn, so
                    ' that array must have at least ColumnCount entries in grid column order.
                    xGlobal.GridRecipeCollumn(mI).mWidth = Math.Round((FGrid.Columns(mI).Width / (FGrid.Width / 100)), 5)
                Next
            End If
        Catch ex As Exception
            WriteErrorLog(ex.Message & vbNewLine & vbNewLine & ex.StackTrace)
        End Try
    End Sub

#End Region

#Region "FTabHelp"

    Private Sub FHtmlHelp_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles FHtmlHelp.Navigating
        ' "elbeviosite:" is 12 characters long. Links using this scheme never load in the
        ' browser; they are cancelled and handed to mNavigateHtml.
        If Strings.Left(e.Url.AbsoluteUri, 12) = "elbeviosite:" Then
            e.Cancel = True
            mNavigateHtml(e.Url.AbsoluteUri, FHtmlHelp)
        End If
    End Sub

#End Region

#Region "FTabWww"

    Private Sub ToolStrip4_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip4.ItemClicked

    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        FHtmlWww.GoBack()
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        FHtmlWww.GoForward()
    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        FHtmlWww.Refresh()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        mNavigateDocument(FButtonWww_Address.Text)
    End Sub

    ''' <summary>
    ''' Addresses ending in .RTF or .TXT (any case) are loaded into RTFBox, .TXT as plain text and
    ''' .RTF as rich text, and then tab 1 is shown. Any other address shows tab 0 in the web
    ''' browser.
    ''' </summary>
    Public Sub mNavigateDocument(ByVal mAddress As String)
        If UCase(Strings.Right(mAddress, 4)) = ".RTF" Or UCase(Strings.Right(mAddress, 4)) = ".TXT" Then
            Try
                If UCase(Strings.Right(mAddress, 4)) = ".TXT" Then
                    RTFBox.LoadFile(mAddress, RichTextBoxStreamType.PlainText)
                Else
                    RTFBox.LoadFile(mAddress, RichTextBoxStreamType.RichText)
                End If
            Catch ex As Exception
                MsgBox(Lng("ERR00041") & ":" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical, Lng("ERR00011"))
                ' A file that fails to load leaves the selected tab unchanged, because this exits
                ' before the tab switch.
                Exit Sub
            End Try
            TabControl2.SelectedIndex = 1
        Else
            TabControl2.SelectedIndex = 0
            If LCase(Strings.Left(mAddress, 7)) = "http://" Or LCase(Strings.Left(mAddress, 3)) = "www" Or InStr(mAddress, ".") > 0 Then
                FHtmlWww.Navigate(mAddress)
            Else
                ' Maps the application language to the two-letter code used in both the hl and lr
                ' search parameters; any language other than czech or slovak maps to "en".
                Dim mLng As String = Main.App.Language
                Dim mLangName As String
                If mLng = "czech" Then
                    mLangName = "cs"
                ElseIf mLng = "slovak" Then
                    mLangName = "sk"
                Else
                    mLangName = "en"
                End If
                FHtmlWww.Navigate("http://www.google.cz/search?num=100&hl=" & mLangName & "&q=" & mGoogleConvert(mAddress) & "&lr=lang_" & mLangName)
            End If
            FHtmlWww.Focus()
        End If
    End Sub

#End Region

#Region "Menu"

    Private Sub NástrojeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NastrojeToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Restores splitter positions from the registry, with defaults of 280 or 180. A container
    ''' whose width is 0 is skipped. The first exception ends the method silently, so the containers
    ''' after it keep their current positions.
    ''' </summary>
    Public Sub SetSplitContainers()
        Try
            If SplitContainer1.Width > 0 Then SplitContainer1.SplitterDistance = GetRegistryValue("SplitWidth1", "280")
            If SplitContainer2.Width > 0 Then SplitContainer2.SplitterDistance = GetRegistryValue("SplitWidth2", "180")
            If SplitContainer3.Width > 0 Then SplitContainer3.SplitterDistance = GetRegistryValue("SplitWidth3", "280")
            If SplitContainer4.Width > 0 Then SplitContainer4.SplitterDistance = GetRegistryValue("SplitWidth4", "180")
            If SplitContainer5.Width > 0 Then
                ' A stored value of 0 for the fifth splitter means its panel is off: the toggle
                ' button is unchecked and SplitterDistance is not touched. Any other value checks
                ' the button and becomes the distance.
                Dim mPosition As Integer = GetRegistryValue("SplitWidth5", "0")
                If mPosition = 0 Then
                    ToolStripButton14.CheckState = CheckState.Unchecked
                Else
                    ToolStripButton14.CheckState = CheckState.Checked
                    SplitContainer5.SplitterDistance = mPosition
                End If
            End If
        Catch : End Try
    End Sub

    Private Sub NastveniToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NastveniToolStripMenuItem.Click
        FSettings.ShowDialog(Me)
    End Sub

    Private Sub AktualizaceReceptuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AktualizaceReceptuToolStripMenuItem.Click
        FImportPackageRecipes.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Fills the %sN% placeholders with script file URLs and localized labels, and the %vN%
    ''' placeholders with counts, then writes the page to disk and opens it. The tab is switched to
    ''' FTabWww before the page is built.
    ''' </summary>
    Private Sub StatistikaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatistikaToolStripMenuItem.Click
        Dim mBody As String = My.Resources.StatisticsBody
        Dim mVision As Integer = 0
        Dim mAllCount As Integer = 0
        Dim mEkuchCount As Integer = 0
        Dim mRating As Integer = 0
        Dim mRatingAll As Integer = 0

        TabControl1.SelectedTab = TabControl1.TabPages("FTabWww")

        mBody = ReplacedString(mBody, "%s1%", "file:///" & Main.App.Path & "\Html\jquery-1.3.1.min.js")
        mBody = ReplacedString(mBody, "%s2%", "file:///" & Main.App.Path & "\Html\highcharts.js")
        mBody = ReplacedString(mBody, "%s3%", "file:///" & Main.App.Path & "\Html\exporting.js")
        mBody = ReplacedString(mBody, "%s4%", Lng("STA00010"))
        mBody = ReplacedString(mBody, "%s5%", Lng("STA00020"))
        mBody = ReplacedString(mBody, "%s6%", Lng("STA00021"))
        mBody = ReplacedString(mBody, "%s7%", Lng("STA00022"))
        mBody = ReplacedString(mBody, "%s8%", Lng("STA00013"))
        mBody = ReplacedString(mBody, "%s9%", Lng("STA00018"))
        mBody = ReplacedString(mBody, "%s10%", Lng("STA00023"))
        mBody = ReplacedString(mBody, "%s11%", Lng("STA00024"))
        mBody = ReplacedString(mBody, "%s12%", Lng("MAI00114"))
        mBody = ReplacedString(mBody, "%s13%", Lng("EDR00018"))
        mBody = ReplacedString(mBody, "%s14%", LCase(Lng("MAI00144")))

        ' Every recipe count here filters on RISERRORRECIPE = 0, so each "other" figure (total
        ' minus subset) is taken against the same base. For example, 120 recipes with 30
        ' favourites give %v5% = 30 and %v6% = 90.
        mAllCount = SelectSQL("SELECT count(*) FROM RECIPE WHERE RISERRORRECIPE = 0")
        ' Dining menus are counted without a filter; %v4% is this total minus the user's own
        ' menus.
        mEkuchCount = SelectSQL("SELECT count(*) FROM DININGMENU")

        mBody = ReplacedString(mBody, "%v21%", mAllCount)

        'Mnou získané recepty
        mVision = SelectSQL("SELECT count(*) FROM RECIPE WHERE RISERRORRECIPE = 0 AND ROWNER_ID = " & SaveField(Main.App.Ekucharka_ID, 0))
        mBody = ReplacedString(mBody, "%v1%", mVision)
        mBody = ReplacedString(mBody, "%v2%", mAllCount - mVision)

        'Mnou získaná jídelníčku
        mVision = SelectSQL("SELECT count(*) FROM DININGMENU WHERE ROWNER_ID = " & SaveField(Main.App.Ekucharka_ID, 0))
        mBody = ReplacedString(mBody, "%v3%", mVision)
        mBody = ReplacedString(mBody, "%v4%", mEkuchCount - mVision)

        'Oblíbené recepty
        mVision = SelectSQL("SELECT count(*) FROM RECIPE WHERE RISERRORRECIPE = 0 AND RFAVOURITE = 1")
        mBody = ReplacedString(mBody, "%v5%", mVision)
        mBody = ReplacedString(mBody, "%v6%", mAllCount - mVision)

        'Ověřené recepty
        mVision = SelectSQL("SELECT count(*) FROM RECIPE WHERE RISERRORRECIPE = 0 AND RVERIFING = 1")
        mBody = ReplacedString(mBody, "%v7%", mVision)
        mBody = ReplacedString(mBody, "%v8%", mAllCount - mVision)

        'Recept s obrázkem
        mVision = SelectSQL("SELECT count(*) FROM RECIPE WHERE RISERRORRECIPE = 0 AND RISMEDIAINCLUDE = 1")
        mBody = ReplacedString(mBody, "%v9%", mVision)
        mBody = ReplacedString(mBody, "%v10%", mAllCount - mVision)

        'Kolik recept je hodnoceno
        mVision = 10
        ' mVision now serves as the placeholder counter. It starts at 10 and goes up by two each
        ' pass, so rating i fills %v(9+2i)% and difficulty i fills %v(10+2i)%. That gives v11/v12
        ' for i = 1 up to v19/v20 for i = 5, just below the %v21% total filled earlier.
        For mI = 1 To 5
            mVision += 1
            mBody = ReplacedString(mBody, "%v" & mVision & "%", SelectSQL("SELECT count(*) FROM RECIPE WHERE RISERRORRECIPE = 0 AND RRATING = " & mI))

            'Kolik recept je zařazena do obtížnosti
            mVision += 1
            mBody = ReplacedString(mBody, "%v" & mVision & "%", SelectSQL("SELECT count(*) FROM RECIPE WHERE RISERRORRECIPE = 0 AND RDIFFICULTY = " & mI))
        Next

        'Vytvoření statistického souboru
        My.Computer.FileSystem.WriteAllText(Main.App.Path & "\Html\statistic.htm", mBody, False, EncodeWin)
        ' The file was overwritten (append is False) with EncodeWin encoding, and the browser
        ' loads it by its local path, so each run replaces the previous statistics.
        FHtmlWww.Navigate(Main.App.Path & "\Html\statistic.htm")
    End Sub

    Private Sub IndexTelesneHmotnostiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndexTelesneHmotnostiToolStripMenuItem.Click
        FBMI.ShowDialog(Me)
    End Sub

    Private Sub AlkoholTestToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AlkoholTestToolStripMenuItem.Click
        FAlcoholTest.ShowDialog(Me)
    End Sub

    Private Sub HlaseniChybANametuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        OpenUrl("http://www.recipeportal.example/nazor")
    End Sub

    Private Sub SeznamNebezpecnychEcekToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SeznamNebezpecnychEcekToolStripMenuItem.Click
        FEcka.ShowDialog(Me)
    End Sub

    Private Sub MinutkaToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MinutkaToolStripMenuItem.Click
        mRunFile("melreVioTimer.exe")
    End Sub

    Private Sub HledaniReceptuToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HledaniReceptuToolStripMenuItem.Click
        ' Switches FMassCorrection into search mode by setting its two check boxes before the
        ' modal dialog opens.
        With FMassCorrection
            .FIsMenu.Checked = False
            .FIsSearch.Checked = True
            .ShowDialog(Me)
        End With
    End Sub

    Private Sub AktivaceAktualizaceReceptuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AktivaceAktualizaceReceptuToolStripMenuItem.Click
        FActivate.ShowDialog(Me)
    End Sub

    Private Sub OProgramuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OProgramuToolStripMenuItem.Click
        FSplash.ShowDialog(Me)
    End Sub


#End Region

#Region "Check Update"

    ''' <summary>
    ''' Runs on the worker thread, so MainUpdate must marshal any control access, as it does for the
    ''' logo.
    ''' </summary>
    Private Sub FMainWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles FMainWorker.DoWork
        MainUpdate()
    End Sub

    ''' <summary>
    ''' Always resets MainInfo to one empty entry. The remaining work runs only once per session,
    ''' guarded by CheckedUpdates. When online, it checks discount dates, recipe packages (entry
    ''' type 0) and a program update (entry type 1). CallendarTry and AutoActivate run even when
    ''' offline.
    ''' </summary>
    Public Sub MainUpdate()
        Dim mInfo As Integer = 0

        ' A single entry with empty text is what mCreateInfoFrame reads as "nothing to show",
        ' which is the state left when no check adds an entry.
        ReDim MainInfo(0)

        If Not CheckedUpdates Then
            CheckedUpdates = True
            Dim mCounts As Integer = 0
            Dim mImportCount As Integer
            If IsConnectNet() Then
                'Kontrola platnosti slev
                GlobalProcedurs.CheckDate()

                'Zjistí zda existují soubory s recepty k importu
                Dim mDatagrid As New DataGridView
                ' The new grid is only a scratch target for mCheckPackRecipes and is cleared
                ' before each check.
                mDatagrid.Rows.Clear()
                If mCheckPackRecipes(mCounts, mImportCount, mDatagrid, False) Then
                    mEndLabelText1 = "STATUS=NewRecipe"
                    MainInfo(mInfo).mType = 0
                    ' With fewer than two packages, the text shows only the recipe count; with
                    ' more, it shows the package count too. Both link to the
                    ' elbeviosite:OpenImportRecipePackages action.
                    If mCounts < 2 Then
                        ReDim MainInfo(mInfo)
                        MainInfo(mInfo).mText = Lng("MAI00150") & " (" & LCase(Lng("MAI00198")) & ": " & mImportCount & ") - <a href=""elbeviosite:OpenImportRecipePackages"">" & Lng("INF00006") & "</a>"
                    Else
                        MainInfo(mInfo).mText = Lng("MAI00149") & " (" & LCase(Lng("MAI00151")) & ": " & mCounts & " - " & LCase(Lng("MAI00198")) & ": " & mImportCount & ") - <a href=""elbeviosite:OpenImportRecipePackages"">" & Lng("INF00006") & "</a>"
                    End If
                    mInfo += 1
                End If

                'Zisťení aktualizace programu
                mDatagrid.Rows.Clear()
                Dim mVersion As String = ""
                Dim sPomocna As String = mCheckUpdate(mVersion)
                ' An empty result means there is no update. Otherwise the returned value becomes
                ' the target of the elbeviosite:externalopenwww- link.
                If sPomocna <> "" Then
                    ' Preserve keeps the recipe-package entry at index 0 when there is one. When
                    ' there is none, mInfo is still 0 and this entry fills the empty first slot.
                    ReDim Preserve MainInfo(mInfo)
                    ' Puts the offered version beside the running Major.Minor.Build version taken
                    ' from the assembly information.
                    MainInfo(mInfo).mText = Lng("MAI00147") & " v." & mVersion & " (" & LCase(Lng("MAI00148")) & " " & (My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build) & ") - <a href=""elbeviosite:externalopenwww-" & sPomocna & """>" & Lng("INF00007") & "</a>"
                    MainInfo(mInfo).mType = 1
                    ' The ToolStrip image may only be changed on the UI thread, so when called
                    ' from the worker the change is sent through Invoke.
                    If InvokeRequired Then Invoke(New MethodInvoker(Sub() ToolStrip_Logo.Image = My.Resources.logo2)) Else ToolStrip_Logo.Image = My.Resources.logo2
                End If
            End If
            CallendarTry()

            'Automatická aktivace
            AutoActivate(False)
        End If
    End Sub

    ''' <summary>
    ''' RunWorkerCompleted is raised on the thread that called RunWorkerAsync (here the timer's UI
    ''' thread), so mCreateInfoFrame can set controls directly.
    ''' </summary>
    Private Sub FMainWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles FMainWorker.RunWorkerCompleted
        mCreateInfoFrame()
    End Sub

    ''' <summary>
    ''' Builds an HTML page from every MainInfo entry with text. Each entry gets an icon by type: 0
    ''' and 1 a download icon, 2 a calendar icon, any other type none. The page is shown in
    ''' FHtmlInfo. Any exception is swallowed, which can leave Panel8 hidden with the old content
    ''' still in place.
    ''' </summary>
    Public Sub mCreateInfoFrame()
        Try
            Dim mText As String
            Dim mCountText As Integer = 0
            Dim mI As Integer

            ' The page declares windows-1250 and points at local images by absolute App.Path
            ' paths, so the pictures must exist under Html\Pictures.
            mText = "<html><head><meta http-equiv=""content-type"" content=""text/html; charset=windows-1250"">" & _
            "<style type=""text/css""> body {text-align: left; margin: 2px, 5px, 2px, 5px; padding: 0; font-family: Microsoft Sans Serif, Tahoma, sans-serif; font-size:12px; background: url('" & App.Path & "\Html\Pictures\backgroundinfo.jpg') repeat-x scroll #ffffdf left top;} " & _
            "a {color: #1f63ff;}</style></head>" & _
            "<body>"
            For mI = 0 To UBound(MainInfo)
                If MainInfo(mI).mText <> "" Then
                    ' The <br> goes only between entries, so the first shown entry has no leading
                    ' break.
                    If mCountText <> 0 Then mText += "<br>"
                    Select Case MainInfo(mI).mType
                        Case 0
                            mText += "<img src=""" & App.Path & "\Html\Pictures\download.png"" style=""vertical-align:middle;"">" & " "
                        Case 1
                            mText += "<img src=""" & App.Path & "\Html\Pictures\download.png"" style=""vertical-align:middle;"">" & " "
                        Case 2
                            mText += "<img src=""" & App.Path & "\Html\Pictures\callendar.png"" style=""vertical-align:middle;"">" & " "
                    End Select
                    mText += MainInfo(mI).mText
                    mCountText += 1
                End If
            Next
            mText += "</body></html>"

            Panel8.Visible = False
            ' With no entries, a blank page is shown when PaidUpdateRecipes is true or the machine
            ' is offline; otherwise the remote info panel is loaded with the user's Ekucharka_ID
            ' appended.
            If mCountText = 0 Then
                'Načtení internetové stránky
                If PaidUpdateRecipes() Then
                    FHtmlInfo.DocumentText = "<html></html>"
                Else
                    If IsConnectNet() Then
                        FHtmlInfo.Navigate(CreateAddressInfoPanel("http://www.recipeportal.example/ecb_infopanel.php?id=YOUR_PANEL_ID&ecid=" & App.Ekucharka_ID))
                    Else
                        FHtmlInfo.DocumentText = "<html></html>"
                    End If
                End If
            Else
                'Vytvoření info panelu
                FHtmlInfo.DocumentText = mText
                ' The local HTML and the downloaded remote panel are stored in InfoPanelBody(0)
                ' and (1) before FTChangeInfoPanel is enabled.
                InfoPanelBody(0) = mText
                InfoPanelBody(1) = DownloadInfoFile(CreateAddressInfoPanel("http://www.recipeportal.example/ecb_infopanel.php?id=YOUR_PANEL_ID"))
                FTChangeInfoPanel.Enabled = True
            End If
        Catch : End Try
    End Sub

    ''' <summary>
    ''' Fires once. The worker starts only if App.AppReady is true, and the timer is then disabled
    ''' in any case, so a tick that comes before the app is ready skips the update check for the
    ''' session.
    ''' </summary>
    Private Sub FTCheckUpdate_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTCheckUpdate.Tick
        If App.AppReady Then FMainWorker.RunWorkerAsync()
        FTCheckUpdate.Interval = 999999999
        FTCheckUpdate.Enabled = False
        FTCheckUpdate.Stop()
    End Sub

#End Region

End Class
