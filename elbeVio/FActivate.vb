''' <summary>
''' Manages licence activation for recipe updates: it records activation codes as period rows in the
''' Activation table, shows whether a period covers today, and lists every stored period with its
''' status. Codes arrive three ways: typed into the FDActivate dialog, read from a .lic file, or
''' fetched by AutoActivate. Each path writes to the table and then calls LoadActivateInformation,
''' which sets App.IsUpdateRecipeActive and switches the hidden tab page. Most paths also refresh
''' the main window logo from PaidUpdateRecipes. The web buttons open vendor pages in FWebForm, but
''' only when App.OnlineRunning is set; otherwise they show the same offline error.
''' </summary>
Public Class FActivate

    Private Sub FAddActivate_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Localization and filling in the ID run only while the caption still holds its
        ' design-time value.
        If Me.Text = "_Aktivace" Then
            'lokalizace formulare
            LokalForm(Me)
            FTElbeVioID.Text = App.Ekucharka_ID

            ToolTipInfo.SetToolTip(FBCopy, Lng("SET00051"))

        End If

        ' Any language other than Czech gets the _SK variant of the purchase images on both
        ' picture boxes.
        If LCase(App.Language) <> "czech" Then
            PictureBox2.Image = My.Resources.FActivate_BuyAct_SK
            PictureBox3.Image = My.Resources.FActivate_BuyAct_SK

        End If

        ' LoadActivateInformation runs first so the status label and tab page are set before the
        ' history grid is filled.
        LoadActivateInformation()
        mLoadActivations()

        SendGAnalytics("FActivate", "Load", "", "", "")

        ' A one-pixel tab height effectively hides the tab headers, so the visible page is chosen
        ' only by code through SelectedIndex in LoadActivateInformation.
        TabControl1.ItemSize = New Size(0, 1)
    End Sub

    ''' <summary>
    ''' Takes a code typed into FDActivate and decodes it into a start and end period. If no
    ''' unblocked row exists for that period and the period has not ended, it stores the period, and
    ''' the user gets one message for each outcome.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim rAct As String
        Dim rPeriodFrom As String = ""
        Dim rPeriodTo As String = ""
        Dim DatumDnes As Integer
        'Zobrazime dialogové okno
        With FDActivate
            .ShowDialog(Me)
            ' A closed or cancelled dialog leaves rAct empty, so nothing further happens and no
            ' message is shown.
            If .FOkValue.Checked = True Then
                rAct = .Text_ActivationCode.Text
            Else
                rAct = ""
            End If
        End With

        If rAct <> "" Then
            'mame aktivacni kod, kontrolujeme ho a dekodujeme
            If DecodeAktualizationCode(rAct, rPeriodFrom, rPeriodTo) = True Then

                ' Decoding can succeed yet leave a bound empty; that case gets the same
                ' invalid-code message as a failed decode.
                If rPeriodFrom <> "" And rPeriodTo <> "" Then

                    ' A count of "0" means the period is not yet stored as an active row;
                    ' otherwise ACT00014 is shown.
                    If SelectSQL("SELECT count(*) FROM Activation WHERE rPeriodFrom = " & SaveField(rPeriodFrom, 1) & " AND rPeriodTo = " & SaveField(rPeriodTo, 1) & " AND rIsBlocked = 0") = "0" Then

                        DatumDnes = mCInt(Main.App.OriginalSysDate)

                        ' A period whose end lies before today's value is rejected with ACT00015
                        ' and never stored.
                        If rPeriodTo >= DatumDnes Then
                            If SelectSQL("SELECT count(*) FROM Activation WHERE rPeriodFrom = " & SaveField(rPeriodFrom, 1) & " AND rPeriodTo = " & SaveField(rPeriodTo, 1) & " AND rIsBlocked = 1") = True Then
                                'UPDATE
                                ExecuteSQL("UPDATE Activation SET rIsBlocked=0 WHERE rPeriodFrom = " & SaveField(rPeriodFrom, 1) & " AND rPeriodTo = " & SaveField(rPeriodTo, 1) & " AND rIsBlocked = 0", False)
                            Else
                                'INSERT
                                ExecuteSQL("INSERT INTO Activation (rPeriodFrom, rPeriodTo, rIsBlocked, rActivationCode) VALUES (" & SaveField(rPeriodFrom, 1) & ", " & SaveField(rPeriodTo, 1) & ", 0, " & SaveField(rAct, 0) & ")", False)
                            End If

                            ' The periods are shown as month.year: characters 5–6, then characters
                            ' 1–4, so 202403 displays as "03.2024".
                            MsgBox(Lng("ACT00016") & "." & Environment.NewLine & Environment.NewLine & Lng("ACT00017") & ": " & Mid(rPeriodFrom, 5, 2) & "." & Mid(rPeriodFrom, 1, 4) & " - " & Mid(rPeriodTo, 5, 2) & "." & Mid(rPeriodTo, 1, 4), MsgBoxStyle.Information, Lng("ACT00001"))

                            LoadActivateInformation()

                        Else
                            MsgBox(Lng("ACT00015") & ".", MsgBoxStyle.Information, Lng("ACT00001"))
                        End If
                    Else
                        MsgBox(Lng("ACT00014") & ".", MsgBoxStyle.Information, Lng("ACT00001"))
                    End If
                Else
                    MsgBox(Lng("ACT00013") & "!", MsgBoxStyle.Critical, Lng("ERR00011"))
                End If

            Else
                MsgBox(Lng("ACT00013") & "!", MsgBoxStyle.Critical, Lng("ERR00011"))
            End If
        Else
            'nemame aktivacni kod
        End If

    End Sub

    ''' <summary>
    ''' Finds an unblocked period whose bounds include today, both ends inclusive through the +1 and
    ''' −1 offsets. It sets App.IsUpdateRecipeActive to match and picks tab page 0 (active) or page
    ''' 1 (purchase offer with prices).
    ''' </summary>
    Public Sub LoadActivateInformation()
        Dim rPeriodTo() As String
        Dim DatumDnes As Integer

        'Kontrola a zobrazení informací

        DatumDnes = mCInt(Main.App.OriginalSysDate)

        ' Example: with today at 202405, a row from 202401 to 202412 matches because 202401 <
        ' 202406 and 202412 > 202404. The ascending order puts the latest end date last.
        rPeriodTo = SelectSQLArray("SELECT rPeriodTo FROM Activation WHERE rPeriodFrom < " & (DatumDnes + 1) & " AND rPeriodTo > " & (DatumDnes - 1) & " AND rIsBlocked = 0 ORDER BY rPeriodTo ASC")

        ' The last element being an empty string is taken to mean that no period covers today.
        If rPeriodTo(UBound(rPeriodTo)) <> "" Then
            'je zakoupen program a je urceno datum
            App.IsUpdateRecipeActive = True

            Text_ActivationState.Text = Lng("ACT00008")
            Text_ActivationState.ForeColor = Color.Green

            TabControl1.SelectedIndex = 0
        Else
            'neni zakoupen program, je null
            App.IsUpdateRecipeActive = False

            Text_ActivationState.Text = Lng("ACT00010")
            Text_ActivationState.ForeColor = Color.Red

            'Page2
            TabControl1.SelectedIndex = 1
            ' The price line for the purchase page is built from the CZK and EUR prices and is
            ' filled only when no activation is current.
            Label68.Text = GetPriceActualization("CZK") & " Kč ( " & GetPriceActualization("EUR") & " EUR ) " & LCase(Lng("IMR00192"))
            Label4.Text = Lng("ACT00041") + ": " + GetSumCountRecipesInPacks()
        End If

    End Sub
    ''' <summary>
    ''' Runs AutoActivate with True, then refreshes the status and swaps the main logo: logo1 when
    ''' PaidUpdateRecipes is True, the plain logo otherwise.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        AutoActivate(True)
        LoadActivateInformation()

        If PaidUpdateRecipes() = True Then
            FMain.ToolStrip_Logo.Image = My.Resources.logo1
        Else
            FMain.ToolStrip_Logo.Image = My.Resources.logo

        End If

    End Sub

    ''' <summary>
    ''' Imports a code from a .lic file. Only the first line is used, and it is stored when no
    ''' unblocked row carries the same code and it decodes to a full period. Unlike the typed path,
    ''' no end-date check is made here.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim strContentFileLicence As String
        Dim onerows() As String
        Dim rPeriodFrom As String = ""
        Dim rPeriodTo As String = ""
        Dim counter_ins As Integer = 0

        OpenFileDial.InitialDirectory = Environment.CurrentDirectory
        OpenFileDial.Title = Lng("ACT00001")
        OpenFileDial.Filter = LCase(Lng("ACT00019")) & " (*.lic)|*.lic"
        OpenFileDial.FileName = ""
        OpenFileDial.FilterIndex = 1

        If OpenFileDial.ShowDialog() = DialogResult.OK Then
            Dim sFileName As String
            sFileName = OpenFileDial.FileName

            ' The file is read with the EncodeWin encoding and split on vbNewLine, so onerows(0)
            ' is the text before the first line break.
            If OpenFileDial.FileName <> "" Then

                'cteme word ze souboru

                strContentFileLicence = My.Computer.FileSystem.ReadAllText(OpenFileDial.FileName, EncodeWin)

                'párujeme rádek po radku
                onerows = Split(strContentFileLicence, vbNewLine)

                If onerows(0) <> "" Then

                    'kontrola na shodu aktivacniho kodu s kodem v tabulce
                    If SelectSQL("SELECT Count(*) FROM Activation WHERE rActivationCode = " & SaveField(CleanString(onerows(0)), 0) & " AND rIsBlocked = 0") = "0" Then
                        'nas kod v databazi neexistuje
                        If DecodeAktualizationCode(onerows(0), rPeriodFrom, rPeriodTo) = True Then
                            'dekodovani probehlo uspesne

                            If rPeriodFrom <> "" And rPeriodTo <> "" Then
                                'hodnoty jsou vyplnene

                                If SelectSQL("SELECT count(*) FROM Activation WHERE rPeriodFrom = " & SaveField(rPeriodFrom, 1) & " AND rPeriodTo = " & SaveField(rPeriodTo, 1) & " AND rIsBlocked = 1") = True Then
                                    'v databazi existuje zaznam, provedeme update

                                    'UPDATE
                                    ExecuteSQL("UPDATE Activation SET rIsBlocked=0 WHERE rPeriodFrom = " & SaveField(rPeriodFrom, 1) & " AND rPeriodTo = " & SaveField(rPeriodTo, 1) & " AND rIsBlocked = 0", False)

                                Else
                                    'INSERT
                                    ExecuteSQL("INSERT INTO Activation (rPeriodFrom, rPeriodTo, rIsBlocked, rActivationCode) VALUES (" & SaveField(rPeriodFrom, 1) & ", " & SaveField(rPeriodTo, 1) & ", 0, " & SaveField(onerows(0), 0) & ")", False)

                                End If

                                ' counter_ins can reach at most 1, because only the first line is
                                ' processed; it selects the success or the ACT00018 message.
                                counter_ins = counter_ins + 1

                            End If

                        End If
                    End If

                End If

                If counter_ins > 0 Then
                    MsgBox(Lng("ACT00016") & ".", MsgBoxStyle.Information, Lng("ACT00001"))
                    LoadActivateInformation()
                Else
                    MsgBox(Lng("ACT00018") & ".", MsgBoxStyle.Information, Lng("ACT00001"))
                End If

                ' The logo is refreshed after any chosen file, whether or not a code was stored.
                If PaidUpdateRecipes() = True Then
                    FMain.ToolStrip_Logo.Image = My.Resources.logo1
                Else
                    FMain.ToolStrip_Logo.Image = My.Resources.logo

                End If

            End If

        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the history grid from every Activation row in ascending start order. Each row is
    ''' labelled blocked, future, expired or current, tested in that order, with a matching colour.
    ''' </summary>
    Public Sub mLoadActivations()
        Dim rNumber As Integer = 0
        FGridActivate.Rows.Clear()

        Dim rBarva As Color
        Dim rActivation(,) As String
        Dim DatumDnes As Integer
        Dim rPom As String

        rActivation = SelectSQLArrayExpanded("SELECT rPeriodFrom, rPeriodTo, rIsBlocked FROM Activation ORDER BY rPeriodFrom ASC")

        DatumDnes = mCInt(Main.App.OriginalSysDate)

        ' rActivation is indexed (column, row): column 0 is the start, 1 is the end and 2 is the
        ' blocked flag.
        For riadok As Integer = 0 To UBound(rActivation, 2)

            rPom = ""

            ' Rows with an empty start are skipped; rNumber counts only the rows actually added
            ' and addresses the grid cells.
            If rActivation(0, riadok) <> "" Then

                FGridActivate.Rows.Add()

                ' Blocked rows get dark red text and the ACT00024 label, whatever their dates.
                If rActivation(2, rNumber) = "1" Then
                    'aktivacni kod je zablokovan
                    'barva bude cervena

                    rBarva = Color.DarkRed

                    FGridActivate(0, rNumber).Style.ForeColor = rBarva
                    FGridActivate(1, rNumber).Style.ForeColor = rBarva
                    FGridActivate(2, rNumber).Style.ForeColor = rBarva

                    rPom = Lng("ACT00024")

                Else

                    ' Example: with today at 202405, a row starting 202407 is a future extension,
                    ' shown in dark green.
                    If CInt(rActivation(0, riadok)) > DatumDnes Then
                        'je to rozsireni do buducnosti
                        rBarva = Color.DarkGreen

                        FGridActivate(0, rNumber).Style.ForeColor = rBarva
                        FGridActivate(1, rNumber).Style.ForeColor = rBarva
                        FGridActivate(2, rNumber).Style.ForeColor = rBarva

                        rPom = Lng("ACT00027")

                    Else
                        ' A row whose end is before today, such as 202312 when today is 202405,
                        ' has expired and is greyed.
                        If CInt(rActivation(1, riadok)) < DatumDnes Then
                            'je to rozsireni, ktere uz proslo
                            rBarva = Color.DarkGray

                            FGridActivate(0, rNumber).Style.ForeColor = rBarva
                            FGridActivate(1, rNumber).Style.ForeColor = rBarva
                            FGridActivate(2, rNumber).Style.ForeColor = rBarva

                            rPom = Lng("ACT00026")

                        Else
                            'aktivaci kod, je aktivni nyni
                            rBarva = Color.LightGreen

                            FGridActivate(0, rNumber).Style.BackColor = rBarva
                            FGridActivate(1, rNumber).Style.BackColor = rBarva
                            FGridActivate(2, rNumber).Style.BackColor = rBarva

                            rPom = Lng("ACT00025")
                        End If
                    End If

                End If

                ' Start and end are shown as the last two characters, a dot, then the first four,
                ' so 202403 becomes "03.2024".
                FGridActivate(0, rNumber).Value = Microsoft.VisualBasic.Right(rActivation(0, riadok), 2) & "." & Microsoft.VisualBasic.Left(rActivation(0, riadok), 4)
                FGridActivate(1, rNumber).Value = Microsoft.VisualBasic.Right(rActivation(1, riadok), 2) & "." & Microsoft.VisualBasic.Left(rActivation(1, riadok), 4)
                FGridActivate(2, rNumber).Value = rPom

                'zapsani volnych radku
                rNumber = rNumber + 1

            End If

        Next riadok

    End Sub

    ''' <summary>
    ''' Selecting all on focus makes the ID easy to copy by hand.
    ''' </summary>
    Private Sub FTElbeVioID_GotFocus(sender As Object, e As EventArgs) Handles FTElbeVioID.GotFocus
        FTElbeVioID.SelectAll()
    End Sub

    Private Sub FTElbeVioID_LostFocus(sender As Object, e As EventArgs) Handles FTElbeVioID.LostFocus
        ' Leaving the box restores the stored ID, undoing any edit.
        FTElbeVioID.Text = Main.App.Ekucharka_ID
    End Sub

    Private Sub FTElbeVioID_TextChanged(sender As Object, e As EventArgs) Handles FTElbeVioID.TextChanged
        ' Every text change writes the stored ID back, so the box cannot keep user input while
        ' still allowing selection.
        FTElbeVioID.Text = Main.App.Ekucharka_ID
    End Sub

    Private Sub FBCopy_Click(sender As Object, e As EventArgs) Handles FBCopy.Click
        ' Clipboard failures are caught and ignored, so the copy button never shows an error.
        Try
            Clipboard.Clear()
            Clipboard.SetText(Main.App.Ekucharka_ID)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' The subscription-info page receives the ID, e-mail and user name through
        ' WWWNoNullParameter and opens in the modal FWebForm.
        If App.OnlineRunning = True Then
            With FWebForm
                .Label_Title.Text = ""
                .WeBrowserFRM.Navigate("https://www.recipe-vendor.example/subscriptioninfo.php?" & WWWNoNullParameter("ekid=", Main.App.Ekucharka_ID) & WWWNoNullParameter("&email=", App.EmailAdresa) & WWWNoNullParameter("&name_user=", App.NazevUzivatele))
                .ShowDialog()
            End With
        Else
            MsgBox(Lng("ERR00033") & "!" & vbNewLine & Lng("ERR00034") & ".", MsgBoxStyle.Exclamation, Lng("ERR00015"))
        End If
    End Sub

    ''' <summary>
    ''' Opens the same purchase page as both picture boxes.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs)

        If App.OnlineRunning = True Then
            With FWebForm
                .Label_Title.Text = ""
                .WeBrowserFRM.Navigate("https://www.recipe-vendor.example/buy.php?" & WWWNoNullParameter("ekid=", Main.App.Ekucharka_ID) & WWWNoNullParameter("&email=", App.EmailAdresa) & WWWNoNullParameter("&name_user=", App.NazevUzivatele))
                .ShowDialog()
            End With
        Else
            MsgBox(Lng("ERR00033") & "!" & vbNewLine & Lng("ERR00034") & ".", MsgBoxStyle.Exclamation, Lng("ERR00015"))
        End If

    End Sub

    ''' <summary>
    ''' Offered only while recipe updates are not paid. After the change-code page is closed, it
    ''' runs AutoActivate with False, reloads the status and updates the logo.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If App.OnlineRunning = True Then
            If PaidUpdateRecipes() = False Then
                With FWebForm
                    .Label_Title.Text = Lng("ACT00031")
                    .Text = .Label_Title.Text
                    ' This URL passes the ID through mGoogleConvert, not WWWNoNullParameter, and
                    ' sends no e-mail or name.
                    .WeBrowserFRM.Navigate("https://www.recipe-vendor.example/changecode.php?ekid=" & mGoogleConvert(Main.App.Ekucharka_ID))
                    .ShowDialog()

                    AutoActivate(False)
                    LoadActivateInformation()

                    If PaidUpdateRecipes() = True Then
                        FMain.ToolStrip_Logo.Image = My.Resources.logo1
                    Else
                        FMain.ToolStrip_Logo.Image = My.Resources.logo

                    End If

                End With
            Else
                ' When updates are already paid, only the ACT00037 notice is shown and no page
                ' opens.
                MsgBox(Lng("ACT00037") & ".", MsgBoxStyle.Information, Lng("GLO00015"))
            End If
        Else
            MsgBox(Lng("ERR00033") & "!" & vbNewLine & Lng("ERR00034") & ".", MsgBoxStyle.Exclamation, Lng("ERR00015"))
        End If

    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both purchase pictures open the buy page with the same parameters, or show the offline
    ''' error.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        If App.OnlineRunning = True Then
            With FWebForm
                .Label_Title.Text = ""
                .WeBrowserFRM.Navigate("https://www.recipe-vendor.example/buy.php?" & WWWNoNullParameter("ekid=", Main.App.Ekucharka_ID) & WWWNoNullParameter("&email=", App.EmailAdresa) & WWWNoNullParameter("&name_user=", App.NazevUzivatele))
                .ShowDialog()
            End With
        Else
            MsgBox(Lng("ERR00033") & "!" & vbNewLine & Lng("ERR00034") & ".", MsgBoxStyle.Exclamation, Lng("ERR00015"))
        End If
    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click

        If App.OnlineRunning = True Then
            With FWebForm
                .Label_Title.Text = ""
                .WeBrowserFRM.Navigate("https://www.recipe-vendor.example/buy.php?" & WWWNoNullParameter("ekid=", Main.App.Ekucharka_ID) & WWWNoNullParameter("&email=", App.EmailAdresa) & WWWNoNullParameter("&name_user=", App.NazevUzivatele))
                .ShowDialog()
            End With
        Else
            MsgBox(Lng("ERR00033") & "!" & vbNewLine & Lng("ERR00034") & ".", MsgBoxStyle.Exclamation, Lng("ERR00015"))
        End If

    End Sub
End Class
