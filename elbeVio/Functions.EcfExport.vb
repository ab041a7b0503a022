' Builds the ECF XML exports from the local database as strings in the windows-1250 declared
' format: a category list written to a temp folder, and recipe, dining-menu and nutrition
' packages. eExportECF loops over numbered parts, and in each pass it appends recipe, menu,
' nutrition and nutrition-link elements returned by eXMLRecipeGenerate and eXMLMenuGenerate or
' built inline. For non-admin users it marks every row it exports (rTemp = 'RP<part>' or rStatus =
' 0), so the next pass's queries skip those rows. Each part is either written to mPath for the web
' or uploaded via mUploadXMLRecipeFile. Both functions share the App.PathApplicationData\Temp\~1
' working folder.
Option Strict Off
Option Explicit On

Imports FirebirdSql.Data.FirebirdClient

Imports System
Imports System.Drawing
Imports System.IO
Imports System.Math

Imports System.Data.OleDb

Imports System.Text

Imports System.Xml

Imports System.Drawing.Imaging

Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib.Zip

Imports ICSharpCode.SharpZipLib.BZip2
Imports System.Reflection

Partial Module Functions

#Region "Funkce pro tvorbu XML"

#Region "Obecné funkce pro práci s XML"

#Region "XMLCategory"

    ''' <summary>
    ''' Returns True unless WriteAllText or the query throws, in which case the exception propagates
    ''' to the caller instead of returning False.
    ''' </summary>
    Public Function nkXMLCategoryGenerate() As Boolean

        Dim mXMLPlus As String = ""
        ' The result is set before any work, so the function cannot report False on its own.
        nkXMLCategoryGenerate = True

        mXMLPlus = "<?xml version=""1.0"" encoding = ""windows-1250""?>" & _
                   "<ECF>" & _
                   "<Caption>" & _
                   "<VersionApp>" & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "</VersionApp>" & _
                   "<VersionData>" & App.DataVersion & "</VersionData>" & _
                   "<UserName>" & App.NazevUzivatele & "</UserName>" & _
                   "<IsLocked>0</IsLocked>" & _
                   "<Password><![CDATA[]]></Password>" & _
                   "<Date>" & Format(Now, "dd.MM.yyyy") & "</Date>" & _
                   "</Caption>" & _
                   "<Categories>"
        Dim mC As Integer
        Dim thePole(,) As String

        ' The expanded array is indexed (column, row), so columns 0 to 3 follow the SELECT order
        ' and the loop runs over dimension 2.
        thePole = SelectSQLArrayExpanded("SELECT rID, rCategory, rPositions, rParent_ID FROM Category;")

        For mC = 0 To UBound(thePole, 2)

            ' rCategory is passed through Lng before output, and rPositions is written without
            ' CDATA, so it must not contain markup characters.
            mXMLPlus = mXMLPlus & "<Category>" & _
                       "<rID><![CDATA[" & thePole(0, mC) & "]]></rID>" & _
                       "<rCategory><![CDATA[" & Lng(thePole(1, mC)) & "]]></rCategory>" & _
                       "<rPositions>" & thePole(2, mC) & "</rPositions>" & _
                       "<rParent_ID><![CDATA[" & thePole(3, mC) & "]]></rParent_ID>" & _
                       "</Category>"
        Next
        mXMLPlus = mXMLPlus & "</Categories></ECF>"
        ' Overwrites categories.xml in Temp\~1. eExportECF clears that folder, so this file does
        ' not survive a later export.
        My.Computer.FileSystem.WriteAllText(App.PathApplicationData & "\Temp\~1\categories.xml", mXMLPlus, False, EncodeWin)

    End Function


#End Region

#End Region

#Region "Export Firebird"

    ''' <summary>
    ''' Vrací True když se podařilo vyexportovat,
    ''' dokud se vrací False tak, se převádí.
    ''' </summary>
    Public Function eExportECF(ByVal mPath As String,
                               Optional ByVal mFileName As String = "", Optional ByVal mNamePackage As String = "", Optional ByVal mDescriptionPackage As String = "",
                               Optional ByVal mShowProcesDialog As Boolean = False,
                               Optional ByVal mSQLSelect As String = "SELECT rID FROM Recipe WHERE rSending = 0;",
                               Optional ByVal ExportErrorRecipes As Boolean = False,
                               Optional ByVal ExportedToWeb As Boolean = False,
                               Optional ByVal mNoPasswordDiacritic As Boolean = True,
                               Optional ByVal mSQLSelectMenu As String = "SELECT rID FROM DININGMENU WHERE rSending = 0;") As String

        ' mCount counts all items put into the current part across every section, and the
        ' per-section limits below test this shared running total.
        Dim mCount As Integer
        Dim mI As Long
        Dim mPart As Integer = 0

        Try

            ' The trailing ";" is removed because " AND rTemp is NULL" is appended to the query
            ' later, and Right(..., Len - 10) cuts it.
            mSQLSelect = xFunction.RemoveLastSeparator(mSQLSelect, ";")
            '#########################################
            If mShowProcesDialog Then
                FInfo.FProgress.Value = 0 : FInfo.Show()
                ' The count query drops the first 10 characters, "SELECT rID", and keeps the
                ' FROM/WHERE tail. mSQLSelect must therefore start with exactly that text and
                ' contain a WHERE clause.
                FInfo.FProgress.Maximum = SelectSQL("SELECT count(rID)" & Right(mSQLSelect, Len(mSQLSelect) - 10))
                FInfo.FInfoText.Text = Lng("IMR00011") & "..." : FInfo.Refresh()
            End If
            '#########################################
            eExportECF = "False"

            ' Clears the shared temp folder, which also removes any categories.xml written
            ' earlier, and recreates the subfolders.
            ClearDirectory(App.PathApplicationData & "\Temp\~1")
            CreateAdresar(App.PathApplicationData & "\Temp\~1\Main")
            CreateAdresar(App.PathApplicationData & "\Temp\~1\Ingredient")
            CreateAdresar(App.PathApplicationData & "\Temp\~1\Procedure")
            CreateAdresar(App.PathApplicationData & "\Temp\~1\Author")

            ' The default base name is the Ekucharka_ID followed by the timestamp ddMMyyyyHHmmss.
            If Trim(mFileName) = "" Then mFileName = App.Ekucharka_ID & Format(Now, "ddMMyyyyHHmmss")
            Dim mFileNamePart As String = mFileName

            If Trim(mNamePackage) = "" Then mNamePackage = mFileName
            Dim thePole() As String
            Dim mXMLPlus As String
            Dim PartList As Boolean
            Do
                PartList = False
                mCount = 0

                If Not (App.EKAdmin) Then
                    ' Non-admin parts get the part number appended through DoplnZnak, giving one
                    ' file name per pass. Admin exports reuse the base name.
                    mFileName = mFileNamePart & DoplnZnak(CStr(mPart), "0", 2)
                Else
                    mFileName = mFileNamePart
                End If

                If Not (App.EKAdmin) Then
                    ' rTemp is NULL excludes rows already stamped in an earlier pass, which is how
                    ' the loop moves on to the next part.
                    thePole = SelectSQLArray(mSQLSelect & " AND rTemp is NULL")
                Else
                    thePole = SelectSQLArray(mSQLSelect)
                End If

                mXMLPlus = "<?xml version=""1.0"" encoding = ""windows-1250""?>" & _
                        "<ECF>" & _
                        "<Caption>" & _
                        "<VersionApp>" & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "</VersionApp>" & _
                        "<VersionData>" & App.DataVersion & "</VersionData>" & _
                        "<UserName>" & App.NazevUzivatele & "</UserName>"

                If Not (App.EKAdmin) Then
                    mXMLPlus = mXMLPlus & "<ECID>" & App.Ekucharka_ID & "</ECID>"
                End If
                mXMLPlus = mXMLPlus & _
                        "<IsLocked>0</IsLocked>" & _
                        "<Password><![CDATA[]]></Password>" & _
                        "<Date>" & Format(Now, "dd.MM.yyyy") & "</Date>" & _
                        "<RecipesPack><![CDATA[" & mNamePackage & "]]></RecipesPack>" & _
                        "<Description><![CDATA[" & mDescriptionPackage & "]]></Description>" & _
                        "</Caption>" & _
                        "<CookRecipes>"

                Dim theXMLPlus As String
                ' theImageNames is handed to every eXMLRecipeGenerate call in this pass and is not
                ' read here afterwards.
                Dim theImageNames(0) As String
                For mI = 0 To UBound(thePole)

                    If thePole(mI) <> "" Then

                        mCount = mCount + 1

                        theXMLPlus = eXMLRecipeGenerate(thePole(mI), theImageNames, ExportedToWeb)
                        If theXMLPlus <> "" Then mXMLPlus = mXMLPlus & theXMLPlus

                        If mShowProcesDialog Then InfoRepainted(mCount)

                        If Not (App.EKAdmin) Then
                            ' Stamps the recipe with the part tag before the limit check. Quotes
                            ' in the ID are doubled for the SQL literal.
                            ExecuteSQL("UPDATE Recipe SET rTemp = 'RP" & CStr(mPart) & "' WHERE rID = '" & Replace(thePole(mI), "'", "''") & "'", False)
                            ' Stops after the 200th recipe, because mCount starts at 0 for each
                            ' part.
                            If mCount > 199 Then
                                PartList = True
                                Exit For
                            End If
                        End If

                    End If
                Next

                mXMLPlus = mXMLPlus & "</CookRecipes>"

                'NABÍDKOVÝ LÍSTEK <><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><>
                If Not (App.EKAdmin) Then
                    mXMLPlus = mXMLPlus & "<CookMenu>"
                    mSQLSelectMenu = xFunction.RemoveLastSeparator(mSQLSelectMenu, ";")
                    If mShowProcesDialog Then
                        FInfo.FProgress.Value = 0
                        ' Reuses the progress bar for menus with the same 10-character cut, so
                        ' mSQLSelectMenu must start with "SELECT rID".
                        FInfo.FProgress.Maximum = SelectSQL("SELECT count(rID)" & Right(mSQLSelectMenu, Len(mSQLSelectMenu) - 10))
                        FInfo.FInfoText.Text = Lng("IMR00065") & "..." : FInfo.Refresh()
                    End If

                    thePole = SelectSQLArray(mSQLSelectMenu & " AND rTemp is NULL")

                    For mI = 0 To UBound(thePole)

                        If thePole(mI) <> "" Then
                            mCount = mCount + 1
                            theXMLPlus = eXMLMenuGenerate(thePole(mI), ExportedToWeb)
                            If theXMLPlus <> "" Then mXMLPlus = mXMLPlus & theXMLPlus
                            If mShowProcesDialog Then InfoRepainted(mCount)
                            If Not (App.EKAdmin) Then
                                ExecuteSQL("UPDATE DININGMENU SET rTemp = 'RP" & CStr(mPart) & "' WHERE rID = '" & Replace(thePole(mI), "'", "''") & "'", False)
                                ' The menu limit tests the shared total. After 200 recipes, at
                                ' most 200 menus fit before 400 is passed.
                                If mCount > 399 Then
                                    PartList = True
                                    Exit For
                                End If
                            End If
                        End If
                    Next


                    mXMLPlus = mXMLPlus & "</CookMenu>"
                End If

                '<¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤> NUTRITION <¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤>
                Dim mstatus As String
                If Not (App.EKAdmin) Then
                    ' Non-admin exports pick up nutrition rows with rStatus = 1 and reset them to
                    ' 0 after export. Admin exports read RADMINSTATUS = 2 and change nothing.
                    mstatus = "rStatus = 1"
                Else
                    'V případě admin je třeba zpracovat pouze ty, které uživatel udělal. Protože může), udělat novou poživadavek
                    ' 0 - nová položka ke zpracování (od uživatele nebo od nás)
                    ' 1 - načteno (přečteno v aplikaci nebo na serverech)
                    ' 2 - zpracováno nebo čeká na zpracování (to označíme až předáme k výcepu a chceme, aby byl mžoný důvod v pozdějším časovém období jsme se nedostavili k výcepu)
                    ' 3 - vše je zpracováno, včetně zanesení do xml k distribuci (uživatel to udělat může)
                    mstatus = "RADMINSTATUS = 2"
                End If

                mXMLPlus = mXMLPlus & "<Nutritions>"
                If mShowProcesDialog = True Then
                    FInfo.FProgress.Value = 0
                    FInfo.FProgress.Maximum = SelectSQL("SELECT count(*) FROM NUTRITION WHERE " & mstatus)
                End If

                thePole = SelectSQLArray("SELECT rName FROM NUTRITION WHERE " & mstatus)

                For mI = 0 To UBound(thePole)

                    If thePole(mI) <> "" Then
                        mCount += 1
                        theXMLPlus = eXMLNutritionGenerate(thePole(mI))
                        If theXMLPlus <> "" Then mXMLPlus = mXMLPlus & theXMLPlus
                        If mShowProcesDialog Then InfoRepainted(mCount)
                        If Not (App.EKAdmin) Then
                            ExecuteSQL("UPDATE NUTRITION SET rStatus = 0 WHERE rName = '" & Replace(thePole(mI), "'", "''") & "'", False)
                            ' The nutrition limit of 600 is again cumulative with the recipes and
                            ' menus already counted in this part.
                            If mCount > 600 Then
                                PartList = True
                                Exit For
                            End If
                        End If

                    End If

                Next
                mXMLPlus = mXMLPlus & "</Nutritions>"

                mXMLPlus = mXMLPlus & "<NutritionLinks>"
                If mShowProcesDialog = True Then
                    FInfo.FProgress.Value = 0
                    ' mCIntPlus converts the count here, whereas the earlier progress maximums
                    ' take SelectSQL's value directly.
                    FInfo.FProgress.Maximum = mCIntPlus(SelectSQL("SELECT count(*) FROM NUTRITIONLINK WHERE " & mstatus))
                End If

                Dim theImageLink(,) As String = SelectSQLArrayExpanded("SELECT NUTRITION_NAME, INGREDIENTS_CAPTION FROM NUTRITIONLINK WHERE " & mstatus)

                For mI = 0 To UBound(theImageLink, 2)

                    If theImageLink(0, mI) <> "" Then
                        mCount += 1
                        mXMLPlus = mXMLPlus & "<NutritionLink>"
                        mXMLPlus = mXMLPlus & "<Nutrition_Name><![CDATA[" & theImageLink(0, mI) & "]]></Nutrition_Name>"
                        mXMLPlus = mXMLPlus & "<Ingredients_Caption><![CDATA[" & theImageLink(1, mI) & "]]></Ingredients_Caption>"
                        mXMLPlus = mXMLPlus & "</NutritionLink>"

                        If mShowProcesDialog = True Then InfoRepainted(mCount)

                        If Not (App.EKAdmin) Then
                            ' A link has no single key, so it is matched on both NUTRITION_NAME
                            ' and INGREDIENTS_CAPTION before its status is reset.
                            ExecuteSQL("UPDATE NUTRITIONLINK SET rStatus = 0 WHERE NUTRITION_NAME = '" & Replace(theImageLink(0, mI), "'", "''") & "' AND INGREDIENTS_CAPTION = '" & Replace(theImageLink(1, mI), "'", "''") & "'", False)
                            ' A limit hit in one section sets PartList and leaves only that
                            ' section's loop. The later sections of the same part still run.
                            If mCount > 900 Then
                                PartList = True
                                Exit For
                            End If
                        End If

                    End If
                Next
                mXMLPlus = mXMLPlus & "</NutritionLinks>"
                '<¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤> /NUTRITION <¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤><¤>


                If ExportErrorRecipes And Not PartList Then
                    thePole = SelectSQLArray("SELECT rID FROM Recipe WHERE rErrorSending = 1")
                    mXMLPlus = mXMLPlus & "<CookErorRecipes>"
                    For mI = 0 To UBound(thePole)

                        If thePole(mI) <> "" Then
                            mCount = mCount + 1
                            mXMLPlus = mXMLPlus & "<Recipe>" & _
                                       "<ID>" & thePole(mI) & "</ID>" & _
                                       "<IsErrorRecipe>" & SelectSQL("SELECT rIsErrorRecipe FROM Recipe WHERE rID='" & Replace(thePole(mI), "'", "''") & "'") & "</IsErrorRecipe>" & _
                                       "</Recipe>"
                        End If
                    Next

                    ' Moves every flagged recipe from 1 to 2 in one statement, so they are not
                    ' sent again in later parts.
                    ExecuteSQL("UPDATE Recipe SET rErrorSending = 2 WHERE rErrorSending = 1", False)
                    mXMLPlus = mXMLPlus & "</CookErorRecipes>"
                End If
                mXMLPlus = mXMLPlus & "</ECF>"


                'SEKCE ULOŽENÍ A ODESLÁNÍ <><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><>
                If mCount <> 0 Then
                    If ExportedToWeb Then
                        My.Computer.FileSystem.WriteAllText(mPath & "\" & mFileName & ".xml", mXMLPlus, False, EncodeWin)

                        ' Assigning the Boolean True to the String result gives "True".
                        eExportECF = True
                        ' Admin passes never stamp rows, so mCount is zeroed here to stop the loop
                        ' from rebuilding the same export.
                        If App.EKAdmin Then mCount = 0

                    ElseIf Not (App.EKAdmin) Then
                        ' Non-admin parts are written to the temp folder, uploaded, and then
                        ' deleted, and mPath is not used on this branch.
                        My.Computer.FileSystem.WriteAllText(App.PathApplicationData & "\Temp\~1\" & mFileName & ".xml", mXMLPlus, False, EncodeWin)
                        mUploadXMLRecipeFile(App.PathApplicationData & "\Temp\~1\" & mFileName & ".xml", "")
                        File.Delete(App.PathApplicationData & "\Temp\~1\" & mFileName & ".xml")

                        ' Any local error log is uploaded to the "ErrorLogs" target and removed
                        ' after each uploaded part.
                        If File.Exists(App.PathApplicationData & "\" & App.Ekucharka_ID & "_errorlog.log") Then
                            mUploadXMLRecipeFile(App.PathApplicationData & "\" & App.Ekucharka_ID & "_errorlog.log", "ErrorLogs")
                            File.Delete(App.PathApplicationData & "\" & App.Ekucharka_ID & "_errorlog.log")
                        End If
                    End If
                End If
                mPart += 1
                ' mPart runs from 0 to 6, so one call produces at most seven parts. For example,
                ' 450 unsent recipes give parts of 200, 200 and 50, and then an empty pass with
                ' mCount 0 that stops the loop.
                If mPart > 6 Then Exit Do

            Loop While mCount <> 0
        Catch ex As Exception
            ' Err.Description, the exception message and the stack trace are returned as the
            ' result string instead of being rethrown.
            eExportECF = Err.Description & vbCrLf & ex.Message & vbCrLf & vbCrLf & ex.StackTrace
        End Try

        ' Runs after the Try block on both success and failure, so the progress dialog is hidden
        ' even when an error text is returned.
        If mShowProcesDialog Then FInfo.Hide()

    End Function

#End Region

#End Region


End Module
