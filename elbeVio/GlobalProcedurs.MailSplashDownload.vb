Imports System.IO.Compression
Imports System.Web


Partial Module GlobalProcedurs

    ''' <summary>
    ''' Returns True only when SendMailPopup returns 0. The emptiness check inside the loop tests
    ''' the whole mFiles string, so an empty or blank list adds no attachments.
    ''' </summary>
    Public Function SendDefaultEmailClient(ByVal mEmail As String, ByVal mSubject As String, ByVal mBody As String, ByVal mFiles As String) As Boolean

        Dim mMApi As New SendFileTo.MAPI
        Dim pFiles() As String = Split(mFiles, ";")
        Dim mSend As Integer
        SendDefaultEmailClient = False
        For mSend = 0 To UBound(pFiles)
            If Trim(mFiles) <> "" Then mMApi.AddAttachment(pFiles(mSend))
        Next
        mMApi.AddRecipientTo(mEmail)
        If mMApi.SendMailPopup(mSubject, mBody) = 0 Then
            SendDefaultEmailClient = True
        End If
    End Function
    ''' <summary>
    ''' Dividing the Integer 100 by zero gives a Double infinity, and assigning it to mErr throws an
    ''' overflow. So the Catch always runs, and the message box is always shown from inside it.
    ''' </summary>
    Public Sub mMsgboxSplash(ByVal mPromt As String, ByVal mButtons As MsgBoxStyle, ByVal mTitle As String)

        Try
            Dim mErr As Integer
            Dim mZero As Integer = 0
            mErr = 100 / mZero
        Catch
            MsgBox(mPromt, mButtons, mTitle)
        End Try

    End Sub
    ''' <summary>
    ''' The form is closed only while TopMost is True. Clearing the flag first makes any later call
    ''' do nothing.
    ''' </summary>
    Public Sub mCloseSplash()

        If FSplash.TopMost = True Then
            FSplash.TopMost = False
            FSplash.Close()
        End If


    End Sub
    ''' <summary>
    ''' Exports every recipe and menu with rSending = 0 as .ecf packages into SendRecipes, which is
    ''' emptied first. Admin installs then upload the packages. Other installs only mark those rows
    ''' as sent. Any exception is written to the error log.
    ''' </summary>
    Public Sub SendRecipe()

        Try

            ClearDirectory(App.PathApplicationData & "\SendRecipes")
            ExecuteSQL("UPDATE Recipe SET rTemp = NULL WHERE rTemp is not NULL")
            ExecuteSQL("UPDATE DININGMENU SET rTemp = NULL WHERE rTemp is not NULL")

            eExportECF(App.PathApplicationData & "\SendRecipes", , , , False, "SELECT rID FROM Recipe WHERE rSending = 0;", True, False, True, "SELECT rID FROM DININGMENU WHERE rSending = 0;")

            If App.EKAdmin = True Then


                If Dir(App.PathApplicationData & "\SendRecipes\*.ecf") <> "" Then

                    ' Rows flagged 1 are moved to 2 before uploading starts.
                    ExecuteSQL("UPDATE Recipe SET rErrorSending = 2 WHERE rErrorSending = 1")

                    ' Takes every file in the folder, not only the .ecf ones matched by Dir above.
                    Dim mPackages() As String = IO.Directory.GetFiles(App.PathApplicationData & "\SendRecipes\")

                    Dim mFile As Integer
                    Dim mLoad As Integer
                    For mFile = 0 To UBound(mPackages)

                        mGlobCount += 1

                        ' Each package gets up to three upload attempts.
                        For mLoad = 0 To 2
                            If UploadECFFTP(mPackages(mFile)) = True Then
                                ' Setting mLoad to 2 makes Next raise it to 3, which ends the
                                ' retries after the first success. For example, a failure then a
                                ' success uses attempts 0 and 1 and stops there.
                                mLoad = 2
                                SendingRecipe(mFileSuck(mPackages(mFile)))
                            End If
                        Next mLoad
                    Next mFile
                End If


            Else
                ' With no upload, pending rows are marked as sent and their rTemp is cleared.
                ExecuteSQL("UPDATE Recipe SET rTemp = NULL, rSending = 1, rSendingPicture = 1 WHERE rSending = 0")
                ExecuteSQL("UPDATE DININGMENU SET rTemp = NULL, rSending = 1 WHERE rSending = 0")
            End If

        Catch ex As Exception
            WriteErrorLog(ex.ToString())
        End Try

    End Sub
    ''' <summary>
    ''' Downloads each named package into NewRecipes, updating the background progress values, then
    ''' imports them with eImportPackage. Before the download, rActualNet is reset on every recipe.
    ''' </summary>
    Public Sub DownloadRecipes(ByVal mNamePackages() As String)

        ExecuteSQL("UPDATE Recipe SET rActualNet = 0")

        'Smazani adresaru pro stazene balicky
        ClearDirectory(App.PathApplicationData & "\Temp\~2")

        mBackbroundLabelText = Lng("IMR00008") & "..."
        ' Value2 is the total entry count. Value1 rises for empty names too, so progress still
        ' reaches the total.
        mBackbroundValue2 = UBound(mNamePackages) + 1
        mBackbroundValue1 = 0

        Dim mPackage As Integer
        For mPackage = 0 To UBound(mNamePackages)
            mBackbroundValue1 += 1
            If mNamePackages(mPackage) <> "" Then
                mBackbroundLabel2Text = Lng("IMR00152") & " " & RemoveLastSeparator(LCase(mNamePackages(mPackage)), ".ecf") & " [" & CType(mPackage + 1, String) & " z " & CType(UBound(mNamePackages) + 1, String) & "]"
                mDownload("http://www.recipe-service.example/recipepack", mNamePackages(mPackage), App.PathApplicationData & "\NewRecipes", False)
            End If
        Next

        ' All result counters start at zero before being handed to eImportPackage.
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

    End Sub
    ''' <summary>
    ''' Fills rCategoryText with Lng of the rCategory key for both category tables. Quotes in the
    ''' text are doubled for the SQL literal. Rows are the second array dimension.
    ''' </summary>
    Public Sub ChangeTextDBCategory()

        Dim pCategoryRecipe As String(,)
        pCategoryRecipe = SelectSQLArrayExpanded("SELECT rID, rCategory FROM Category WHERE rCategory IS NOT NULL")
        Dim mLoad As Integer
        For mLoad = 0 To UBound(pCategoryRecipe, 2)
            If pCategoryRecipe(1, mLoad) <> "" Then ExecuteSQL("UPDATE Category SET rCategoryText = '" & Replace(Lng(pCategoryRecipe(1, mLoad)), "'", "''") & "' WHERE rID = " & pCategoryRecipe(0, mLoad))
        Next

        pCategoryRecipe = SelectSQLArrayExpanded("SELECT rID, rCategory FROM CategoryMenu WHERE rCategory IS NOT NULL")
        For mLoad = 0 To UBound(pCategoryRecipe, 2)
            If pCategoryRecipe(1, mLoad) <> "" Then ExecuteSQL("UPDATE CategoryMenu SET rCategoryText = '" & Replace(Lng(pCategoryRecipe(1, mLoad)), "'", "''") & "' WHERE rID = " & pCategoryRecipe(0, mLoad))
        Next

    End Sub
    Public Sub WriteErrorLog(ByVal mErrorText As String)
        ' Each entry starts with a separator line, then the timestamp and the Major.Minor.Build
        ' version, and is appended to the per-install log file.
        Dim pstring As String = vbCrLf & "=====================================" & vbCrLf & CType(Now, String) & "-" & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & vbCrLf & mErrorText
        My.Computer.FileSystem.WriteAllText(App.PathApplicationData & "\" & App.Ekucharka_ID & "_errorlog.log", pstring, True, EncodeWin)
    End Sub
    ''' <summary>
    ''' Shows up to three category names, then a count of the rest.
    ''' </summary>
    Public Sub ShowSelectCategories(ByVal SelectCategory As String, ByRef ShowTextBox As TextBox, Optional ByVal isMenu As Boolean = False)

        Dim pCategory() As String = Split(SelectCategory, ",")
        Dim pText As String = ""

        Dim mLoad As Integer
        For mLoad = 0 To UBound(pCategory)
            If pCategory(mLoad) <> "" Then
                ' The cut-off is by index, so empty entries still count. For example, "1,2,3,4,5"
                ' shows three names, and at index 3 adds UBound 4 - 2 = 2 as the remaining count.
                If mLoad > 2 Then
                    pText += "...(" & LCase(Lng("EDR00090")) & " " & CType(UBound(pCategory) - 2, String) & ")"
                    Exit For
                Else
                    If pText <> "" Then pText += ", "
                    pText += eIDToCategory(pCategory(mLoad), isMenu)
                End If
            End If
        Next

        ShowTextBox.Text = pText

    End Sub
    ''' <summary>
    ''' The id, version and activation parameters are sent only when gaIsBuyActivation is non-empty.
    ''' The request goes through the main form's browser control, and any error is ignored.
    ''' </summary>
    Public Sub SendGAnalytics(ByVal gaFormName As String, ByVal gaAction As String, Optional ByVal gaEKID As String = "", Optional ByVal gaVersion As String = "", Optional ByVal gaIsBuyActivation As String = "")

        Try


            Dim gaTempString As String
            If gaIsBuyActivation = "" Then
                gaTempString = "?form=" & gaFormName & "&action=" & gaAction
            Else
                gaTempString = "?form=" & gaFormName & "&action=" & gaAction & "&id=" & gaEKID & "&ver=" & gaVersion & "&bactiv=" & gaIsBuyActivation
            End If
            FMain.gaWebBrowser.Navigate("http://www.recipe-service.example/ecb_apl_analytics.php" & gaTempString)

        Catch
        End Try
    End Sub
    Public Class MojeTrida

        Public Sub ImportInternetRecipe()

        End Sub

    End Class

    


End Module
