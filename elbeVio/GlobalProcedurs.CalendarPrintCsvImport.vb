' Handles several recipe and calendar jobs: moving a calendar entry to another date or dish,
' scaling ingredient quantities to a new body count, opening the print preview for recipes or a
' menu, filling the shopping-list grid, comparing the local date with a downloaded one, importing
' older recipe files, and running SQL lines from a file. The import path runs LoadOldECF, then
' ImportCSVRecipeFile for each file, then Splitt, which calls RozdeleniSplit twice: once to count
' columns and rows, once to fill a two-dimensional array. These routines share module-level state
' such as SelectedIds, CashRecipe, ConvertCashRecipe and the FInfo progress form.
Imports System.Text
Imports System.IO
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports FirebirdSql.Data.FirebirdClient
Imports System.ComponentModel
Imports System.Math
Imports elbeVio.XGetWebData
Imports ICSharpCode.SharpZipLib.Zip
Imports System.Runtime.InteropServices


Partial Module GlobalProcedurs

    ''' <summary>
    ''' Moves one calendar entry, found by rID, to a new date and dish. It only writes when the
    ''' entry would not clash with another entry of the same parent at the target slot.
    ''' </summary>
    Public Sub eEditRecipeToCallendar(ByVal mDate As Date, ByVal mDish As Integer, ByVal mID As String)
        Dim NewDate As Integer = eDateToInteger(mDate)

        ' Doubling single quotes keeps an ID that contains an apostrophe valid inside the SQL
        ' string literal.
        Dim QuotedID As String = "'" & Replace(mID, "'", "''") & "'"

        Dim ActualValues(1), isParentID As String
        ActualValues(0) = SelectSQL("SELECT rDate FROM Callendar WHERE rID = " & QuotedID)
        ActualValues(1) = SelectSQL("SELECT rDish FROM Callendar WHERE rID = " & QuotedID)

        ' Entries created together share rParentID, so the parent ID is what the duplicate check
        ' below compares.
        isParentID = SelectSQL("SELECT rParentID FROM Callendar WHERE rID = " & QuotedID)

        ' Nothing happens when both date and dish are unchanged. Because of this the entry itself
        ' can never be counted by the parent check, since at least one of its stored values
        ' differs from the target.
        If Not (CStr(NewDate) = ActualValues(0) And CStr(mDish) = ActualValues(1)) Then
            Dim Prom = SelectSQL("SELECT count(*) FROM Callendar WHERE rParentID = '" & Replace(isParentID, "'", "''") & "' AND rDish = " & mDish & " AND rDate = " & NewDate)

            If Prom = "0" Then

                ' --- Generovani rOrder -------------
                Dim rOrder As Integer
                ' New order is the highest existing order in the target slot plus one. For
                ' example, a max of 3 gives 4, and an empty slot or a max of 0 gives 1.
                Dim flOrder As String = SelectSQL("SELECT max(rOrder) FROM Callendar WHERE rDish = " & mDish & " AND rDate = " & NewDate)
                If flOrder = "0" Or flOrder = "" Then
                    rOrder = 1
                Else
                    rOrder = CInt(flOrder) + 1
                End If

                ' --- Update ------------------------
                ExecuteSQL("UPDATE Callendar SET rDish = " & mDish &
                           ", rOrder = " & rOrder & _
                           ", rDate = " & SaveField(CStr(NewDate), 1) & _
                           " WHERE rID = " & QuotedID, False)
            Else
                ' Shown when the same parent already has an entry at the target dish and date; the
                ' entry stays where it was.
                MsgBox(Lng("CAL00019") & ".", MsgBoxStyle.Exclamation, Lng("ERR00011"))
            End If
        End If

    End Sub

    ''' <summary>
    ''' Rescales a recipe's ingredient quantities from its stored BodyCount to mNewBodyCount.
    ''' Recipes flagged IsNoConversion, or with a BodyCount of zero or less, are left untouched,
    ''' which also avoids dividing by zero.
    ''' </summary>
    Public Sub ConvertRecipe(ByRef mRecipe As Recipe, ByVal mNewBodyCount As Double)
        If Not mRecipe.IsNoConversion And mRecipe.BodyCount > 0 Then
            For mI As Integer = 0 To UBound(mRecipe.Ingredients_)
                ' Non-numeric quantities and quantities of zero or less are neither changed nor
                ' flagged IsConvert.
                If IsNumeric(mRecipe.Ingredients_(mI).Quantity) Then
                    If CDbl(mRecipe.Ingredients_(mI).Quantity) > 0 Then
                        ' Quantity per person times the new count. For example, 300 for 4 persons
                        ' gives 75 per person, and 75 × 6 gives 450 for 6 persons.
                        Dim mOneBodyConvert As Double = CDbl(mRecipe.Ingredients_(mI).Quantity) / mRecipe.BodyCount
                        mRecipe.Ingredients_(mI).Quantity = CStr(mOneBodyConvert * mNewBodyCount)
                        mRecipe.Ingredients_(mI).IsConvert = True
                    End If
                End If
            Next
            ' BodyCount is updated only after the loop, so every ingredient is divided by the old
            ' count.
            mRecipe.BodyCount = mNewBodyCount
            ' Module-level flag telling other code that the cached recipe now holds converted
            ' quantities.
            ConvertCashRecipe = True
        End If
    End Sub

    ''' <summary>
    ''' Builds a comma-separated ID list, renders preview HTML for it and shows the print dialog
    ''' modally. With no ActualId the current selection in SelectedIds is printed.
    ''' </summary>
    Public Sub PrintRecipeMenu(Optional ByVal ActualId As String = "", Optional ByVal mIsMenu As Boolean = False)
        Dim IDs As New System.Text.StringBuilder
        Dim mListWindows As Integer


        If mIsMenu Then
            mListWindows = 9
        Else
            mListWindows = 4
        End If

        If ActualId = "" Then
            For mI As Integer = 0 To UBound(SelectedIds)
                If mI > 0 Then IDs.Append(",")
                IDs.Append(SelectedIds(mI))
            Next
        Else
            IDs.Append(ActualId)
            ' A single explicit ID replaces the whole selection, so later code that reads
            ' SelectedIds sees only this recipe.
            ReDim SelectedIds(0)
            SelectedIds(0) = ActualId
        End If

        With FPrint

            If UBound(SelectedIds) = 0 And Not mIsMenu Then

                If SelectSQL("SELECT rIsOnlineRecipe FROM Recipe WHERE rID =" & SaveField(SelectedIds(0), "0")) = "1" Then

                Else
                    ' Preview slot 4 holds recipe HTML. RecipePreviewHtm fills it and
                    ' PreviewHtml(4) reads it back for the browser.
                    RecipePreviewHtm(IDs.ToString, 4)
                    .WebBrowser.DocumentText = PreviewHtml(4)
                End If
            Else
                If Not mIsMenu Then
                    RecipePreviewHtm(IDs.ToString, 4)
                    .WebBrowser.DocumentText = PreviewHtml(4)
                Else
                    ' Menus use preview slot 9 instead of 4.
                    RecipePreviewHtm(IDs.ToString, 9)
                    .WebBrowser.DocumentText = PreviewHtml(9)
                End If
            End If

            ' The checkbox is set to match the mode the preview was built in before the dialog
            ' opens.
            .FIsMenu.Checked = mIsMenu
            .ShowDialog()
        End With


    End Sub



    ''' <summary>
    ''' Fills the shopping-list dialog grid with every non-title ingredient of the given recipes,
    ''' each row pre-checked, and then shows the dialog. When mIDs is Nothing the grid stays empty
    ''' but the dialog still opens.
    ''' </summary>
    Public Sub mAddRecipesToShoppingList(ByVal mIDs() As String, Optional ByVal SelectedSetSelect As Boolean = True)
        Dim ColoredRow As Color = Color.White

        With FAddShoppingList.FGridIngredients

            .Rows.Clear()

            ' Row index starts at the grid's row count after clearing and is advanced by hand
            ' after each added row.
            Dim rPosR As Integer = .RowCount

            If Not mIDs Is Nothing Then


                ' A single ID equal to the recipe already loaded in the cache is read from the
                ' cached tables, so no database query is needed. Rows from this path always stay
                ' white.
                If UBound(mIDs) = 0 And mIDs(0) = GetFieldValueRecipe("RID", False) Then

                    For mRecords As Integer = 0 To CashRecipeIngredientsDataTable.Rows.Count - 1
                        ' Only rows whose RISTITLE is 0 are added; heading rows are skipped.
                        If GetFieldValueIngredientRecipe("RISTITLE", mRecords, False) = 0 Then
                            ' Both branches fill the same nine columns: ingredient ID, recipe ID,
                            ' checked flag, quantity, unit, caption, body count, recipe unit,
                            ' recipe name.
                            .Rows.Add()
                            .Item(1, rPosR).Value = GetFieldValueIngredientRecipe("RRECIPE_ID", mRecords, False)
                            .Item(0, rPosR).Value = GetFieldValueIngredientRecipe("RID", mRecords, False)  ' Id Ingredience
                            .Item(2, rPosR).Value = True
                            ' Zero quantities, in either the "0,00" or the "0" form, show as an
                            ' empty cell rather than a number.
                            If GetFieldValueIngredientRecipe("RQUANTITY", mRecords, False) <> "0,00" And GetFieldValueIngredientRecipe("RQUANTITY", mRecords, False) <> "0" Then
                                .Item(3, rPosR).Value = RemoveNullDecimal(GetFieldValueIngredientRecipe("RQUANTITY", mRecords, False))
                            Else
                                .Item(3, rPosR).Value = ""
                            End If
                            .Item(4, rPosR).Value = GetFieldValueIngredientRecipe("RUNIT", mRecords, False)
                            .Item(5, rPosR).Value = GetFieldValueIngredientRecipe("RCAPTION", mRecords, False)
                            .Item(6, rPosR).Value = GetFieldValueRecipe("RBODYCOUNT", False)
                            .Item(7, rPosR).Value = GetFieldValueRecipe("RUNIT", False)
                            .Item(8, rPosR).Value = GetFieldValueRecipe("RNAME", False)

                            For mColumns As Integer = 0 To .ColumnCount - 1
                                .Item(mColumns, rPosR).Style.BackColor = ColoredRow
                            Next
                            rPosR += 1
                        End If
                    Next
                Else
                    ' Any other ID list is read from the database one recipe at a time.
                    For mRecipes As Integer = 0 To UBound(mIDs)

                        Dim SelectArray(,) As String = SelectSQLArrayExpanded("SELECT rName, rBodyCount, rNoConversion, rUnit FROM Recipe WHERE rId = '" & Replace(mIDs(mRecipes), "'", "''") & "'")
                        ' For recipes marked as not convertible, the body count column shows "-"
                        ' instead of a number.
                        If SelectArray(2, 0) = "True" Then SelectArray(1, 0) = "-"


                        Dim SelectIngredient(,) As String = SelectSQLArrayExpanded("SELECT rID, rQuantity, rUnit, rCaption, rNote FROM Ingredients WHERE rIsTitle = 0 AND rRecipe_ID = '" & Replace(mIDs(mRecipes), "'", "''") & "'")

                        For mRecords As Integer = 0 To UBound(SelectIngredient, 2)
                            ' Rows with an empty ingredient ID are skipped, so no blank grid row
                            ' is added for them.
                            If SelectIngredient(0, mRecords) <> "" Then

                                .Rows.Add()
                                .Item(1, rPosR).Value = mIDs(mRecipes)
                                .Item(0, rPosR).Value = SelectIngredient(0, mRecords)  ' Id Ingredience
                                .Item(2, rPosR).Value = True

                                If SelectIngredient(1, mRecords) <> "0,00" And SelectIngredient(1, mRecords) <> "0" Then
                                    .Item(3, rPosR).Value = RemoveNullDecimal(SelectIngredient(1, mRecords))
                                Else
                                    .Item(3, rPosR).Value = ""
                                End If

                                .Item(4, rPosR).Value = SelectIngredient(2, mRecords)
                                .Item(5, rPosR).Value = SelectIngredient(3, mRecords)


                                .Item(6, rPosR).Value = SelectArray(1, 0)  ' Pocet osob
                                .Item(7, rPosR).Value = SelectArray(3, 0)  ' Unit
                                .Item(8, rPosR).Value = SelectArray(0, 0)  ' Nazev receptu

                                For mColumns As Integer = 0 To .ColumnCount - 1
                                    .Item(mColumns, rPosR).Style.BackColor = ColoredRow
                                Next
                                rPosR += 1
                            End If
                        Next
                        ' Background alternates per recipe between white and light grey (243, 243,
                        ' 243), so the ingredients of neighbouring recipes are visually grouped.
                        If ColoredRow = Color.White Then
                            ColoredRow = Color.FromArgb(243, 243, 243)
                        Else
                            ColoredRow = Color.White
                        End If
                    Next

                End If



            End If
        End With

        FAddShoppingList.ShowDialog()

    End Sub

    ''' <summary>
    ''' Downloads a date string and, when it differs from the local date, stores its year and month
    ''' in App.OriginalSysDate.
    ''' </summary>
    Public Sub CheckDate()
        Try
            Dim NowDate As String = Functions.DownloadInfoFile("http://www.recipe-service.example/ek_801531ASSF1time.php")
            If Not NowDate = "" Then

                ' The downloaded value is compared as text with the local date in dd.MM.yyyy form,
                ' so it must use that exact format to match.
                If Not Format(Now, "dd.MM.yyyy") = NowDate Then
                    Dim mSplit() As String = Split(NowDate, ".")
                    If UBound(mSplit) > 1 Then
                        ' A value of the form dd.MM.yyyy gives yyyyMM. With fewer than three
                        ' dot-separated parts nothing is stored.
                        App.OriginalSysDate = mSplit(2) & mSplit(1)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Imports every .ecd file from the project's incoming folder and moves each file that imports
    ''' without failures to the loaded folder, updating the info form as it goes.
    ''' </summary>
    Public Sub LoadOldECF()

        FInfo.Show()
        Dim mFiles() As String = System.IO.Directory.GetFiles(App.PathProject & "\_ZaslaneRecepty\Načíst\")
        ' Maximum is the last file index rather than the file count, which matches the zero-based
        ' index passed to InfoRepainted in the loop.
        FInfo.FProgress.Maximum = UBound(mFiles)
        InfoRepainted(1)

        For mI As Integer = 0 To UBound(mFiles)
            ' The extension check ignores case; other files in the folder are neither imported nor
            ' moved.
            If LCase(Microsoft.VisualBasic.Right(mFiles(mI), 4)) = ".ecd" Then
                InfoRepainted(mI)
                If ImportCSVRecipeFile(mFiles(mI)) Then

                    ' The source is deleted only after the copy is confirmed to exist, so a file
                    ' that failed to import or to copy stays for a later run.
                    System.IO.File.Copy(mFiles(mI), App.PathProject & "\_ZaslaneRecepty\Načteno\" & mFileSuck(mFiles(mI)))
                    If System.IO.File.Exists(App.PathProject & "\_ZaslaneRecepty\Načteno\" & mFileSuck(mFiles(mI))) Then
                        System.IO.File.Delete(mFiles(mI))
                    End If
                End If
            End If
        Next
        FInfo.Close()
    End Sub

    ''' <summary>
    ''' Parses one older recipe file and saves each record as a recipe with its ingredients. It
    ''' returns False when any record was skipped or failed, or when an exception occurred.
    ''' </summary>
    Public Function ImportCSVRecipeFile(ByVal mFile As String) As Boolean
        Dim mFalse As Integer = 0
        Dim ReturnValue As Boolean = True
        Dim Text As String = ""

        Dim IdRecipe As Integer = 0
        Dim IdFields As Integer = 0
        Dim CategoryName As String = ""
        Dim FRecipeText As String = mFileSuck(mFile)

        Try

            ReturnValue = True
            Text = My.Computer.FileSystem.ReadAllText(mFile, EncodeWin)

            Dim EcFields As String = "ID;Kategorie;Nazev;Suroviny;Postup;PocetOsob;CasovaNarocnost;Hodnoceni;Narocnost;Autor;Vyzkouseno;Obrazek;Puvod;Odeslano;Poznamka;Neprepocitavat"

            Dim Annot(,) As String
            ReDim Annot(0, 0)


            ' Splits records on line breaks and fields on "|", starting at row 1 with a row cap of
            ' 9999999. IdRecipe receives the highest column index found in the first record.
            Splitt(Text, "|", IdRecipe, 9999999, Annot, 1)


            For mI As Integer = 0 To UBound(Annot, 2)

                FInfo.FInfoText.Text = "Import receptů z ECF v 1.8 a starší (" & FRecipeText & " - " & mI + 1 & ") ..."

                FInfo.FInfoText.Refresh()
                FInfo.FInfoText.Refresh()

                Dim SplitRecipe() As String
                Dim MyLineData() As String

                ' A highest column index of 13 means the file has no note or no-conversion
                ' columns. Both the value array and the field-name list are then two entries
                ' shorter.
                If IdRecipe = 13 Then
                    ReDim MyLineData(12)
                Else
                    ReDim MyLineData(14)
                End If

                ' Only the first record's first field has the form "id;category". The category
                ' taken from it, or "0" when it is missing, is used for every record in the file.
                If mI = 0 Then
                    Dim TupleSplit() As String = Split(Annot(0, mI), ";")

                    MyLineData(0) = TupleSplit(0)   ' Id recipe
                    If UBound(TupleSplit) > 0 Then
                        CategoryName = TupleSplit(1)
                    End If
                    If CategoryName = "" Then
                        CategoryName = "0"
                    End If

                Else
                    MyLineData(0) = Annot(0, mI)   ' Id recipe

                End If


                ' Records with a non-numeric category column or a blank name are counted as
                ' failures and skipped.
                If IsNumeric(Annot(1, mI)) = False Then
                    mFalse += 1
                    Continue For
                End If

                ' A non-numeric category prefix makes CInt throw, and the outer Catch then returns
                ' False for the whole file.
                MyLineData(1) = mConversionCategory(CInt(CategoryName), CInt(Annot(1, mI)))   ' Category
                MyLineData(2) = Annot(2, mI)  'name
                If Trim(MyLineData(2)) = "" Then
                    mFalse += 1
                    Continue For
                End If


                MyLineData(3) = Annot(4, mI)  'Procedure
                MyLineData(4) = Annot(5, mI)  'BodyCount
                MyLineData(5) = Annot(6, mI)  'Time
                MyLineData(6) = Annot(7, mI)  'rating
                MyLineData(7) = Annot(8, mI)  'difficulty
                MyLineData(8) = Annot(9, mI)  'author
                MyLineData(9) = Annot(10, mI)  'verifing
                MyLineData(10) = Annot(11, mI)  'picture
                If Not IdRecipe = 13 Then
                    MyLineData(11) = Annot(14, mI)  'note
                    MyLineData(12) = Annot(15, mI)  'no conversion
                    MyLineData(13) = Format(File.GetCreationTime(mFile), "dd.MM.yyyy")  ' Date
                    MyLineData(14) = FRecipeText  ' Temp
                    SplitRecipe = Split("rID,rCategory_ID,rName,rProcedure,rBodyCount,rTime,rRating,rDifficulty,rAuthor,rVerifing,rPicture,rNote,rNoConversion,rDate,rTemp", ",")
                Else
                    MyLineData(11) = Format(File.GetCreationTime(mFile), "dd.MM.yyyy")  ' Date
                    MyLineData(12) = FRecipeText  ' Temp
                    SplitRecipe = Split("rID,rCategory_ID,rName,rProcedure,rBodyCount,rTime,rRating,rDifficulty,rAuthor,rVerifing,rPicture,rDate,rTemp", ",")
                End If

                ' The ingredient text is parsed into the shared CashRecipe, so its ingredient list
                ' is overwritten for each record.
                Call eReformatIngredients(Annot(3, mI), CashRecipe.Ingredients_)


                Dim SplitIngredient = Split("rID,rIsTitle,rRecipe_ID,rList,rQuantity,rUnit,rCaption", ",")
                EcFields = "ID;Kategorie;Nazev;Suroviny;Postup;PocetOsob;CasovaNarocnost;Hodnoceni;Narocnost;Autor;Vyzkouseno;Obrazek;Puvod;Odeslano"


                ' One column per ingredient: a new ID from GenerCislo, the title flag, the recipe
                ' ID, a 1-based list position, quantity, unit and text, in the order of
                ' SplitIngredient.
                Dim DataIngredients(6, UBound(CashRecipe.Ingredients_)) As String
                For mD As Integer = 0 To UBound(CashRecipe.Ingredients_)
                    DataIngredients(0, mD) = GenerCislo()
                    DataIngredients(1, mD) = CashRecipe.Ingredients_(mD).IsTitle
                    DataIngredients(2, mD) = MyLineData(0)
                    DataIngredients(3, mD) = mD + 1
                    DataIngredients(4, mD) = CashRecipe.Ingredients_(mD).Quantity
                    DataIngredients(5, mD) = CashRecipe.Ingredients_(mD).Unit
                    DataIngredients(6, mD) = CashRecipe.Ingredients_(mD).Text
                Next


                ' Result codes 0 and 1 go on to the next record and 3 counts a failure; any other
                ' value is ignored.
                IdFields = eQuickSaveRecipeMenu(MyLineData(0), SplitRecipe, MyLineData, SplitIngredient, DataIngredients, "", False, "", False, "", False, "", True)

                If IdFields = 0 Then Continue For
                If IdFields = 1 Then Continue For
                If IdFields = 3 Then mFalse += 1

            Next

            If mFalse > 0 Then ReturnValue = False


        Catch
            ReturnValue = False
        End Try

        Return ReturnValue

    End Function

    ''' <summary>
    ''' Parses delimited text into Databaze_(column, row) in two passes. The first pass only counts
    ''' columns and rows; after the array is sized, the second pass fills it. Rows before StartRadek
    ''' are then dropped.
    ''' </summary>
    Public Function Splitt(ByVal Str_ As String, ByVal Oddelovac_ As String, ByRef PocetSloupcu_ As Long, ByVal PocetRadku_ As Double, ByRef Databaze_ As String(,), ByVal StartRadek As Long) As Boolean
        Dim Databaze(,) As String
        Splitt = True
        PocetSloupcu_ = 0
        ReDim Databaze(0, 0)

        ' --- ZJISTENI POTREBNEHO POCTU SLOUPCU ---
        RozdeleniSplit(Str_, Oddelovac_, PocetRadku_, PocetSloupcu_, Databaze, True)

        ReDim Databaze(PocetSloupcu_, 0)
        If Not RozdeleniSplit(Str_, Oddelovac_, PocetRadku_, PocetSloupcu_, Databaze, False) Then Splitt = False

        ' Posunuti o polozky -------------------
        If UBound(Databaze, 2) >= StartRadek - 1 Then

            ReDim Databaze_(UBound(Databaze, 1), UBound(Databaze, 2) - (StartRadek - 1))

            For mC As Double = 0 To UBound(Databaze, 2) - (StartRadek - 1)
                For mR As Double = 0 To UBound(Databaze, 1)
                    Databaze_(mR, mC) = Databaze(mR, mC + (StartRadek - 1))
                Next
            Next
            PocetRadku_ -= StartRadek - 1
        Else
            PocetRadku_ = 0
            PocetSloupcu_ = 0
        End If

        If Not Err.Number = 0 Then
            Splitt = False
            Err.Clear()
        End If
    End Function

    ''' <summary>
    ''' Walks the string one character at a time, tracking the field index (PocetSlovicek) and row
    ''' index (DelkaAktualnihoSloupce). When IsZkouska is True it only counts; otherwise it writes
    ''' characters into Databaze and grows its rows.
    ''' </summary>
    Public Function RozdeleniSplit(ByVal Retezec_ As String, ByVal Oddelovac_ As String, ByRef PocetRadku_ As Double, ByRef PocetSloupcu_ As Long, ByRef Databaze(,) As String, ByVal IsZkouska As Boolean) As Boolean

        Dim IsSign As Boolean 'Znak (" nebo /)
        Dim Pocitadlo As Double
        Dim Pismeno As String
        Dim DelkaAktualnihoSloupce As Double
        Dim PocetSlovicek As Long
        Dim PocetSloupcu As Long


        RozdeleniSplit = True
        On Error GoTo Konec

        ' --- Cyklus pro prochazeni celeho retezce ---
        Pocitadlo = 0
        DelkaAktualnihoSloupce = 0
        PocetSlovicek = 0
        ' Starts at 100 as a provisional column limit. The first line break in row 0 replaces it
        ' with that row's highest field index.
        PocetSloupcu = 100


        For Pocitadlo = 1 To Len(Retezec_)
            Pismeno = Mid(Retezec_, Pocitadlo, 1)

            ' --- Vyhodnocuje zda-li se jedna o specialni znaky ---
            Select Case Pismeno

                ' --- Uvozovky ----------------------
                Case ("""")

                    ' Quotes toggle quoted mode, in which separators and CR are kept as text.
                    ' Quotes in fields beyond the column limit are ignored.
                    If Not PocetSloupcu < PocetSlovicek Then

                        If IsSign Then
                            ' Vyhled jestli je uvozovka dvojmo
                            If Mid(Retezec_, Pocitadlo + 1, 1) = ("""") Then
                                ' Inside quotes, a doubled quote adds one literal quote and skips
                                ' the second one.
                                If Not IsZkouska Then Databaze(PocetSlovicek, DelkaAktualnihoSloupce) = Databaze(PocetSlovicek, DelkaAktualnihoSloupce) & Pismeno
                                Pocitadlo += 1
                            Else
                                IsSign = False
                            End If
                        Else
                            IsSign = True
                        End If

                    End If

                    ' Uvozovky - konec

                    ' --- Kontroluje oddelovac (rovna jako normalni pismeno) ---
                Case Oddelovac_

                    If Not PocetSloupcu < PocetSlovicek Then

                        ' --- Kontroluje, zda se nenachazi v sloupci ---
                        If IsSign Then
                            If Not IsZkouska Then Databaze(PocetSlovicek, DelkaAktualnihoSloupce) = Databaze(PocetSlovicek, DelkaAktualnihoSloupce) & Pismeno

                        Else

                            ' --- Navyseni sloupce ---

                            If Not PocetSloupcu = 0 Then
                                ' A separator reached when the field index already equals the
                                ' column limit advances the row index. Later characters on that
                                ' line are then dropped, because the field index exceeds the
                                ' limit.
                                If PocetSloupcu = PocetSlovicek Then

                                    DelkaAktualnihoSloupce += 1

                                    If Not IsZkouska Then
                                        ReDim Preserve Databaze(PocetSloupcu, DelkaAktualnihoSloupce)
                                    End If

                                End If

                            End If


                            PocetSlovicek = PocetSlovicek + 1

                        End If
                    End If


                ' CR outside quotes ends a row and resets the field index. A following LF is
                ' consumed as well.
                Case (vbCr)

                    ' --- Kontroluje, zda se nenachazi v sloupci ---
                    If IsSign Then
                        ' Temami nikdy
                        If PocetSloupcu >= PocetSlovicek And Not IsZkouska Then Databaze(PocetSlovicek, DelkaAktualnihoSloupce) = Databaze(PocetSlovicek, DelkaAktualnihoSloupce) & Pismeno
                    Else

                        ' Only the first row sets the column limit.
                        If DelkaAktualnihoSloupce = 0 Then
                            PocetSloupcu = PocetSlovicek
                        End If


                        PocetSlovicek = 0

                        ' --- Konec z duvodu rychlosti ---------------

                        If PocetRadku_ = DelkaAktualnihoSloupce Then
                            ' Stops once the row index reaches the cap, so no row is added past
                            ' the requested number.
                            Exit For

                        Else

                            DelkaAktualnihoSloupce += 1

                            If Not IsZkouska Then ReDim Preserve Databaze(PocetSloupcu, DelkaAktualnihoSloupce)

                            If Mid(Retezec_, Pocitadlo + 1, 1) = vbLf Then
                                Pocitadlo += 1
                            End If
                        End If

                    End If

                    ' --- Normalni pismena --------------
                Case Else

                    ' Ordinary characters are appended only when the field index is within the
                    ' column limit.
                    If PocetSloupcu >= PocetSlovicek And Not IsZkouska Then Databaze(PocetSlovicek, DelkaAktualnihoSloupce) += Pismeno

            End Select
        Next


        If Not IsZkouska Then

            Dim mContinue As Boolean = True

            ' Kontrola posledneho radku, zda neobsahuje prazdno ----------------
            For mI As Long = 0 To UBound(Databaze, 1)
                ' A final line break leaves an empty last row. It is removed when every cell in it
                ' is empty.
                If Not Databaze(mI, DelkaAktualnihoSloupce) = "" Then
                    mContinue = False
                    Exit For
                End If
            Next

            If mContinue Then
                ReDim Preserve Databaze(PocetSloupcu, (DelkaAktualnihoSloupce - 1))
            End If

        End If


        ' Both outputs are upper bounds, not counts: the highest column index and the highest row
        ' index.
        PocetSloupcu_ = PocetSloupcu
        PocetRadku_ = DelkaAktualnihoSloupce


Konec:
        ' Any runtime error jumps here, and the function returns False after clearing Err.
        If Not Err.Number = 0 Then
            RozdeleniSplit = False
            Err.Clear()
        End If

    End Function

    ''' <summary>
    ''' Execute SQL commands from file executesql.sql
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ExecuteSQLFromFile()
        ' Runs each non-empty line of executesql.sql as a separate statement after the user
        ' confirms, then deletes the file so it runs only once.
        Try
            If File.Exists(App.Path & "\executesql.sql") Then
                If MsgBox(Lng("MAI00195") & "." & vbNewLine & Lng("MAI00196") & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Lng("GLO00007")) = vbYes Then
                    Dim mText As String = My.Computer.FileSystem.ReadAllText(App.Path & "\executesql.sql", EncodeWin)
                    ' Lines are split on CR LF, so a statement that spans several lines is
                    ' executed as separate pieces.
                    Dim mSeparate() As String = Split(mText, vbNewLine)
                    For mI As Integer = 0 To UBound(mSeparate)
                        If Not mSeparate(mI) = "" Then
                            ExecuteSQL(mSeparate(mI), False)
                        End If

                    Next
                    File.Delete(App.Path & "\executesql.sql")

                    MsgBox(Lng("MAI00197") & ".", MsgBoxStyle.Information, Lng("GLO00015"))


                End If
            End If
        Catch

        End Try

    End Sub


End Module
