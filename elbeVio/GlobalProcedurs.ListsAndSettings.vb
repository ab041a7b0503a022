' Fills combo boxes, grid columns, tree views and menu lists from the database through SelectSQL
' and SelectSQLArray, and translates captions with Lng. It also builds the search restriction,
' reads and writes named settings, saves pictures, shows progress, starts files, restarts the
' program and adds recipes to the calendar. Two pieces of module state link calls. errOcr is set
' by SaveJPGWithCompressionSetting and then read and cleared by SaveImage. StartTime is set by
' InfoRepainted(1) and read by every later call, so a progress run must start with 1. mInsertNode
' grows a node array owned by the caller and calls itself to place missing parents first.
Imports elbeVio.Functions
Imports System.IO
Imports FirebirdSql.Data.FirebirdClient
Imports System.Net.Mail
Imports System.Diagnostics.Process
Imports System.Text.RegularExpressions

Partial Module GlobalProcedurs
    '*************************************************************
    '* *** GLOBAL PROCEDURS ***********************************W
    '*************************************************************
    Public Sub ChangeDefaultConstraintsMenu(ByVal BasicConstraints As String, ByVal SaveQuickSearch As Boolean, ByVal mTextBox As TextBox)
        ' Each clause below is added with a trailing " AND ", and RightDel gets that separator
        ' before BasicConstraints is put in front. Example: with verifying and check on and
        ' BasicConstraints "X", the result is "X AND A.rVerifing=1 AND A.rCheck=1".
        Dim mDefault As String
        mDefault = ""

        If App.OmezeniVerifing2 = True Then mDefault &= "A.rVerifing=1 AND "
        If App.OmezeniCheck2 = True Then mDefault &= "A.rCheck=1 AND "
        If App.OmezeniSelf2 = True Then mDefault &= "A.rOwner_ID='" & App.Ekucharka_ID & "' AND "
        ' Index 0 adds no clause. Any other selected index is used as the rSubCategory_ID itself,
        ' so the list order must match the IDs.
        If FMain.FTHledejSubCategory2.SelectedIndex > 0 Then mDefault &= "A.rSubCategory_ID=" & CStr(FMain.FTHledejSubCategory2.SelectedIndex) & " AND "

        If mDefault <> "" Then
            mDefault = RightDel(mDefault, " AND ")
            If BasicConstraints <> "" Then mDefault = BasicConstraints & " AND " & mDefault
        Else
            If BasicConstraints <> "" Then mDefault = BasicConstraints
        End If

        ' The search control is active exactly when the quick menu restriction is not empty.
        If App.QuickOmezeniMenu2 <> "" Then FMain.ActivateSearch(True, mTextBox) Else FMain.ActivateSearch(False, mTextBox)
        ' App.DefaultOmezeni2 is changed only when SaveQuickSearch is set, while MyOmezeni always
        ' gets the new value.
        If SaveQuickSearch = True Then App.DefaultOmezeni2 = mDefault
        MyOmezeni = mDefault
    End Sub

    ''' <summary>
    ''' Reads one value from Settings by name. An empty value and the "ERROR" result both return
    ''' mDefaultValue, so a stored empty string cannot be told apart from a missing row.
    ''' </summary>
    Public Function NactiNastaveni(ByVal mField As String, ByVal mDefaultValue As String) As String
        Dim mValue As String
        mValue = SelectSQL("Select ValueN FROM Settings WHERE NameN=" & SaveField(mField, 0))
        If mValue = "" Or mValue = "ERROR" Then
            NactiNastaveni = mDefaultValue
        Else
            NactiNastaveni = mValue
        End If
    End Function

    ''' <summary>
    ''' Inserts or updates the named setting, chosen by a row count. Returns True only when
    ''' ExecuteSQL answers "OK".
    ''' </summary>
    Public Function UlozNastaveni(ByVal mField As String, ByVal mValue As String) As Boolean
        Dim mResult As String
        mResult = SelectSQL("SELECT Count(*) FROM Settings WHERE NameN=" & SaveField(mField, 0))
        ' Any count other than "0", including an error text, takes the UPDATE branch.
        If mResult = "0" Then
            mResult = ExecuteSQL("INSERT INTO Settings (NameN, ValueN) VALUES (" & SaveField(mField, 0) & "," & SaveField(mValue, 0) & ")", False)
            If mResult = "OK" Then
                UlozNastaveni = True
            Else
                UlozNastaveni = False
            End If
        Else
            ' Here the key in the WHERE clause is built by turning "¯" back into an apostrophe and
            ' wrapping the name in quotes, while the value goes through SaveField.
            mResult = ExecuteSQL("UPDATE Settings SET ValueN=" & SaveField(mValue, 0) & " WHERE NameN='" & ReplacedString(mField, "¯", "'") & "'", False)
            If mResult = "OK" Then
                UlozNastaveni = True
            Else
                UlozNastaveni = False
            End If
        End If
    End Function

    ''' <summary>
    ''' Fills the list with top-level categories in rPositions order. A category that has children
    ''' becomes a "———name———" header followed by the names of its children. A category without
    ''' children is added as a plain item. Only two levels are read, with one count query and one
    ''' child query for each top-level row.
    ''' </summary>
    Public Sub NacteniKategorie_VYMAZAT(ByVal mSeznam As ComboBox, Optional ByVal mFirstIsNull As Boolean = False, Optional ByVal mIsMenu As Boolean = False)
        Dim i, j, mUB As Integer
        Dim mArray(,) As String
        Dim mArraySub() As String
        Dim mTableName As String
        If mIsMenu = True Then mTableName = "CategoryMenu" Else mTableName = "Category"
        ' The row is the second dimension: (0, i) holds rID and (1, i) holds rCategory.
        mArray = SelectSQLArrayExpanded("SELECT rID,rCategory,rParent_ID FROM " & mTableName & " WHERE rParent_ID = 0 ORDER BY rPositions ASC")
        mSeznam.Items.Clear()
        If mFirstIsNull = True Then mSeznam.Items.Add("")
        For i = 0 To UBound(mArray, 2)
            If SelectSQL("SELECT count(rID) FROM " & mTableName & " WHERE rParent_ID=" & mArray(0, i)) <> "0" Then
                mSeznam.Items.Add("———" & Lng(mArray(1, i)) & "———")
                mArraySub = SelectSQLArray("SELECT rCategory FROM " & mTableName & " WHERE rParent_ID = " & mArray(0, i) & " ORDER BY rPositions ASC")
                For j = 0 To UBound(mArraySub)
                    mSeznam.Items.Add(Lng(mArraySub(j)))
                Next j
            Else
                mSeznam.Items.Add(Lng(mArray(1, i)))
            End If
        Next i
    End Sub

    Public Sub NacteniSubKategorie(ByVal mSeznam As ComboBox)
        Dim i As Integer
        Dim mArray() As String
        ' Items follow rID order, so an item's position matches its row's place in that order.
        mArray = SelectSQLArray("SELECT rCaption FROM SubCategory ORDER BY rID ASC")
        mSeznam.Items.Clear()
        For i = 0 To UBound(mArray)
            mSeznam.Items.Add(Lng(mArray(i)))
        Next
    End Sub

    Public Sub NacteniStyluGridu(ByVal mSeznam As ComboBox)
        mSeznam.Items.Clear()
        mSeznam.Items.Add(Lng("MAI00160"))
        mSeznam.Items.Add(Lng("MAI00161"))
        mSeznam.Items.Add(Lng("MAI00162"))
        mSeznam.Items.Add(Lng("MAI00199"))
    End Sub

    ''' <summary>
    ''' Lists the distinct units used in recipes. Blank values and the literal text "NULL", in any
    ''' letter case, are skipped.
    ''' </summary>
    Public Sub NacteniJednotek(ByVal mSeznam As ComboBox)
        Dim i As Integer
        Dim mArray() As String
        mArray = SelectSQLArray("SELECT A.rUnit FROM Recipe A GROUP BY A.rUnit ORDER BY A.rUnit ASC")
        mSeznam.Items.Clear()
        For i = 0 To UBound(mArray)
            If Trim(mArray(i)) <> "" And UCase(Trim(mArray(i))) <> "NULL" Then mSeznam.Items.Add(mArray(i))
        Next
    End Sub

    Public Sub NacteniJednotekConvert(ByVal mSeznam As ComboBox, Optional ByVal mType As Integer = 99)
        Dim i As Integer
        Dim mArray() As String
        Dim mDopWeStringType As String = ""
        ' The value 99 means no filter. Example: mType = 1 queries "WHERE rType = 1" and
        ' preselects App.DefaultWeightUnit, while 0 preselects App.DefaultCapacityUnit.
        If Not mType = 99 Then mDopWeStringType = " WHERE rType = " & mType
        mArray = SelectSQLArray("SELECT rCode FROM ConversionUnits" & mDopWeStringType & " Order BY rCode ASC")
        mSeznam.Items.Clear()
        For i = 0 To UBound(mArray)
            mSeznam.Items.Add(mArray(i))
        Next

        If mType = 0 Then
            mSeznam.Text = App.DefaultCapacityUnit
        ElseIf mType = 1 Then
            mSeznam.Text = App.DefaultWeightUnit
        End If
    End Sub

    Public Sub NacteniJednotekSurovin(ByVal mSeznam As ComboBox)
        Dim i As Integer
        Dim mArray() As String
        mSeznam.Items.Clear()
        mArray = SelectSQLArray("SELECT A.rUnit FROM Units A ORDER BY A.rUnit ASC")
        For i = 0 To UBound(mArray)
            If Trim(mArray(i)) <> "" Then mSeznam.Items.Add(mArray(i))
        Next
    End Sub

    Public Sub NacteniSurovinItems(ByVal mSeznam As ComboBox)
        Dim i As Integer
        Dim mArray() As String
        mSeznam.Items.Clear()
        mArray = SelectSQLArray("SELECT A.rName FROM NUTRITION A ORDER BY A.rName ASC")
        For i = 0 To UBound(mArray)
            If Trim(mArray(i)) <> "" Then mSeznam.Items.Add(mArray(i))
        Next
    End Sub

    Public Sub NacteniJazyku(ByVal mSeznam As ComboBox, Optional ByVal OnlyTranslated As Boolean = False, Optional ByVal FirstNull As Boolean = False)
        Dim i As Integer
        Dim mArray() As String

        Dim mDopWeStringType As String = ""
        mSeznam.Items.Clear()

        ' The filter text ends with a space, and the query text after it supplies none. Without
        ' the filter the query reads "Languages ORDER BY".
        If OnlyTranslated = True Then mDopWeStringType = " WHERE rTranslated = 1 "
        mArray = SelectSQLArray("SELECT rName FROM Languages " & mDopWeStringType & "ORDER BY rName ASC")
        If FirstNull = True Then mSeznam.Items.Add("")
        For i = 0 To UBound(mArray)
            mSeznam.Items.Add(mArray(i))
        Next
    End Sub

    Public Sub NacteniJednotekGrid(ByVal mSeznam As DataGridViewComboBoxColumn)
        Dim i As Integer
        Dim mArray() As String
        mSeznam.Items.Clear()
        mArray = SelectSQLArray("SELECT rUnit FROM Units ORDER BY rUnit ASC")
        mSeznam.Items.Clear()
        ' Every grid cell is offered an empty first entry, so no unit can be chosen.
        mSeznam.Items.Add("")
        For i = 0 To UBound(mArray)
            mSeznam.Items.Add(mArray(i))
        Next
    End Sub

    ''' <summary>
    ''' Without the blank item, index 0 is the DIF00000 text and index i, for 1 to 5, holds
    ''' DoplnZnak's result for count i. The blank item shifts every index by one.
    ''' </summary>
    Public Sub NacteniHodnoceni(ByVal mSeznam As ComboBox, Optional ByVal mFirstIsNull As Boolean = False)
        Dim i As Integer
        mSeznam.Items.Clear()
        If mFirstIsNull = True Then mSeznam.Items.Add("")
        mSeznam.Items.Add(Lng("DIF00000"))
        For i = 1 To 5
            mSeznam.Items.Add(DoplnZnak("", "*", i))
        Next
    End Sub

    Public Sub NacteniNarocnosti(ByVal mSeznam As ComboBox, Optional ByVal mFirstIsNull As Boolean = False)
        Dim i As Integer
        mSeznam.Items.Clear()
        If mFirstIsNull = True Then mSeznam.Items.Add("")
        ' Adds DIF00000 to DIF00003. DIF00000 is the same caption the rating list shows first.
        For i = 0 To 3
            mSeznam.Items.Add(Lng("DIF0000" & i))
        Next
    End Sub

    Public Sub NacteniZemi(ByVal mSeznam As ComboBox, Optional ByVal mFirstIsNull As Boolean = False)
        Dim i As Integer
        Dim mArray(,) As String
        mArray = SelectSQLArrayExpanded("SELECT A.rCode, A.rName FROM Countries A ORDER BY A.rCode ASC")
        mSeznam.Items.Clear()
        If mFirstIsNull = True Then mSeznam.Items.Add("")
        For i = 0 To UBound(mArray, 2)
            ' Items read "code - translated name". A row is skipped only when the code and the
            ' name are both empty.
            If mArray(0, i) & mArray(1, i) <> "" Then mSeznam.Items.Add(mArray(0, i) & " - " & Lng(mArray(1, i)))
        Next
    End Sub

    Public Sub NacteniDefPolozek(ByVal mSeznam As ComboBox, ByVal mUserDefItem As Integer)
        Dim i As Integer
        Dim mArray() As String
        ' The list always starts with an empty entry, so "nothing chosen" sits at index 0.
        mArray = SelectSQLArray("SELECT A.rName FROM UserFields A WHERE A.rUserDefItem=" & mUserDefItem & " ORDER BY A.rPositions ASC")
        mSeznam.Items.Clear()
        mSeznam.Items.Add("")
        For i = 0 To UBound(mArray)
            mSeznam.Items.Add(mArray(i))
        Next
    End Sub

    ''' <summary>
    ''' Replaces FMain.FmPicture with the result of eResizePicture, then saves it as a JPEG at
    ''' quality 70. errOcr is cleared once it is read, so each failed save shows one message.
    ''' </summary>
    Public Sub SaveImage(ByVal mPicturePath As String, ByVal sFile As String, Optional ByVal mMaxSize As Integer = 350)
        FMain.FmPicture = eResizePicture(FMain.FmPicture, mPicturePath, mMaxSize)
        SaveJPGWithCompressionSetting(FMain.FmPicture.Image, sFile, 70)
        If errOcr = True Then
            errOcr = False
            MsgBox(Lng("ERR00013") & ".", MsgBoxStyle.Critical, Lng("ERR00011"))
        Else

        End If
    End Sub

    ''' <summary>
    ''' Set by SaveJPGWithCompressionSetting when the picture could not be saved; the caller resets it.
    ''' </summary>
    Public errOcr As Boolean

    ''' <summary>
    ''' Saves mImage to mFile as a JPEG with quality mQuality (0-100). A failure is logged and sets
    ''' errOcr.
    ''' </summary>
    Public Sub SaveJPGWithCompressionSetting(ByVal mImage As Image, ByVal mFile As String, ByVal mQuality As Long)
        Try
            Dim mCodec As Imaging.ImageCodecInfo = Array.Find(Imaging.ImageCodecInfo.GetImageEncoders(), Function(c) c.FormatID = Imaging.ImageFormat.Jpeg.Guid)
            Dim mParams As New Imaging.EncoderParameters(1)
            ' The GDI+ Quality parameter takes a Long, which is why mQuality is declared Long.
            mParams.Param(0) = New Imaging.EncoderParameter(Imaging.Encoder.Quality, mQuality)
            ' Backslashes are turned into the platform's separator, so paths written in Windows
            ' style also work where "/" is used.
            mImage.Save(Replace(mFile, "\", IO.Path.DirectorySeparatorChar), mCodec, mParams)
        Catch ex As Exception
            errOcr = True
            WriteErrorLog(ex.Message & vbNewLine & vbNewLine & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' A call with 1 only records StartTime. Larger values move the bar and show the estimated time
    ''' left, and zero or negative values are ignored.
    ''' </summary>
    Public Sub InfoRepainted(ByVal Aktual As Integer)
        If Aktual <= 0 Then Exit Sub
        Select Case Aktual
            Case 1
                StartTime = DateTime.Now
            Case Else
                With FInfo
                    ' Raising Maximum first keeps the Value assignment in range, which a
                    ' ProgressBar enforces. It also keeps Maximum - Aktual from going negative,
                    ' which the UInt64 below cannot hold.
                    If .FProgress.Maximum < Aktual Then .FProgress.Maximum = Aktual

                    .FProgress.Value = Aktual

                    Dim nowDate As DateTime = DateTime.Now
                    Dim usedTime As TimeSpan = nowDate.Subtract(StartTime)
                    Dim remainingTime As UInt64 = .FProgress.Maximum - Aktual 'pocet jednotek zbyvajici prace
                    ' Remaining work units times the average seconds per unit. Example: Maximum
                    ' 100, Aktual 25 and 50 s used give 75 × 2 = 150 s, which is shown as
                    ' 00:02:30.
                    remainingTime *= usedTime.TotalSeconds / Aktual 'cas v sekundach

                    Dim remainingHours As Integer = Int(remainingTime / 3600) 'hodiny
                    remainingTime -= remainingHours * 3600

                    Dim remainingMinutes As Long = Int(remainingTime / 60) 'minuty
                    remainingTime -= remainingMinutes * 60

                    Dim remainingSeconds As Integer = remainingTime 'sekundy

                    .FInfoTime.Text = Lng("GLO00012") & ": " & _
                mInsertStr(CStr(remainingHours), 2, "0") & ":" & _
                mInsertStr(CStr(remainingMinutes), 2, "0") & ":" & _
                mInsertStr(CStr(remainingSeconds), 2, "0")

                    .Invalidate()
                    ' Lets the dialog repaint while the calling loop keeps the UI thread busy.
                    Application.DoEvents()
                End With
        End Select
    End Sub

    Public Sub mRunFile(ByVal mFileName As String)
        ' The name is taken relative to App.Path. If the file is missing, the message shows that
        ' folder.
        If IO.File.Exists(App.Path & "\" & mFileName) Then
            Process.Start(App.Path & "\" & mFileName)
        Else
            MsgBox(Lng("ERR00017") & " '" & mFileName & "' " & LCase(Lng("ERR00018")) & ": " & App.Path & "\" & vbCrLf & Lng("ERR00019") & ".", MsgBoxStyle.Critical, Lng("ERR00011"))
        End If
    End Sub

    Public Sub mRunFileAndWait(ByVal mFileName As String)
        ' Blocks until the started process ends. The path is used as given, a missing file does
        ' nothing, and any exception is swallowed.
        Try
            If IO.File.Exists(mFileName) Then
                Dim p As Process = Process.Start(mFileName)
                p.WaitForExit()
                p.Close()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Application.Restart. Under Mono its Application.Exit, called from a dialog, ends only the
    ''' dialog's message loop, so the process stays; and it starts the new process at once, which
    ''' hands over to this one through the single-instance pipe and ends. So under Mono the forms are
    ''' closed, the process ends, and a shell starts the program again once it is gone.
    ''' </summary>
    Public Sub mRestartApplication()
        ' Mono is detected by whether the type Mono.Runtime can be found.
        If Type.GetType("Mono.Runtime") Is Nothing Then
            Application.Restart()
        Else
            Application.Exit()
            ' The shell polls every 0.2 s with "kill -0" until this process ID is gone, then runs
            ' mono with the original arguments. The first argument from GetCommandLineArgs, the
            ' program file, becomes $0 and the rest become $@.
            Process.Start("/bin/sh", "-c 'while kill -0 " & Process.GetCurrentProcess.Id & " 2>/dev/null; do sleep 0.2; done; exec mono ""$0"" ""$@""' """ & String.Join(""" """, Environment.GetCommandLineArgs()) & """")
            ' Ends the process at once, so the waiting shell loop sees it gone.
            Environment.Exit(0)
        End If
    End Sub

#Region "Nastaveni seznamu polozek TreeView pro *UsefDefFields*"
    ''' <summary>
    ''' Adds the UserFields item mID under its parent and appends the node to mNodes, which the
    ''' caller owns; slot 0 is the root used when mPrefixKey is set. Each added node's name also
    ''' goes to FEditField.Text_Owner. Its Tag comes from mWriteUserFieldsSQL, given a list that
    ''' starts with mID and is passed through mUserFiledChilds. An item already present under the
    ''' key mPrefixKey &amp; mID is skipped.
    ''' </summary>
    Public Sub mInsertNode(ByVal mName As String, ByVal mID As Integer, ByVal mParentID As Integer, ByRef mNodes() As TreeNode, ByVal mIndex As Integer, ByRef mTreeView As TreeView, Optional ByVal mPrefixKey As String = "", Optional ByVal mPictureIndex As Integer = 0)
        Dim i, mTextIndex As Integer
        Dim mFound As Boolean
        Dim mExist(2) As String
        Dim mChildsID() As String
        ' A picture index of 0 falls back to mIndex.
        If mPictureIndex = 0 Then mPictureIndex = mIndex

        If Trim(mName) <> "" Then
            With mTreeView
                mFound = False
                ' The search starts at 1, so mNodes(0) is never matched by ID here.
                For i = 1 To UBound(mNodes)
                    If mNodes(i).Name = mPrefixKey & mID Then
                        mFound = True
                        Exit For
                    End If
                Next

                'Node je ve strome obsazen
                If mFound = False Then
                    'Je to prvek prvniho levelu
                    If mParentID = 0 And mPrefixKey = "" Then
                        ReDim Preserve mNodes(0 To (UBound(mNodes) + 1))
                        FEditField.Text_Owner.Items.Add(mName)
                        mNodes(UBound(mNodes)) = .Nodes.Add(mPrefixKey & mID, mName, mPictureIndex, mPictureIndex)
                        'Zjisteni nodes child
                        ReDim mChildsID(0)
                        mChildsID(0) = mID
                        mUserFiledChilds(mID, mIndex, mChildsID)
                        .Nodes(mPrefixKey & mID).Tag = mWriteUserFieldsSQL(mIndex, mChildsID)
                    Else

                        'Prvek se bude vlozeho pouze je-li jeho prvek obsazen ve strome
                        'popr. je-li to prvek prvniho levelu
                        mFound = False
                        ' With a prefix, the parent search also checks mNodes(0).
                        If mPrefixKey = "" Then mTextIndex = 1 Else mTextIndex = 0
                        For i = mTextIndex To UBound(mNodes)
                            If mNodes(i).Name = mPrefixKey & mParentID Then
                                mFound = True
                                Exit For
                            End If
                        Next
                        If mFound = True Then
                            'Prvek hledany je ve stromu jako odddil
                            ReDim Preserve mNodes(0 To (UBound(mNodes) + 1))
                            FEditField.Text_Owner.Items.Add(mName)
                            mNodes(UBound(mNodes)) = mNodes(i).Nodes.Add(mPrefixKey & mID, mName, mPictureIndex, mPictureIndex)
                            ReDim mChildsID(0)
                            mChildsID(0) = mID
                            mUserFiledChilds(mID, mIndex, mChildsID)
                            mNodes(i).Nodes(mPrefixKey & mID).Tag = mWriteUserFieldsSQL(mIndex, mChildsID)
                        Else

                            'Zjisteni, zda existuje parent ve star. evidenci prvku
                            mExist(0) = SelectSQL("SELECT rID FROM UserFields WHERE rID = " & mParentID)
                            If mExist(0) <> "" Then
                                mExist(1) = SelectSQL("SELECT rName FROM UserFields WHERE rID = " & mParentID)
                                mExist(2) = SelectSQL("SELECT rParent_ID FROM UserFields WHERE rID = " & mParentID)

                                ' Inserts the parent first, which may in turn insert its own
                                ' parent. The repeated call for this item then finds the parent in
                                ' mNodes and takes the branch above.
                                mInsertNode(mExist(1), CInt(mExist(0)), CInt(mExist(2)), mNodes, mIndex, mTreeView, mPrefixKey, mPictureIndex)
                                mInsertNode(mName, mID, mParentID, mNodes, mIndex, mTreeView, mPrefixKey, mPictureIndex)
                            Else
                                'Prvek prvniho levelu
                                ReDim Preserve mNodes(0 To (UBound(mNodes) + 1))
                                FEditField.Text_Owner.Items.Add(mName)
                                ' A parent that is missing from UserFields makes the item
                                ' top-level: at the tree root without a prefix, or under mNodes(0)
                                ' with a prefix.
                                If mPrefixKey = "" Then
                                    mNodes(UBound(mNodes)) = .Nodes.Add(mPrefixKey & mID, mName, mPictureIndex, mPictureIndex)
                                    'Zjisteni nodes child
                                    ReDim mChildsID(0)
                                    mChildsID(0) = mID
                                    mUserFiledChilds(mID, mIndex, mChildsID)
                                    'Ulozeni tagu
                                    ReDim mChildsID(0)
                                    mChildsID(0) = mID
                                    mUserFiledChilds(mID, mIndex, mChildsID)
                                    .Nodes(mPrefixKey & mID).Tag = mWriteUserFieldsSQL(mIndex, mChildsID)
                                Else
                                    ' This branch needs mNodes(0) to have been set by the caller.
                                    mNodes(UBound(mNodes)) = mNodes(0).Nodes.Add(mPrefixKey & mID, mName, mPictureIndex, mPictureIndex)
                                    'Zjisteni nodes child
                                    ReDim mChildsID(0)
                                    mChildsID(0) = mID
                                    mUserFiledChilds(mID, mIndex, mChildsID)
                                    'Ulozeni tagu
                                    mNodes(0).Nodes(mPrefixKey & mID).Tag = mWriteUserFieldsSQL(mIndex, mChildsID)
                                End If
                            End If
                        End If
                    End If
                End If
            End With
        End If
    End Sub

    Public Sub LoadingFavouritMenu(ByVal mContextMenu As ToolStripComboBox)
        Dim i As Integer = -1
        Dim mArray() As String
        With mContextMenu
            .Items.Clear()
            mArray = SelectSQLArray("SELECT rWWW FROM Www ORDER BY rWWW ASC")
            For i = 0 To UBound(mArray)
                ' Blank addresses are left out of the favourites list.
                If Trim(mArray(i)) <> "" Then mContextMenu.Items.Add(mArray(i))
            Next
        End With
    End Sub

#End Region

#Region "*** Kalendar ***"
    ''' <summary>
    ''' Adds a recipe to one dish of one day unless that recipe is already there, in which case a
    ''' warning is shown. Example: if orders 1 and 2 already exist for that dish and date, the new
    ''' entry gets rOrder 3. It gets rID = max(rID) + 1 across the whole table.
    ''' </summary>
    Public Sub eAddRecipeToCallendar(ByVal mDate As Date, ByVal mDish As Integer, ByVal mRecipeID As String)
        Dim mDateReal, i, mMaxOrder, mMaxID As Integer
        Dim mResult As String
        mDateReal = eDateToInteger(mDate)
        mResult = SelectSQL("SELECT count(*) FROM Callendar WHERE rParentID = " & SaveField(mRecipeID, 0) & " AND rDish = " & mDish & " AND rDate = " & mDateReal)
        If mResult = "0" Then
            mResult = SelectSQL("SELECT max(rOrder) FROM Callendar WHERE rDish = " & mDish & " AND rDate = " & mDateReal)
            ' A maximum of "0" or an empty result (no rows) both start the order at 1.
            If mResult = "0" Or mResult = "" Then i = 1 Else i = CInt(mResult) + 1
            mResult = SelectSQL("SELECT max(rID) FROM Callendar")
            If mResult = "0" Or mResult = "" Then mMaxID = 1 Else mMaxID = CInt(mResult) + 1
            ExecuteSQL("INSERT INTO Callendar (rID, rParentID, rDish, rOrder, rDate) VALUES (" & SaveField(CStr(mMaxID), 1) & ", " & SaveField(mRecipeID, 0) & ", " & SaveField(CStr(mDish), 1) & ", " & SaveField(CStr(i), 1) & ", " & SaveField(CStr(mDateReal), 1) & ")", False)
        Else
            MsgBox(Lng("CAL00019") & ".", MsgBoxStyle.Exclamation, Lng("ERR00011"))
        End If
    End Sub

#End Region

End Module
