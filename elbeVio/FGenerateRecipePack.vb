' Builds recipe and nutrition packs from the database, exports each to a file, uploads it over FTP
' and registers it with a web service; several buttons also run maintenance and export jobs. The
' pack queue lives in FList as "date|note" strings added by Button10. Button_Generate turns each
' entry into a yyyyMMdd pack name, calls GeneratePack for it, and then opens the picture dialog.
' GeneratePack uses RADMINSTATUS = 2 in Recipe, NUTRITION and NUTRITIONLINK to mark the rows of
' the pack being built, so the resets at its start must run before any selection. PublicWebRecipes
' can follow a pack to publish its recipes on the web as XML.
Imports System.IO
Imports elbeVio.Functions
Imports elbeVio.Firebird
Imports elbeVio.GlobalProcedurs
Imports elbeVio.Main

Public Class FGenerateRecipePack

    Public Declare Sub Sleep Lib "kernel32" (ByVal dwMilliseconds As Long)

    Private Sub Button_Generate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Generate.Click

        ' Empties SendRecipes before the loop, so the folder holds only the files exported in this
        ' run.
        ClearDirectory(App.PathApplicationData & "\SendRecipes")

        For i = 0 To FList.Items.Count - 1
            ' Element 0 is the date text and element 1 the note, so a note that contains "|" is
            ' cut at its first separator.
            Dim mItemParts() As String = Split(FList.Items.Item(i).ToString, "|")
            ' The date is parsed with CDate and reformatted as yyyyMMdd, so the pack name is an
            ' eight-digit date that PublicWebRecipes later splits back into day, month and year.
            mItemParts(0) = Format(CDate(mItemParts(0)), "yyyyMMdd")
            ' Passing True selects the GeneratePack branch that uploads to recipepack/ and
            ' finalises the rows with status 1.
            GeneratePack(mItemParts(0), mItemParts(1), True)
        Next

        ' Runs once after every queued pack has been processed.
        Admin_AgreePictures()


    End Sub

    Private Sub Text_IsPublic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_IsPublic.CheckedChanged
        ' Changing the date raises Text_Date_ValueChanged, so making a pack public also renames it
        ' to today's yyyyMMdd.
        If Text_IsPublic.Checked Then Text_Date.Value = Now()
    End Sub
    ''' <summary>
    ''' Fills or refills pack mNamePack, exports it, uploads the file and registers it, with the
    ''' optional flag choosing the upload folder and the final flag updates. If no recipes can be
    ''' selected, the method exits with a message and nothing is stamped. If no nutrition rows can
    ''' be selected, the method also exits with a message, but the recipe rows are already stamped
    ''' with the pack name.
    ''' </summary>
    Public Sub GeneratePack(ByVal mNamePack As String, ByVal mNote As String, Optional ByVal mNoPasswordDiacritic As Boolean = False)
        Dim mSendingErrorDetail As String
        Dim mCount As Integer
        Dim mMassCorrectCountNutrition As Integer
        Dim mMassCorrectCountIngredients As Integer
        Dim mSendingRecipes As Boolean = False
        Dim mSendHTTPString As String
        ' Clears markers left by an earlier interrupted run, so status 2 means only this pack from
        ' here on; without this, stray rows would be exported with it.
        ExecuteSQL("UPDATE Recipe SET RADMINSTATUS = 0 WHERE RADMINSTATUS = 2", False)
        ExecuteSQL("UPDATE NUTRITION SET RADMINSTATUS = 0 WHERE RADMINSTATUS = 2", False)
        ExecuteSQL("UPDATE NUTRITIONLINK SET RADMINSTATUS = 0 WHERE RADMINSTATUS = 2", False)

        ' A non-zero count means the pack already exists and is being regenerated rather than
        ' filled with new rows.
        mCount = SelectSQL("SELECT count(*) FROM Recipe WHERE rPack = " & SaveField(mNamePack, 0))
        mMassCorrectCountNutrition = SelectSQL("SELECT count(*) FROM NUTRITION WHERE rPack = " & SaveField(mNamePack, 0))

        If mCount = 0 Then
            ' Asks MassCorrectSQLRange to mark unpacked recipes (status 0, no rPack) with status
            ' 2, limited by Text_CountRecipes and keyed by rID; its result is used as the recipe
            ' count of the pack.
            mCount = MassCorrectSQLRange("RADMINSTATUS = 0 AND rPack is NULL", "RADMINSTATUS = 2", "RADMINSTATUS = 2", CInt(Text_CountRecipes.Value), "Recipe", "rID")
            If mCount = 0 Then
                MsgBox("Nebyly vybrány žádné recepty!" & vbNewLine & "Asi žádné nejsou v databázi", MsgBoxStyle.Critical, "Chyba při výběru receptů")
                Exit Sub
            End If
            ' Stamps only the rows just marked, which works because the reset above cleared every
            ' older status 2.
            ExecuteSQL("UPDATE Recipe SET rPack = " & SaveField(mNamePack, 0) & " WHERE RADMINSTATUS = 2", False)

        Else
            ' Regenerating a pack puts its existing members back under the status 2 marker so the
            ' export query picks them up.
            ExecuteSQL("UPDATE Recipe SET RADMINSTATUS = 2 WHERE rPack = " & SaveField(mNamePack, 0), False)
        End If

        If mMassCorrectCountNutrition = 0 Then
            ' The same selection for nutrition rows, keyed by rName and limited by
            ' Text_CountNutritions.
            mMassCorrectCountNutrition = MassCorrectSQLRange("RADMINSTATUS = 0 AND rPack is NULL", "RADMINSTATUS = 2", "RADMINSTATUS = 2", CInt(Text_CountNutritions.Value), "NUTRITION", "rName")
            If mMassCorrectCountNutrition = 0 Then
                MsgBox("Nebyly vybrány žádné nutriční hodnoty!" & vbNewLine & "Asi žádné nejsou v databázi", MsgBoxStyle.Critical, "Chyba při výběru nutričních hodnot")
                Exit Sub
            End If
            ExecuteSQL("UPDATE NUTRITION SET rPack = " & SaveField(mNamePack, 0) & " WHERE RADMINSTATUS = 2", False)
        Else
            ExecuteSQL("UPDATE NUTRITION SET RADMINSTATUS = 2 WHERE rPack = " & SaveField(mNamePack, 0), False)
        End If

        ' The export returns the text "True" on success and an error text otherwise. Recipes are
        ' chosen by the status 2 marker, and the menu query takes DININGMENU rows with rSending =
        ' 0.
        mSendingErrorDetail = eExportECF_New(App.PathApplicationData & "\SendRecipes", mNamePack, mNamePack, mNote, True, "SELECT rID FROM Recipe WHERE RADMINSTATUS = 2;", False, False, mNoPasswordDiacritic, "SELECT rID FROM DININGMENU WHERE rSending = 0;")

        If mSendingErrorDetail = "True" Then
            'odeslání přes FTP
            If Not mNoPasswordDiacritic Then
                ' Recipes follow the status 2 marker, while nutrition and link rows follow
                ' rAdminSend. The three rAdminSend resets must come after these updates because
                ' they clear the very flag those updates filter on.
                ExecuteSQL("UPDATE Recipe SET rAdminSending = 1 WHERE RADMINSTATUS = 2", False)
                ExecuteSQL("UPDATE NUTRITION SET rAdminSending = 1 WHERE rAdminSend = 1", False)
                ExecuteSQL("UPDATE NUTRITIONLINK SET rAdminSending = 1 WHERE rAdminSend = 1", False)

                ExecuteSQL("UPDATE Recipe SET rAdminSend = 0 WHERE rAdminSend = 1", False)
                ExecuteSQL("UPDATE NUTRITION SET rAdminSend = 0 WHERE rAdminSend = 1", False)
                ExecuteSQL("UPDATE NUTRITIONLINK SET rAdminSend = 0 WHERE rAdminSend = 1", False)

                Dim mInfo As System.IO.FileInfo
                ' Created after the export so it refers to the written .ecf file; its Length is
                ' read while the registration query is built.
                mInfo = New System.IO.FileInfo(App.PathApplicationData & "\SendRecipes\" & mNamePack & ".ecf")

                ' An FTP failure only shows a message; the web registration below still runs.
                If Not UploadFTP(App.PathApplicationData & "\SendRecipes\" & mNamePack & ".ecf", "updates/") Then
                    MsgBox("Chyba při uloadingu")
                Else
                    mSendingRecipes = True
                End If

                ' Size goes in kilobytes through Math.Round, which rounds halves to even: 1536
                ' bytes gives 1.5 and becomes 2 kB, and 2560 bytes gives 2.5 and also becomes 2
                ' kB. "OK" is the value SendHttp is given to check the reply against.
                If Not SendHttp("http://www.recipe-portal.example/pack_register.php?" & "ekpsswd=YOUR_PASSWORD" & "&recpack_name=" & mNamePack & "&recpack_note=" & mNote & "&recpack_public=" & mCInt(Text_IsPublic.Checked) & "&recpack_size=" & Math.Round(mInfo.Length / 1024, 0) & " kB" & "&recpack_datepublic=" & Format(Text_Date.Value, "yyyyMMdd") & "&recpack_countrecipe=" & mCount & "&recpack_countnutrition=" & mMassCorrectCountNutrition, "OK") Then
                    ' The message repeats the query without the ekpsswd parameter.
                    MsgBox("Chyba odeslání na WWW" & vbNewLine & "http://www.recipe-portal.example/pack_register.php?" & "recpack_name=" & mNamePack & "&recpack_note=" & mNote & "&recpack_public=" & mCInt(Text_IsPublic.Checked) & "&recpack_size=" & Math.Round(mInfo.Length / 1024, 0) & " kB" & "&recpack_datepublic=" & Format(Text_Date.Value, "yyyyMMdd") & "&recpack_countrecipe=" & mCount & "&recpack_countnutrition=" & mMassCorrectCountNutrition)
                End If

                ' Check_Nahrat lets the same run also publish the pack to the web as XML.
                If Check_Nahrat.Checked Then
                    PublicWebRecipes(mNamePack)
                End If

            Else
                If Not UploadFTP(App.PathApplicationData & "\SendRecipes\" & mNamePack & ".ecf", "recipepack/") Then
                    MsgBox("Chyba při uloadingu")
                Else
                    mSendingRecipes = True
                End If

                ' Runs whether or not the upload succeeded; moving the rows from 2 to 1 keeps the
                ' reset at the start of the next call from returning them to the unpacked pool.
                ExecuteSQL("UPDATE Recipe SET RADMINSTATUS = 1 WHERE RADMINSTATUS = 2", False)
                ExecuteSQL("UPDATE NUTRITION SET RADMINSTATUS = 1 WHERE RADMINSTATUS = 2", False)
                ExecuteSQL("UPDATE NUTRITIONLINK SET RADMINSTATUS = 1 WHERE RADMINSTATUS = 2", False)


                Dim mInfo As System.IO.FileInfo
                mInfo = New System.IO.FileInfo(App.PathApplicationData & "\SendRecipes\" & mNamePack & ".ecf")

                ' This registration sends neither the public flag nor the publish date that the
                ' other branch includes.
                If Not SendHttp("http://www.recipe-portal.example/pack_register.php?" & "ekpsswd=YOUR_PASSWORD" & "&recpack_name=" & mNamePack & "&recpack_note=" & mNote & "&recpack_size=" & Math.Round(mInfo.Length / 1024, 0) & " kB" & "&recpack_countrecipe=" & mCount & "&recpack_countnutrition=" & mMassCorrectCountNutrition, "OK") Then
                    MsgBox("Chyba odeslání na WWW" & vbNewLine & "http://www.recipe-portal.example/pack_register.php?" & "recpack_name=" & mNamePack & "&recpack_note=" & mNote & "&recpack_public=" & mCInt(Text_IsPublic.Checked) & "&recpack_size=" & Math.Round(mInfo.Length / 1024, 0) & " kB" & "&recpack_datepublic=" & mNamePack & "&recpack_countrecipe=" & mCount & "&recpack_countnutrition=" & mMassCorrectCountNutrition)

                End If

                If Check_Nahrat.Checked Then
                    PublicWebRecipes(mNamePack)
                End If
            End If
        Else
            ' Rows stay at status 2 and keep the pack name. The next call's reset returns the
            ' marker to 0, and the stamped rPack makes that pack be regenerated rather than
            ' refilled.
            MsgBox("Chyba při vytváření balíčku '" & mNamePack & "'!" & vbNewLine & mSendingErrorDetail & vbNewLine & vbNewLine & "Generování bylo přerušeno!", MsgBoxStyle.Critical, "Chyba při generování balíčku " & mNamePack)
        End If

        ' Reached after success or after an export error; the early exits for empty selections
        ' skip it.
        ClearDirectory(App.PathApplicationData & "\Temp\~1")
    End Sub
    ''' <summary>
    ''' Opens the picture pack dialog modally with the name "pictures" preset, so the caller
    ''' continues only after the dialog is closed.
    ''' </summary>
    Public Sub Admin_AgreePictures()
        With elbeVio.FPicturePackRecipe
            .TextBox_PackName.Text = "pictures"
            .ShowDialog()
        End With

    End Sub
    ''' <summary>
    ''' A name of "*" selects every recipe already sent (rAdminSending = 1) but not yet on the web;
    ''' any other name selects the recipes of that pack. After a successful export, the rows are
    ''' flagged, the XML is uploaded and the web service is asked to load it.
    ''' </summary>
    Public Sub PublicWebRecipes(ByVal mNamePack As String)
        Dim mExportError As String
        Dim mWhere As String
        Dim mTimeMore As Date
        Dim mTimeMore_String As String

        If mNamePack = "*" Then
            mWhere = "SELECT rID FROM Recipe WHERE rAdminWebSending = 0 AND rAdminSending = 1"
        Else
            mWhere = "SELECT rID FROM Recipe WHERE rPack = " & SaveField(mNamePack, 0)
        End If

        ' Success is signalled by the text "True"; any other returned text is the error shown
        ' below.
        mExportError = eExportECF(App.PathApplicationData & "\SendRecipes", mNamePack, "", "", True, mWhere, False, True, True, "SELECT rID FROM DININGMENU WHERE rSending = 0;")
        If mExportError = "True" Then

            If mNamePack = "*" Then
                ' The flag update uses the same condition as the selection, so exactly the
                ' exported set is marked as sent to the web.
                ExecuteSQL("UPDATE Recipe SET rAdminWebSending = 1 WHERE rAdminWebSending = 0 AND rAdminSending = 1", False)
            Else
                ExecuteSQL("UPDATE Recipe SET rAdminWebSending = 1 WHERE rPack = " & SaveField(mNamePack, 0), False)
            End If

            ' Uploads to the FTP root; the result is not checked, so the load request is sent even
            ' if the upload fails.
            UploadFTP(App.PathApplicationData & "\SendRecipes\" & mNamePack & ".xml", "")

            ' Rebuilds a yyyyMMdd name as day.month.year from the last two characters, characters
            ' 5 to 6 and the first four; CDate parses this under the current culture.
            mTimeMore = CDate(Strings.Right(mNamePack, 2) & "." & Mid(mNamePack, 5, 2) & "." & Strings.Left(mNamePack, 4))
            ' The publication date is 30 days after the pack date, rolling over month and year as
            ' needed; for example, the 15th of a 31-day month becomes the 14th of the next month.
            mTimeMore = DateAdd(DateInterval.Day, 30, mTimeMore.Date)
            mTimeMore_String = Format(mTimeMore, "yyyyMMdd")

            ' The load request is tried twice, and the message appears only if both attempts fail;
            ' countrec sends the form's recipe count, not the number of recipes exported.
            If Not SendHttp("http://www.recipe-portal.example/load_xml.php?xmlfile=" & mNamePack & ".xml" & "&pubdat=" & mTimeMore_String & "&ispub=1" & "&countrec=" & Text_CountRecipes.Value, "OK") Then
                If Not SendHttp("http://www.recipe-portal.example/load_xml.php?xmlfile=" & mNamePack & ".xml" & "&pubdat=" & mTimeMore_String & "&ispub=1" & "&countrec=" & Text_CountRecipes.Value, "OK") Then
                    MsgBox("Chyba odeslání na WWW" & vbNewLine & "http://www.recipe-portal.example/load_xml.php?xmlfile=" & mNamePack & ".xml" & "&pubdat=" & mTimeMore_String & "&ispub=1")
                End If
            End If
        Else
            MsgBox("Chyba při publikování balíčku '" & mNamePack & "' na webu" & vbNewLine & mExportError, MsgBoxStyle.Critical, "Chyba při publikování balíčku " & mNamePack)
        End If

    End Sub

    ''' <summary>
    ''' Saves each file from Pictures\MainOld into Main under the name mFileSuck returns, passing
    ''' 350 to SaveImage.
    ''' </summary>
    Private Sub Button_FixPictures_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim mProcessFiles() As String = System.IO.Directory.GetFiles(App.PathApplicationData & "\Pictures\MainOld\")
        Dim mi As Integer

        FInfo.FProgress.Value = 0
        FInfo.Show()
        ' UBound is one less than the file count, which matches the last index passed to
        ' InfoRepainted.
        FInfo.FProgress.Maximum = UBound(mProcessFiles)
        FInfo.FInfoText.Text = "Probíhá oprava obrázků ..."
        FInfo.Refresh()

        For mi = 0 To UBound(mProcessFiles)
            SaveImage(mProcessFiles(mi), App.PicturesPath & "\Main\" & mFileSuck(mProcessFiles(mi)), 350)
            InfoRepainted(mi)
        Next
        FInfo.Hide()
    End Sub

    ''' <summary>
    ''' Fills rSearchText for local recipes that lack it, using their ingredient captions joined by
    ''' spaces.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim mProcessFiles() As String
        Dim mi, mi2 As Integer
        Dim mIngredientsList() As String
        Dim mIngredientsListText As String
        Dim mTextSearch As String

        mProcessFiles = SelectSQLArray("SELECT rID FROM Recipe WHERE rIsOnlineRecipe = 0 AND rSearchText is NULL")

        FInfo.FProgress.Value = 0
        FInfo.Show()
        FInfo.FProgress.Maximum = UBound(mProcessFiles)
        FInfo.FInfoText.Text = "Probíhá oprava receptů ..."
        FInfo.Refresh()

        For mi = 0 To UBound(mProcessFiles)
            mIngredientsList = SelectSQLArray("SELECT rCaption FROM Ingredients WHERE rRecipe_ID = " & SaveField(mProcessFiles(mi), 0))
            mIngredientsListText = ""
            For mi2 = 0 To UBound(mIngredientsList)
                ' Every caption gets a trailing space, so "flour" and "milk" give "flour milk ",
                ' which Trim turns into "flour milk".
                mIngredientsListText = mIngredientsListText & mIngredientsList(mi2) & " "
            Next

            mTextSearch = Trim(mIngredientsListText)
            ExecuteSQL("UPDATE Recipe SET rSearchText = " & SaveField(mTextSearch, 0) & " WHERE rID = " & SaveField(mProcessFiles(mi), 0), False)
            InfoRepainted(mi)
        Next
        FInfo.Hide()
    End Sub

    Private Sub Text_Date_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_Date.ValueChanged
        ' Keeps the pack name equal to the chosen date in yyyyMMdd form.
        Text_Name.Text = (Format(Text_Date.Value, "yyyyMMdd"))
    End Sub

    ''' <summary>
    ''' Builds one INSERT statement per Units row into mText, each followed by a newline and "@".
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim mText As Object = ""
        Dim mTextInside As Object = ""
        Dim mSQL As Object = "rID, rUnit, rUnitRate, rType, rParent_ID"
        Dim mTable As Object = "Units"
        Dim mValue(,) As String
        Dim i1, i2 As Integer


        mValue = SelectSQLArrayExpanded("SELECT " & mSQL & " FROM " & mTable)

        ' The array is indexed (column, row), so the outer loop walks rows through dimension 2 and
        ' the inner loop walks the five listed columns.
        For i1 = 0 To UBound(mValue, 2)
            mTextInside = ""
            For i2 = 0 To UBound(mValue, 1)

                ' Column 1 (rUnit) is passed to SaveField with mode 0, and the other columns with
                ' mode 1.
                If i2 = 10 Or i2 = 1 Or i2 = 12 Then
                    mTextInside = mTextInside & SaveField(mValue(i2, i1), 0) & ","
                Else
                    mTextInside = mTextInside & SaveField(mValue(i2, i1), 1) & ","
                End If
            Next
            mText = mText & "INSERT INTO " & mTable & " (" & mSQL & ") VALUES (" & RemoveLastSeparator(mTextInside, ",") & ")" & vbNewLine & "@"
        Next
        mText = RemoveLastSeparator(mText, vbNewLine)
        mTextInside = ""
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Shows the value RetrieveTableRecords returns for the full Recipe query run against
        ' FMain.FGrid.
        MsgBox(RetrieveTableRecords(0, "SELECT * FROM Recipe", FMain.FGrid, False))
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim mPacks() As String
        Dim i As Integer

        ' GROUP BY yields each distinct non-null pack name once.
        mPacks = SelectSQLArray("SELECT rPack FROM Recipe WHERE rPack is NOT NULL GROUP BY rPack")

        ' Starts at index 72, so the first 72 names of the grouped list are not regenerated.
        For i = 72 To UBound(mPacks)
            GeneratePack(mPacks(i), True)
        Next
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' An entry is the date's default string form, then "|", then the note; Button_Generate
        ' splits and reparses it.
        FList.Items.Add(Text_Date.Value & "|" & Text_Note.Text)
    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        FList.Items.Clear()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FBLoadRecipePacks.Click
        ' Fifteen slots, indexes 0 to 14, are passed to eAdminImportPackage; only a True result
        ' shows the success message.
        Dim mReturningValue(14) As Integer

        If eAdminImportPackage(mReturningValue(0), mReturningValue(1), mReturningValue(2), mReturningValue(3), mReturningValue(4), mReturningValue(5), mReturningValue(6), mReturningValue(7), mReturningValue(8), mReturningValue(9), mReturningValue(10), mReturningValue(11), mReturningValue(12), mReturningValue(13), mReturningValue(14)) Then
            MsgBox("Import úspěšně dokončen", MsgBoxStyle.Information, "Import zaslaných balíčků")
        End If


    End Sub

    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        FAdmin.ShowDialog()
    End Sub

    ''' <summary>
    ''' Writes recipes that have a pack into XML files in SendRecipes, 201 recipes per full file,
    ''' encoded with EncodeWin under a windows-1250 declaration.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim mValueXML As String
        Dim mValueXMLEnd As String
        Dim mValue As Integer
        Dim mValue2 As Integer
        Dim i As Long
        Dim i2 As Long
        Dim i3 As Long
        Dim mUseCash As Boolean
        Dim mSeznamReceptu() As String
        Dim b() As Byte
        Dim mSB As New System.Text.StringBuilder
        Dim mTextReceipt As String

        Dim mString As String

        mValueXML = "<?xml version=""1.0"" encoding = ""windows-1250""?><ECF><CookRecipes>"
        mValueXMLEnd = "</CookRecipes></ECF>"
        mValue = 0
        mValue2 = 0
        mUseCash = False

        mSeznamReceptu = SelectSQLArray("SELECT rID FROM Recipe WHERE RPACK IS not NULL")

        For i = 0 To UBound(mSeznamReceptu)

            ' Nothing is appended until mUseCash turns on after the fixed recipe ID below, so that
            ' recipe and every one before it are passed over.
            If mUseCash Then
                ' Loads the recipe into the cache that GetFieldValueRecipe and the two cached
                ' DataTables read, so it must run before the Append calls.
                NacteniReceptuQuick(mSeznamReceptu(i))
                mSB.Append("<Recipe>" &
                                "<Heading>" &
                                    "<ID>" & GetFieldValueRecipe("RID", False) & "</ID>" &
                                    "<NAME><![CDATA[" & GetFieldValueRecipe("RNAME", False) & "]]></NAME>" &
                                    "<NOTE><![CDATA[" & GetFieldValueRecipe("RNOTE", False) & "]]></NOTE>" &
                                    "<PROCEDURE><![CDATA[" & GetFieldValueRecipe("RPROCEDURE", False) & "]]></PROCEDURE>" &
                                    "<BODYCOUNT>" & GetFieldValueRecipe("RBODYCOUNT", False) & "</BODYCOUNT>" &
                                    "<UNIT><![CDATA[" & GetFieldValueRecipe("RUNIT", False) & "]]></UNIT>" &
                                    "<NOCONVERSION><![CDATA[" & GetFieldValueRecipe("RNOCONVERSION", False) & "]]></NOCONVERSION>" &
                                    "<TIME>" & GetFieldValueRecipe("RTIME", False) & "</TIME>" &
                                    "<AUTHOR><![CDATA[" & GetFieldValueRecipe("RAUTHOR", False) & "]]></AUTHOR>" &
                                    "<PACK>" & GetFieldValueRecipe("RPACK", False) & "</PACK>" &
                                    "<RATING>" & GetFieldValueRecipe("RRATING", False) & "</RATING>" &
                                    "<DIFICULTY>" & GetFieldValueRecipe("RDIFFICULTY", False) & "</DIFICULTY>" &
                                "</Heading>")

                For i2 = 0 To CashRecipeIngredientsDataTable.Rows.Count - 1
                    mSB.Append("<INGREDIENTS><LIST>" & GetFieldValueIngredientRecipe("RLIST", i2, False) & "</LIST>" &
                                        "<CAPTION><![CDATA[" & GetFieldValueIngredientRecipe("RCAPTION", i2, False) & "]]></CAPTION>" &
                                        "<QUANTITY>" & GetFieldValueIngredientRecipe("RQUANTITY", i2, False) & "</QUANTITY>" &
                                        "<UNIT><![CDATA[" & GetFieldValueIngredientRecipe("RUNIT", i2, False) & "]]></UNIT>" &
                                        "<ISTITLE>" & GetFieldValueIngredientRecipe("RISTITLE", i2, False) & "</ISTITLE>" &
                                        "<NOTE><![CDATA[" & GetFieldValueIngredientRecipe("RNOTE", i2, False) & "]]></NOTE>" & "</INGREDIENTS>")
                Next

                For i3 = 0 To CashRecipeCategoriesDataTable.Rows.Count - 1

                    ' Categories are written as the value eIDToCategory returns for each
                    ' RCATEGORY_ID.
                    mSB.Append("<CATEGORIES><ID>" & eIDToCategory(CInt(CashRecipeCategoriesDataTable.Rows(i3)("RCATEGORY_ID").ToString), False) & "</ID></CATEGORIES>")

                Next

                mSB.Append("</Recipe>")
            End If


            mValue = mValue + 1
            ' mValue counts every recipe, whether or not it was appended, so a chunk closes at the
            ' 201st: the counter is incremented before the test and reset to 0 after it.
            If mValue > 200 Then
                mValue2 = mValue2 + 1
                ' File numbers come from mValue2, which also advances for chunks that were passed
                ' over, so the first file written may have a number above 1.
                If mUseCash Then My.Computer.FileSystem.WriteAllText(App.PathApplicationData & "\SendRecipes\" & "XMLRecipe_" & mValue2 & ".xml", mValueXML & mSB.ToString & mValueXMLEnd, False, EncodeWin)
                mSB.Clear()
                mValue = 0
            End If

            If mSeznamReceptu(i) = "A815427224200781054414033" Then mUseCash = True 'jen debug

        Next
        ' The last partial chunk takes the next number after the final full one.
        If mUseCash And mSB.Length > 0 Then My.Computer.FileSystem.WriteAllText(App.PathApplicationData & "\SendRecipes\" & "XMLRecipe_" & mValue2 + 1 & ".xml", mValueXML & mSB.ToString & mValueXMLEnd, False, EncodeWin)

        mTextReceipt = ""

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Uploads one fixed local file through UploadECFFTP.
        UploadECFFTP("t:\NTBBackup\Private\20140322_114256.jpg")
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        ' Passes a fixed local file and the folder name "Main" to mUploadXMLRecipeFile.
        mUploadXMLRecipeFile("c:\Temp_PDF\aaa.pdf", "Main")

    End Sub
End Class
