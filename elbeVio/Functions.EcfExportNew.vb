' Exports recipes and related data from the Firebird database into ECF packages or plain XML
' files. eExportECF_New builds one XML document per pass. Each document holds recipes, dining
' menus, nutrition entries, nutrition links and, optionally, error-recipe flags, and every
' exported row is marked so the next pass skips it. The document is then written as .xml or zipped
' into an .ecf file, and passes repeat until one finds nothing. nkExportECF writes recipes only,
' splits them across numbered .xml files of a set size and copies the files each recipe lists into
' the temp folder. Both use the App.PathApplicationData\Temp\~1 working folder and the FInfo
' progress dialog, which is shown before the work starts and hidden at the end.
Imports System.IO


Partial Module Functions


#Region "Export"


#Region "ECF New"

    ''' <summary>
    ''' Returns the string "True" once a file was written and "False" when nothing was written.
    ''' After an exception it returns the error text with the stack trace, so callers must compare
    ''' the string rather than read a Boolean. Outside admin mode each pass gets its own file, and
    ''' the loop stops on the first pass that exports nothing. In admin mode a successful write
    ''' zeroes the count, so only one pass runs.
    ''' </summary>
    Public Function eExportECF_New(ByVal mPath As String, _
                                   Optional ByVal mFileName As String = "", _
                                   Optional ByVal mNamePackage As String = "", _
                                   Optional ByVal mDescriptionPackage As String = "", _
                                   Optional ByVal mShowProcesDialog As Boolean = False, _
                                   Optional ByVal mSQLSelect As String = "SELECT rID FROM Recipe WHERE rSending = 0;", _
                                   Optional ByVal ExportErrorRecipes As Boolean = False, _
                                   Optional ByVal ExportedToWeb As Boolean = False, _
                                   Optional ByVal mNoPasswordDiacritic As Boolean = True, _
                                   Optional ByVal mSQLSelectMenu As String = "SELECT rID FROM DININGMENU WHERE rSending = 0;", _
                                   Optional ByVal PackZip As Boolean = True) As String
        Dim mError As String
        Dim CountRecipesInFile As Integer
        Dim Pocitadlo As Integer = 0
        Dim PrekrocenLimitECR As Boolean
        Dim mPoznamkaKeSmazani() As String
        Dim RecipeXML As String
        Dim XMLTexty() As String
        Dim NameFileErrorLog As String
        Dim mSQLWhere As String = ""
        Dim ZipFileName As String

        Try
            ' The trailing semicolon must go so that " AND rTemp is NULL" can be appended later
            ' and the count query stays valid.
            mSQLSelect = RemoveLastSeparator(mSQLSelect, ";")
            If mShowProcesDialog Then
                FInfo.FProgress.Value = 0
                FInfo.Show()
                ' The count query reuses the caller's select by cutting off its first 10
                ' characters. With the default "SELECT rID FROM Recipe WHERE rSending = 0" this
                ' leaves " FROM Recipe WHERE rSending = 0", so any select passed in must start
                ' with a 10-character column clause such as "SELECT rID".
                FInfo.FProgress.Maximum = Firebird.SelectSQL("SELECT count(rID)" + Right(mSQLSelect, Len(mSQLSelect) - 10))
                FInfo.FInfoText.Text = Lng("IMR00011") + "..." '"Exportuji do souboru..."
                FInfo.Refresh()

            End If
            mError = "False"
            ' The working folder is emptied first because it is what gets zipped into the .ecf
            ' archive, and errorlog.log is copied into it later.
            Call ClearDirectory(App.PathApplicationData + "\Temp\~1")
            Call CreateAdresar(App.PathApplicationData + "\Temp\~1\Main")
            Call CreateAdresar(App.PathApplicationData + "\Temp\~1\Ingredient")
            Call CreateAdresar(App.PathApplicationData + "\Temp\~1\Procedure")
            Call CreateAdresar(App.PathApplicationData + "\Temp\~1\Author")
            If Trim(mFileName) = "" Then
                ' With no file name given, the base name is the installation ID followed by the
                ' current day, month, year, hours, minutes and seconds with no separators.
                Dim Datum As String = Format(Now, "ddMMyyyyHHmmss")
                mFileName = App.Ekucharka_ID & Datum
            End If
            ' NameFileErrorLog keeps the base name so that each pass can derive its own file name
            ' from it.
            NameFileErrorLog = mFileName
            If Trim(mNamePackage) = "" Then mNamePackage = mFileName
            Do
                PrekrocenLimitECR = False
                CountRecipesInFile = 0
                If App.EKAdmin = False Then
                    ' Outside admin mode each pass file gets the pass counter appended through
                    ' DoplnZnak, so successive passes do not overwrite one another.
                    mFileName = NameFileErrorLog & DoplnZnak(Pocitadlo, "0", 2)
                Else
                    mFileName = NameFileErrorLog
                End If
                If App.EKAdmin = False Then
                    ' Rows tagged in rTemp by an earlier pass are excluded here, which is what
                    ' moves the loop forward. Admin mode takes every matching row and relies on
                    ' running a single pass.
                    mPoznamkaKeSmazani = Firebird.SelectSQLArray(mSQLSelect & " AND rTemp is NULL")
                Else
                    mPoznamkaKeSmazani = Firebird.SelectSQLArray(mSQLSelect)
                End If



                ' Caption header: application version as Major.Minor.Build, data version, user
                ' name, an unlocked flag with an empty password and today's date as dd.MM.yyyy.
                ' The package name and description sit in CDATA, so they may contain markup
                ' characters.
                Dim mList() As String = New String() { _
                    "<?xml version=""1.0"" encoding = ""windows-1250""?><ECF><Caption><VersionApp>", _
                    My.Application.Info.Version.Major, _
                    ".", _
                    My.Application.Info.Version.Minor, _
                    ".", _
                    My.Application.Info.Version.Build, _
                    "</VersionApp><VersionData>", _
                    App.DataVersion, _
                    "</VersionData><UserName>", _
                    App.NazevUzivatele, _
                    "</UserName><IsLocked>0</IsLocked><Password><![CDATA[]]></Password><Date>", _
                    Format(Now, "dd.MM.yyyy"), _
                    "</Date><RecipesPack><![CDATA[", _
                    mNamePackage, _
                    "]]></RecipesPack><Description><![CDATA[", _
                    mDescriptionPackage, _
                    "]]></Description></Caption><CookRecipes>" _
                    }
                RecipeXML = String.Concat(mList)


                ' XMLTexty is reset for each pass and handed to the recipe generator as a
                ' collector.
                ReDim XMLTexty(0)

                For IDsouboru As Long = 0 To UBound(mPoznamkaKeSmazani)
                    ' Empty entries are skipped and not counted, so an empty result set adds
                    ' nothing to the count that ends the loop.
                    If mPoznamkaKeSmazani(IDsouboru) <> "" Then
                        CountRecipesInFile += 1

                        Dim RecipeXML1 As String = eXMLRecipeGenerate(mPoznamkaKeSmazani(IDsouboru), XMLTexty, ExportedToWeb)
                        If RecipeXML1 <> "" Then RecipeXML += RecipeXML1
                        If mShowProcesDialog Then InfoRepainted(CountRecipesInFile)
                        If App.EKAdmin = False Then
                            ' Tagging the row with 'RP' plus the pass counter removes it from the
                            ' next pass's select and records which file holds it. Quotes in the ID
                            ' are doubled for SQL.
                            Call ExecuteSQL("UPDATE Recipe SET rTemp = 'RP" & Pocitadlo & "' WHERE rID = '" & mPoznamkaKeSmazani(IDsouboru).Replace("'", "''") & "'", False)
                            ' CountRecipesInFile runs across all sections of one pass, so the
                            ' limits are totals. 200 recipes end the recipe section, and the menu,
                            ' nutrition and link sections stop once the running total exceeds 399,
                            ' 600 and 900.
                            If CountRecipesInFile > 199 Then
                                PrekrocenLimitECR = True
                                Exit For
                            End If
                        End If
                    End If
                Next

                RecipeXML &= "</CookRecipes>"


                If App.EKAdmin = False Then 'V Adminu NEEXPORTUJEME Menu !!!
                    RecipeXML &= "<CookMenu>"
                    mSQLSelectMenu = RemoveLastSeparator(mSQLSelectMenu, ";")
                    If mShowProcesDialog Then
                        FInfo.FProgress.Value = 0
                        FInfo.FProgress.Maximum = Firebird.SelectSQL("SELECT count(rID)" + Right(mSQLSelectMenu, Len(mSQLSelectMenu) - 10))
                        FInfo.FInfoText.Text = Lng("IMR00065") + "..." '"Exportuji do souboru MENU
                        FInfo.Refresh()
                    End If
                    ' Previously tagged menus are excluded like recipes. Menus share the running
                    ' count, so a pass already holding 200 recipes still adds menus until the
                    ' total passes 399.
                    mPoznamkaKeSmazani = Firebird.SelectSQLArray(mSQLSelectMenu & " AND rTemp is NULL")
                    For IDsouboru As Long = 0 To UBound(mPoznamkaKeSmazani)
                        If mPoznamkaKeSmazani(IDsouboru) <> "" Then
                            CountRecipesInFile += 1
                            Dim RecipeXML2 As String = eXMLMenuGenerate(mPoznamkaKeSmazani(IDsouboru), ExportedToWeb)
                            If RecipeXML2 <> "" Then RecipeXML &= RecipeXML2
                            If mShowProcesDialog Then InfoRepainted(CountRecipesInFile)
                            If App.EKAdmin = False Then
                                Call ExecuteSQL("UPDATE DININGMENU SET rTemp = 'RP" & Pocitadlo & "' WHERE rID = '" & mPoznamkaKeSmazani(IDsouboru).Replace("'", "''") & "'", False)
                                If CountRecipesInFile > 399 Then
                                    PrekrocenLimitECR = True
                                    Exit For
                                End If
                            End If
                        End If
                    Next

                    RecipeXML &= "</CookMenu>"
                End If

                ' Outside admin mode nutrition rows with rStatus = 1 are exported, and the flag is
                ' cleared to 0 after each one so it drops out of later passes. Admin mode selects
                ' RADMINSTATUS = 2 and changes nothing.
                If App.EKAdmin = False Then
                    mSQLWhere = "rStatus = 1"
                Else
                    mSQLWhere = "RADMINSTATUS = 2"
                End If
                '--- Načtení Nutrition
                RecipeXML &= "<Nutritions>"
                If mShowProcesDialog Then
                    FInfo.FProgress.Value = 0
                    FInfo.FProgress.Maximum = Firebird.SelectSQL("SELECT count(*) FROM NUTRITION WHERE " + mSQLWhere)

                End If
                ' Nutrition entries are keyed by rName, both for generating their XML and for
                ' resetting their status.
                mPoznamkaKeSmazani = Firebird.SelectSQLArray("SELECT rName FROM NUTRITION WHERE " + mSQLWhere)
                For IDsouboru As Long = 0 To UBound(mPoznamkaKeSmazani)
                    If mPoznamkaKeSmazani(IDsouboru) <> "" Then
                        CountRecipesInFile += 1
                        Dim RecipeXML2 As String = eXMLNutritionGenerate(mPoznamkaKeSmazani(IDsouboru))
                        If RecipeXML2 <> "" Then RecipeXML += RecipeXML2
                        If mShowProcesDialog Then InfoRepainted(CountRecipesInFile)
                        If App.EKAdmin = False Then
                            Call ExecuteSQL("UPDATE NUTRITION SET rStatus = 0 WHERE rName = '" & mPoznamkaKeSmazani(IDsouboru).Replace("'", "''") & "'", False)
                            If CountRecipesInFile > 600 Then
                                PrekrocenLimitECR = True
                                Exit For
                            End If
                        End If
                    End If
                Next
                RecipeXML &= "</Nutritions>"
                '---Nutrition Links
                RecipeXML &= "<NutritionLinks>"
                If mShowProcesDialog Then
                    FInfo.FProgress.Value = 0
                    FInfo.FProgress.Maximum = mCIntPlus(Firebird.SelectSQL("SELECT count(*) FROM NUTRITIONLINK WHERE " + mSQLWhere))
                End If
                Dim mPoznamkaKeSmazani2(,) As String = Firebird.SelectSQLArrayExpanded("SELECT NUTRITION_NAME, INGREDIENTS_CAPTION FROM NUTRITIONLINK WHERE " + mSQLWhere)
                ' SelectSQLArrayExpanded is indexed column first and row second here: (0, i) holds
                ' the nutrition name and (1, i) the ingredient caption, so the loop runs over the
                ' second dimension.
                For IDsouboru As Long = 0 To UBound(mPoznamkaKeSmazani2, 2)
                    If mPoznamkaKeSmazani2(0, IDsouboru) <> "" Then
                        CountRecipesInFile += 1
                        RecipeXML &= "<NutritionLink>"
                        ' Both values go inside CDATA sections, so they are written without
                        ' escaping.
                        RecipeXML = RecipeXML + "<Nutrition_Name><![CDATA[" + mPoznamkaKeSmazani2(0, IDsouboru) + "]]></Nutrition_Name>"
                        RecipeXML = RecipeXML + "<Ingredients_Caption><![CDATA[" + mPoznamkaKeSmazani2(1, IDsouboru) + "]]></Ingredients_Caption>"
                        RecipeXML &= "</NutritionLink>"
                        If mShowProcesDialog Then InfoRepainted(CountRecipesInFile)
                        If App.EKAdmin = False Then
                            ' Clearing rStatus keeps the link out of the next pass's select.
                            Call ExecuteSQL("UPDATE NUTRITIONLINK SET rStatus = 0 WHERE NUTRITION_NAME = '" & mPoznamkaKeSmazani2(0, IDsouboru).Replace("'", "''") & "' AND NUTRITION_NAME = '" & mPoznamkaKeSmazani2(0, IDsouboru).Replace("'", "''") & "'", False)
                            If CountRecipesInFile > 900 Then
                                PrekrocenLimitECR = True
                                Exit For
                            End If
                        End If

                    End If
                Next
                RecipeXML &= "</NutritionLinks>"


                ' Error recipes are listed only in a pass that stayed under every limit. Each
                ' entry carries the recipe ID and its rIsErrorRecipe value, and the row is tagged
                ' with the pass counter too.
                If ExportErrorRecipes And Not PrekrocenLimitECR Then
                    mPoznamkaKeSmazani = Firebird.SelectSQLArray("SELECT rID FROM Recipe WHERE rErrorSending = 1")
                    RecipeXML &= "<CookErorRecipes>"
                    For IDsouboru As Long = 0 To UBound(mPoznamkaKeSmazani)
                        If mPoznamkaKeSmazani(IDsouboru) <> "" Then
                            CountRecipesInFile += 1
                            RecipeXML &= "<Recipe><ID>" & mPoznamkaKeSmazani(IDsouboru) & "</ID><IsErrorRecipe>" & Firebird.SelectSQL("SELECT rIsErrorRecipe FROM Recipe WHERE rID='" & mPoznamkaKeSmazani(IDsouboru).Replace("'", "''") & "'") & "</IsErrorRecipe></Recipe>"
                            Call ExecuteSQL("UPDATE Recipe SET rTemp = 'RP" & Pocitadlo & "' WHERE rID = '" & mPoznamkaKeSmazani(IDsouboru).Replace("'", "''") & "'", False)
                        End If

                    Next
                    RecipeXML &= "</CookErorRecipes>"
                End If
                RecipeXML &= "</ECF>"

                ' A pass that exported nothing writes no file, and with the count at zero it also
                ' ends the loop.
                If CountRecipesInFile <> 0 Then


                    ' Plain XML goes straight to the target folder. Otherwise the document is
                    ' saved as recipes.ecd in the working folder and that folder is zipped.
                    If ExportedToWeb Or PackZip = False Then
                        My.Computer.FileSystem.WriteAllText(mPath + "\" + mFileName + ".xml", RecipeXML, False, EncodeWin)
                        mError = "True"
                        If App.EKAdmin Then CountRecipesInFile = 0

                    Else
                        My.Computer.FileSystem.WriteAllText(App.PathApplicationData + "\Temp\~1\recipes.ecd", RecipeXML, False, EncodeWin)
                        If App.EKAdmin = False Then
                            ' Outside admin mode the application's error log is moved into the
                            ' working folder so it travels inside the archive.
                            If System.IO.File.Exists(App.PathApplicationData & "\errorlog.log") = True Then
                                File.Copy(App.PathApplicationData & "\errorlog.log", App.PathApplicationData & "\Temp\~1\errorlog.log")
                                File.Delete(App.PathApplicationData & "\errorlog.log")
                            End If
                        End If
                        ' An empty result from eZipFile is treated as failure: nothing is copied
                        ' and mError keeps its previous value.
                        ZipFileName = eZipFile(App.PathApplicationData & "\Temp\~1\", mFileName & ".ecd", mNoPasswordDiacritic)

                        If ZipFileName <> "" Then
                            mError = "True"
                            ' The archive is copied to the target folder with the .ecf extension
                            ' and the temporary archive is removed. File.Copy throws if the target
                            ' already exists, and that lands in the Catch.
                            File.Copy(ZipFileName, mPath & "\" & mFileName & ".ecf")
                            File.Delete(ZipFileName)
                            If App.EKAdmin = True Then CountRecipesInFile = 0
                        End If

                    End If

                End If

                Pocitadlo += 1
                ' The pass counter advances after every pass, and this guard ends the loop after
                ' 10,000,000 passes even if rows keep turning up.
                If Pocitadlo > 9999999 Then Exit Do
            Loop Until CountRecipesInFile = 0
        Catch ex As Exception
            ' The error text replaces the "True"/"False" result. Rows tagged or reset before the
            ' exception stay changed.
            mError = Err.Description & ControlChars.CrLf & ex.Message & ControlChars.CrLf & ControlChars.CrLf & ex.StackTrace
        End Try

        ' The dialog is hidden after both success and failure because this sits outside the Try.
        If mShowProcesDialog Then
            FInfo.Hide()
        End If
        Return mError
    End Function
#End Region


    ''' <summary>
    ''' Writes the recipes selected by mSQLSelect into plain XML files of at most
    ''' mMaxCountRecipesInXml recipes each, named mFileName followed by a file index. Rows are not
    ''' tagged or updated. With no Try block, exceptions reach the caller, and a normal return is
    ''' always True.
    ''' </summary>
    Public Function nkExportECF(ByVal mPath As String, _
                             Optional ByVal mFileName As String = "", _
                             Optional ByVal mNamePackage As String = "", _
                             Optional ByVal mDescriptionPackage As String = "", _
                             Optional ByVal mShowProcesDialog As Boolean = False, _
                             Optional ByVal mSQLSelect As String = "SELECT rID FROM Recipe WHERE rSending = 0;", _
                             Optional ByVal mMaxCountRecipesInXml As Integer = 10000) As Boolean

        Dim CountRecipesInFile As Integer
        Dim Pocitadlo As Integer = 0
        Dim XMLTexty() As String
        Dim RecipeXML As String
        If mShowProcesDialog Then
            FInfo.FProgress.Value = 0
            FInfo.Show()
            ' The count uses the same trick as the export above: the first 10 characters of
            ' mSQLSelect are replaced by "SELECT count(rID)".
            FInfo.FProgress.Maximum = Firebird.SelectSQL("SELECT count(rID)" + Right(mSQLSelect, Len(mSQLSelect) - 10))
            FInfo.FInfoText.Text = Lng("IMR00011") + "..." '"Exportuji do souboru..."
            FInfo.Refresh()
        End If

        Dim Result As Boolean = False
        ' The working folder is emptied so the files copied below land in a clean folder.
        Call ClearDirectory(App.PathApplicationData + "\Temp\~1")

        If Trim(mFileName) = "" Then
            Dim Datum As String = Format(Now, "ddMMyyyyHHmmss")
            mFileName = App.Ekucharka_ID & Datum
        End If

        If Trim(mNamePackage) = "" Then mNamePackage = mFileName


        Dim mPoznamkaKeSmazani As String() = Firebird.SelectSQLArray(mSQLSelect)


        ' This header shows the version as Major.Minor only, and the Password element holds a 0
        ' after its CDATA section.
        Dim mList() As String = New String() { _
                            "<?xml version=""1.0"" encoding = ""windows-1250""?><ECF><Caption><VersionApp>", _
                            My.Application.Info.Version.Major.ToString, _
                            ".", _
                            My.Application.Info.Version.Minor.ToString, _
                            "</VersionApp><VersionData>", _
                            App.DataVersion, _
                            "</VersionData><UserName>", _
                            App.NazevUzivatele, _
                            "</UserName><IsLocked>0</IsLocked><Password><![CDATA[]]>0</Password><Date>", _
                            Format(Now, "dd.MM.yyyy"), _
                            "</Date><RecipesPack><![CDATA[", _
                            mNamePackage, _
                            "]]></RecipesPack><Description><![CDATA[", _
                            mDescriptionPackage, _
                            "]]></Description></Caption><CookRecipes>" _
                      }
        RecipeXML = String.Concat(mList)

        ReDim XMLTexty(0)
        ' The header is saved so that each new file begins with the same caption.
        Dim RecipeXMLOrig As String = RecipeXML
        Dim IDGallery As Integer = 0
        For IDsouboru As Long = 0 To UBound(mPoznamkaKeSmazani)
            ' CountRecipesInFile counts every recipe across all files, while Pocitadlo counts only
            ' those in the current file.
            CountRecipesInFile += 1
            Pocitadlo += 1
            Dim RecipeXML1 As String = nkXMLRecipeGenerate(mPoznamkaKeSmazani(IDsouboru), XMLTexty)
            If RecipeXML1 <> "" Then
                RecipeXML += RecipeXML1
                ' Each non-blank path in XMLTexty that exists on disk is copied into the working
                ' folder under the name mFileSuck returns. Missing files are skipped silently.
                For cnti As Integer = 0 To UBound(XMLTexty)
                    If Trim(XMLTexty(cnti)) <> "" Then
                        If System.IO.File.Exists(XMLTexty(cnti)) Then
                            File.Copy(XMLTexty(cnti), App.PathApplicationData + "\Temp\~1\" & mFileSuck(XMLTexty(cnti)))
                        End If
                    End If
                    'zkopírovat do adresáře fotky
                Next
            End If
            If mShowProcesDialog Then InfoRepainted(CountRecipesInFile)
            ' With 25 recipes and a limit of 10, name0.xml and name1.xml are written here with 10
            ' recipes each, and the last 5 go to name2.xml after the loop.
            If Pocitadlo >= mMaxCountRecipesInXml Then
                RecipeXML += "</CookRecipes></ECF>"

                My.Computer.FileSystem.WriteAllText(mPath + "\" + mFileName & IDGallery & ".xml", RecipeXML, False, EncodeWin)
                RecipeXML = RecipeXMLOrig
                Pocitadlo = 0
                IDGallery += 1
            End If
        Next

        RecipeXML += "</CookRecipes></ECF>"

        ' The closing file is written only when the select produced at least one entry.
        If CountRecipesInFile <> 0 Then
            My.Computer.FileSystem.WriteAllText(mPath + "\" + mFileName & IDGallery & ".xml", RecipeXML, False, EncodeWin)
        End If

        If mShowProcesDialog Then
            FInfo.Hide()
        End If

        Result = True
        Return Result
    End Function

#End Region

End Module
