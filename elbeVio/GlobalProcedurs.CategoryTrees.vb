' Fills a TreeView with filter nodes and reads checked filters back out of it, where each filter
' node holds an SQL condition in its Tag. LoadingTreeCategory clears the tree and calls
' LoadTreeCategory to add the category hierarchy. It then adds the rating, time, difficulty, tag,
' flag and user-defined groups, and the menu flag switches the category tables and the tag link
' type. The recursive helpers walk node collections depth-first to check, uncheck, highlight
' search matches, remove highlights, and sort checked node names into numbered slots of a string
' array. GetCategoryChildern builds the descendant ID lists used in category conditions, and
' ChangeDefaultConstraints joins the FMain option checkboxes with a base condition and stores the
' result in MyOmezeni.
Partial Module GlobalProcedurs

#Region "Trees"
    ''' <summary>
    ''' Rebuilds the whole tree. Group nodes are added with fixed keys such as "Rating0" or "Time0",
    ''' and their children are then looked up by those keys, so the keys must stay unique within the
    ''' top-level collection.
    ''' </summary>
    Public Sub LoadingTreeCategory(ByVal mStrom As TreeView, Optional ByVal mIsMenu As Boolean = False)
        Dim SkupinaNode(0) As TreeNode
        Dim mDS(,) As String
        Dim mIndex, mType As Integer

        With mStrom
            'Smazání nodu
            .Nodes.Clear()
            ' Clear runs before BeginUpdate. Everything added between BeginUpdate and EndUpdate is
            ' painted only once, at the end.
            .BeginUpdate()

            'Načtení stromu kategorii
            Call LoadTreeCategory(mStrom, mIsMenu)

            'Načtení ostatních položek stromu ------------------------------------------------------------------------------------------------------------
            'Hodnocení
            .Nodes.Add("Rating0", Functions.Lng("MAI00114"), 2, 2)
            For mIndex = 1 To 5
                ' Each rating node's key is "Rating" plus the digit, which is the form
                ' TreeView_SaveSelect cuts the number back out of.
                .Nodes.Item("Rating0").Nodes.Add("Rating" & mIndex, Functions.DoplnZnak("", "*", mIndex), 2, 2)
                .Nodes.Item("Rating0").Nodes.Item("Rating" & mIndex).Tag = "A.rRating = " & mIndex
            Next

            'Čas přípravy
            .Nodes.Add("Time0", Functions.Lng("MAI00105"), 3, 3)
            ' The time conditions only raise an upper bound, so they overlap. For example, a row
            ' with rTime 20 matches Time2 through Time5 but not Time1; Time6 is the only node with
            ' a lower bound, and it takes everything above 120.
            For mIndex = 1 To 6
                .Nodes.Item("Time0").Nodes.Add("Time" & mIndex, Lng("TIM0000" & mIndex), 3, 3)
                Select Case mIndex
                    Case 1
                        .Nodes.Item("Time0").Nodes.Item("Time" & mIndex).Tag = "A.rTime < 11 AND A.rTime > 0"
                    Case 2
                        .Nodes.Item("Time0").Nodes.Item("Time" & mIndex).Tag = "A.rTime < 31 AND A.rTime > 0"
                    Case 3
                        .Nodes.Item("Time0").Nodes.Item("Time" & mIndex).Tag = "A.rTime < 61 AND A.rTime > 0"
                    Case 4
                        .Nodes.Item("Time0").Nodes.Item("Time" & mIndex).Tag = "A.rTime < 91 AND A.rTime > 0"
                    Case 5
                        .Nodes.Item("Time0").Nodes.Item("Time" & mIndex).Tag = "A.rTime < 121 AND A.rTime > 0"
                    Case Else
                        .Nodes.Item("Time0").Nodes.Item("Time" & mIndex).Tag = "A.rTime > 120 AND A.rTime > 0"
                End Select
            Next

            'Obtížnost
            .Nodes.Add("Difficulty0", Functions.Lng("MAI00106"), 4, 4)
            For mIndex = 1 To 5
                .Nodes.Item("Difficulty0").Nodes.Add("Difficulty" & mIndex, CStr(mIndex), 4, 4)
                .Nodes.Item("Difficulty0").Nodes.Item("Difficulty" & mIndex).Tag = "A.rDifficulty=" & mIndex
            Next

            'Tagy
            If mIsMenu Then
                ' Tag links are filtered by RTYPELINK, which is 1 when the tree is built for the
                ' menu and 0 otherwise.
                mType = 1
            Else
                mType = 0
            End If
            mDS = Firebird.SelectSQLArrayExpanded("SELECT rID, rText FROM Tags ORDER BY rText ASC")
            If UBound(mDS, 2) >= 0 Then
                ' The Tags group is created only when the first row has a non-empty ID, so an
                ' empty Tags table adds no group at all.
                If mDS(0, 0) <> "" Then
                    ReDim SkupinaNode(0)
                    SkupinaNode(0) = .Nodes.Add("Tags", Functions.Lng("EDR00077"), 13, 13)
                    .Nodes.Item("Tags").Tag = "AllTags"
                    For mIndex = 0 To UBound(mDS, 2)
                        .Nodes.Item("Tags").Nodes.Add("Tag" & mDS(0, mIndex), mDS(1, mIndex), 13, 13)
                        ' The key "Tag" plus the numeric ID lets TreeView_SaveSelect tell tag
                        ' nodes from the "Tags" group itself, whose suffix "s" is not numeric.
                        .Nodes.Item("Tags").Nodes.Item("Tag" & mDS(0, mIndex)).Tag = "A.rID IN (SELECT RLINK_ID FROM TAGSLINK WHERE RTAG_ID = " & mDS(0, mIndex) & " AND RTYPELINK = " & mType & ")"
                    Next
                End If
            End If
            'Oblíbené
            .Nodes.Add("Favorite", Functions.Lng("MAI00116"), 5, 5)
            .Nodes.Item("Favorite").Tag = "A.rFavourite=1"

            'Novĕ naimportované
            .Nodes.Add("New", Functions.Lng("MAI00117"), 6, 6)
            ' The cutoff is computed once, when the tree is built. For example, if
            ' eDateToInteger(Now) gives 45000 and App.NovyReceptMaxDni is 14, the Tag becomes
            ' "A.rDate > 44986".
            .Nodes.Item("New").Tag = "A.rDate > " & CLng(eDateToInteger(Now) - CLng(App.NovyReceptMaxDni))

            'Poslední import
            .Nodes.Add("LastImport", Functions.Lng("MAI00118"), 7, 7)
            .Nodes.Item("LastImport").Tag = "A.rActualNet=1"

            'Chybné recepty
            If Not mIsMenu Then
                ' The error-recipe node exists only in the non-menu tree.
                .Nodes.Add("ErrorRecipe", Functions.Lng("MAI00142"), 9, 9)
                .Nodes.Item("ErrorRecipe").Tag = "A.rIsErrorRecipe=1"
            End If

            'Definice strom 1
            If App.UserFieldDefVisible1 Then
                mDS = Firebird.SelectSQLArrayExpanded("SELECT rID, rName, rParent_ID FROM UserFields WHERE rUserDefItem = 1 ORDER BY rParent_ID ASC, rPositions ASC")
                ' SkupinaNode is reset to hold only the new root, which is then handed to
                ' mInsertNode for every row of this user-defined tree.
                ReDim SkupinaNode(0)
                SkupinaNode(0) = .Nodes.Add("UserFields1_0", App.UserFieldDefName1, 10, 10)
                Dim ListID(0) As String
                ' The root's Tag is built by mWriteUserFieldsSQL from every UserFields ID of this
                ' tree, not only the IDs under a chosen branch.
                ListID = Firebird.SelectSQLArray("SELECT rID FROM UserFields WHERE rUserDefItem = 1")
                .Nodes.Item("UserFields1_0").Tag = mWriteUserFieldsSQL(1, ListID)
                For mIndex = 0 To UBound(mDS, 2)
                    ' The rows come sorted by rParent_ID and then rPositions. CInt fails on any ID
                    ' or parent value that is not numeric.
                    Call mInsertNode(mDS(1, mIndex), CInt(mDS(0, mIndex)), CInt(mDS(2, mIndex)), SkupinaNode, 1, mStrom, "UserFields1_", 10)
                Next
            End If

            'Definice strom 2
            If App.UserFieldDefVisible2 Then
                mDS = Firebird.SelectSQLArrayExpanded("SELECT rID, rName, rParent_ID FROM UserFields WHERE rUserDefItem = 2 ORDER BY rParent_ID ASC, rPositions ASC")
                ReDim SkupinaNode(0)
                SkupinaNode(0) = .Nodes.Add("UserFields2_0", App.UserFieldDefName2, 11, 11)
                Dim ListID(0) As String
                ListID = Firebird.SelectSQLArray("SELECT rID FROM UserFields WHERE rUserDefItem = 2")
                .Nodes.Item("UserFields2_0").Tag = mWriteUserFieldsSQL(2, ListID)
                For mIndex = 0 To UBound(mDS, 2)
                    Call mInsertNode(mDS(1, mIndex), CInt(mDS(0, mIndex)), CInt(mDS(2, mIndex)), SkupinaNode, 2, mStrom, "UserFields2_", 11)
                Next
            End If

            'Definice strom 3
            If App.UserFieldDefVisible3 Then
                mDS = Firebird.SelectSQLArrayExpanded("SELECT rID, rName, rParent_ID FROM UserFields WHERE rUserDefItem = 3 ORDER BY rParent_ID ASC, rPositions ASC")
                ReDim SkupinaNode(0)
                SkupinaNode(0) = .Nodes.Add("UserFields3_0", App.UserFieldDefName3, 12, 12)
                Dim ListID(0) As String
                ListID = Firebird.SelectSQLArray("SELECT rID FROM UserFields WHERE rUserDefItem = 3")
                .Nodes.Item("UserFields3_0").Tag = mWriteUserFieldsSQL(3, ListID)
                For mIndex = 0 To UBound(mDS, 2)
                    Call mInsertNode(mDS(1, mIndex), CInt(mDS(0, mIndex)), CInt(mDS(2, mIndex)), SkupinaNode, 3, mStrom, "UserFields3_", 12)
                Next
            End If
            'Konec
            .EndUpdate()
        End With

        ' Any error recorded in Err is reported through ShowError and then cleared, so a later
        ' check does not report it again.
        If Err.Number <> 0 Then
            ShowError(Lng("ERR00004"), "ERGP70855", Err.Description, Err.LastDllError, Err.Number)
            Err.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Adds the root node "0" and one node per category, keyed by its ID. A node's parent is found
    ''' by walking rParent_ID links in the database and then indexing the tree by the resulting
    ''' chain of keys from the root, so each parent must already have been added before its
    ''' children.
    ''' </summary>
    Public Sub LoadTreeCategory(ByVal mTree As TreeView, Optional ByVal isMenu As Boolean = False)
        Dim mDS(,) As String
        Dim mNode As TreeNode
        Dim mPom1(3) As String
        Dim mTable As String
        Dim mTableLink As String
        Dim mPriznak As String
        Dim mIDChildern As String = ""
        Dim mIndex As Integer

        ' Menu mode reads CategoryMenu instead of Category. The link table name is chosen here but
        ' not used further on.
        If isMenu = True Then
            mTable = "CategoryMenu"
            mTableLink = "CATEGORIESMENULINK"
        Else
            mTable = "Category"
            mTableLink = "CATEGORIESLINK"
        End If

        ' If any category has no text, ChangeTextDBCategory runs first, before the rows are read
        ' for display.
        mPriznak = Firebird.SelectSQL("SELECT count(*) FROM " & mTable & " WHERE RCATEGORYTEXT is NULL")
        If mPriznak <> "0" Then Call ChangeTextDBCategory()

        'Te kategorie co se maji připsat
        mDS = Firebird.SelectSQLArrayExpanded("SELECT rID, rCategoryText, rParent_ID FROM " & mTable & " ORDER BY rPositions ASC, rParent_ID ASC")

        'Vytvoření dalších položek
        With mTree
            ' The root's Tag "AllCategory" is a marker rather than an SQL condition.
            .Nodes.Add("0", Lng("MAI00103"), 0, 1)
            .Nodes("0").Tag = "AllCategory"
            For mIndex = 0 To UBound(mDS, 2)
                ' The Tag lists all descendant IDs first and the category itself last. For
                ' example, if 7 is a child of 5 and 9 is a child of 7, category 5 gets
                ' "C.RCATEGORY_ID IN (7, 9, 5)".
                mIDChildern = ""
                Call GetCategoryChildern(mDS(0, mIndex), mIDChildern, isMenu)
                If mIDChildern <> "" Then mIDChildern &= ", "
                mIDChildern &= mDS(0, mIndex)
                If mDS(2, mIndex) = "0" Then
                    mNode = .Nodes("0").Nodes.Add(mDS(0, mIndex), mDS(1, mIndex), 0, 1)
                    mNode.Tag = "C.RCATEGORY_ID IN (" & mIDChildern & ")"
                Else
                    ' mPom1(0), (1) and (2) hold the grandparent, the great-grandparent and the
                    ' next ancestor up, found one query at a time until a parent of "0" ends the
                    ' chain.
                    mPom1(0) = Firebird.SelectSQL("SELECT rParent_ID FROM " & mTable & " WHERE rID = " & mDS(2, mIndex))
                    If mPom1(0) <> "0" Then
                        mPom1(1) = Firebird.SelectSQL("SELECT rParent_ID FROM " & mTable & " WHERE rID = " & mPom1(0))
                        If mPom1(1) <> "0" Then
                            mPom1(2) = Firebird.SelectSQL("SELECT rParent_ID FROM " & mTable & " WHERE rID = " & mPom1(1))
                            If mPom1(2) <> "0" Then
                                ' A missing key makes the Nodes lookup return Nothing, so the
                                ' chained access throws. Only this deepest branch catches that,
                                ' and it then places the node directly under the root.
                                Try
                                    mNode = .Nodes("0").Nodes(mPom1(2)).Nodes(mPom1(1)).Nodes(mPom1(0)).Nodes(mDS(2, mIndex)).Nodes.Add(mDS(0, mIndex), mDS(1, mIndex), 0, 1)
                                Catch ex As Exception
                                    mNode = .Nodes("0").Nodes.Add(mDS(0, mIndex), mDS(1, mIndex), 0, 1)
                                End Try
                                mNode.Tag = "C.RCATEGORY_ID IN (" & mIDChildern & ")"
                            Else
                                mNode = .Nodes("0").Nodes(mPom1(1)).Nodes(mPom1(0)).Nodes(mDS(2, mIndex)).Nodes.Add(mDS(0, mIndex), mDS(1, mIndex), 0, 1)
                                mNode.Tag = "C.RCATEGORY_ID IN (" & mIDChildern & ")"
                            End If
                        Else
                            mNode = .Nodes("0").Nodes(mPom1(0)).Nodes(mDS(2, mIndex)).Nodes.Add(mDS(0, mIndex), mDS(1, mIndex), 0, 1)
                            mNode.Tag = "C.RCATEGORY_ID IN (" & mIDChildern & ")"
                        End If
                    Else
                        mNode = .Nodes("0").Nodes(mDS(2, mIndex)).Nodes.Add(mDS(0, mIndex), mDS(1, mIndex), 0, 1)
                        mNode.Tag = "C.RCATEGORY_ID IN (" & mIDChildern & ")"

                    End If
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Checks every node, at any depth, whose Name appears in mCheckIDList. Each match also becomes
    ''' the selected node, so the last match in depth-first order ends up selected.
    ''' </summary>
    Public Sub TreeView_Check(ByRef tnc As TreeNodeCollection, ByVal mCheckIDList() As String, ByRef tv As TreeView)
        Dim mIndex, mIndex2 As Integer

        ' An empty collection ends the recursion at leaf nodes.
        If tnc.Count = 0 Then Exit Sub
        For mIndex = 0 To tnc.Count - 1
            For mIndex2 = 0 To UBound(mCheckIDList)
                If mCheckIDList(mIndex2) = tnc.Item(mIndex).Name Then
                    tnc.Item(mIndex).Checked = True
                    tv.SelectedNode = tnc.Item(mIndex)
                End If
            Next
            Call TreeView_Check(tnc.Item(mIndex).Nodes, mCheckIDList, tv)
        Next
    End Sub

    ''' <summary>
    ''' Sets Checked to isCheck on every node in tnc and on all its descendants.
    ''' </summary>
    Public Sub TreeView_AllCheckUncheck(ByRef tnc As TreeNodeCollection, ByVal isCheck As Boolean)
        Dim mIndex As Integer

        If tnc.Count = 0 Then Exit Sub
        For mIndex = 0 To tnc.Count - 1
            tnc.Item(mIndex).Checked = isCheck
            Call TreeView_AllCheckUncheck(tnc.Item(mIndex).Nodes, isCheck)
        Next
    End Sub
    ''' <summary>
    ''' Marks every match in yellow and expands it. The ByRef isSelected is shared across the
    ''' recursion, so only the first match is selected, and only if the caller passes False.
    ''' </summary>
    Public Sub TreeView_Search(ByRef tnc As TreeNodeCollection, ByVal searchText As String, ByRef tv As TreeView, ByRef isSelected As Boolean)
        Dim mIndex As Integer

        If tnc.Count = 0 Then Exit Sub
        For mIndex = 0 To tnc.Count - 1
            ' Only the node text is lowercased, so searchText must already be lowercase for the
            ' match to ignore case.
            If InStr(LCase(tnc.Item(mIndex).Text), searchText) > 0 Then
                If Not isSelected Then
                    tv.SelectedNode = tnc.Item(mIndex)
                    isSelected = True
                End If
                tnc.Item(mIndex).BackColor = Color.Yellow
                tnc.Item(mIndex).Expand()
            End If
            Call TreeView_Search(tnc.Item(mIndex).Nodes, searchText, tv, isSelected)
        Next
    End Sub
    Public Sub TreeView_NoColor(ByRef tnc As TreeNodeCollection)
        Dim mIndex As Integer

        If tnc.Count = 0 Then Exit Sub
        For mIndex = 0 To tnc.Count - 1
            ' Nothing for a Color is Color.Empty, which drops the search highlight.
            tnc.Item(mIndex).BackColor = Nothing
            Call TreeView_NoColor(tnc.Item(mIndex).Nodes)
        Next
    End Sub

    ''' <summary>
    ''' Sorts checked node names into slots of mRetStr, which must have at least nine elements. Slot
    ''' 0 holds category keys, 1 ratings, 2 time conditions, 3 difficulties and 4 tag IDs, and slots
    ''' 5 to 8 are set to "1" for the Favorite, New, LastImport and ErrorRecipe nodes. List slots
    ''' keep their trailing separator, so checked Rating3 and Rating5 give "3,5,".
    ''' </summary>
    Public Sub TreeView_SaveSelect(ByRef tnc As TreeNodeCollection, ByRef mRetStr() As String, Optional ByVal mSeparathor As String = ",")
        Dim mIndex As Integer

        If tnc.Count = 0 Then Exit Sub
        For mIndex = 0 To tnc.Count - 1
            If tnc.Item(mIndex).Checked = True Then
                ' A fixed set of names, including the root "0", is never recorded.
                If tnc.Item(mIndex).Name <> "0" And tnc.Item(mIndex).Name <> "135" And tnc.Item(mIndex).Name <> "106" And tnc.Item(mIndex).Name <> "116" And tnc.Item(mIndex).Name <> "128" Then
                    If Left(tnc.Item(mIndex).Name, 6) = "Rating" Then
                        mRetStr(1) &= Right(tnc.Item(mIndex).Name, Len(tnc.Item(mIndex).Name) - 6) & mSeparathor
                    ElseIf Left(tnc.Item(mIndex).Name, 4) = "Time" Then
                        ' Time slots collect whole conditions joined by " OR ", with a trailing "
                        ' OR " left at the end. The Time0 group has no Tag, so it adds nothing.
                        If tnc.Item(mIndex).Tag <> "" Then mRetStr(2) &= "(" & tnc.Item(mIndex).Tag & ")" & " OR "
                    ElseIf Left(tnc.Item(mIndex).Name, 10) = "Difficulty" Then
                        mRetStr(3) &= Right(tnc.Item(mIndex).Name, Len(tnc.Item(mIndex).Name) - 10) & mSeparathor
                    ElseIf Left(tnc.Item(mIndex).Name, 3) = "Tag" Then
                        If IsNumeric(Right(tnc.Item(mIndex).Name, Len(tnc.Item(mIndex).Name) - 3)) Then
                            mRetStr(4) &= Right(tnc.Item(mIndex).Name, Len(tnc.Item(mIndex).Name) - 3) & mSeparathor
                        End If
                    ElseIf tnc.Item(mIndex).Name = "Favorite" Then
                        mRetStr(5) = "1"
                    ElseIf tnc.Item(mIndex).Name = "New" Then
                        mRetStr(6) = "1"
                    ElseIf tnc.Item(mIndex).Name = "LastImport" Then
                        mRetStr(7) = "1"
                    ElseIf tnc.Item(mIndex).Name = "ErrorRecipe" Then
                        mRetStr(8) = "1"
                    Else
                        ' Any checked name that matches none of the prefixes above, including
                        ' numeric category keys, goes into slot 0.
                        mRetStr(0) &= tnc.Item(mIndex).Name & mSeparathor
                    End If
                End If
            End If
            Call TreeView_SaveSelect(tnc.Item(mIndex).Nodes, mRetStr, mSeparathor)
        Next
    End Sub
#End Region

    ''' <summary>
    ''' Appends the IDs of all descendants of CategoryID to MyIDs, depth-first and separated by ",
    ''' ". Each child comes just before its own subtree, and the ID passed in is not itself added.
    ''' </summary>
    Public Sub GetCategoryChildern(ByVal CategoryID As String, ByRef MyIDs As String, Optional ByVal IsMenu As Boolean = False)
        Dim mList() As String
        Dim mIndex As Integer
        Dim mTable As String

        If IsMenu = True Then
            mTable = "CategoryMenu"
        Else
            mTable = "Category"
        End If

        mList = Firebird.SelectSQLArray("SELECT rID FROM " & mTable & " WHERE rParent_ID = " & CategoryID)
        For mIndex = 0 To UBound(mList)
            ' A returned "0" is treated like an empty entry and skipped.
            If mList(mIndex) = "0" Then mList(mIndex) = ""
            If mList(mIndex) <> "" Then
                If MyIDs <> "" Then MyIDs &= ", "
                MyIDs &= mList(mIndex)
                ' The recursion happens only when a query finds at least one child row, so leaf
                ' categories stop here.
                If Firebird.SelectSQL("SELECT rID FROM " & mTable & " WHERE rParent_ID = " & mList(mIndex)) <> "" Then Call GetCategoryChildern(mList(mIndex), MyIDs, IsMenu)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Builds the filter condition and stores it in MyOmezeni. Each checked FMain option adds a
    ''' condition, and a subcategory SelectedIndex above 0 is used directly as rSubCategory_ID.
    ''' </summary>
    Public Sub ChangeDefaultConstraints(ByVal BasicConstraints As String, ByVal mShowHiddenRecipes As Boolean, ByVal SaveQuickSearch As Boolean, ByVal mTextBox As TextBox)
        Dim mOmezeni As String = ""

        'Předvolby hledání
        If FMain.FCVerifing.Checked Then mOmezeni &= "A.rVerifing=1 AND "
        ' Every condition ends with " AND ", so the text can be trimmed once at the end whichever
        ' options are set.
        If FMain.FCCheck.Checked Then mOmezeni &= "A.rCheck=1 AND "
        If FMain.FCIsBio.Checked Then mOmezeni &= "A.rIsBio=1 AND "
        If FMain.FCSelf.Checked Then mOmezeni &= "A.rOwner_ID='" & App.Ekucharka_ID & "' AND "
        If FMain.FCIsPicture.Checked Then mOmezeni &= "A.rPicture IS NOT NULL AND "

        'Podkategorie
        If FMain.FTHledejSubCategory.SelectedIndex > 0 Then mOmezeni += "A.rSubCategory_ID=" & FMain.FTHledejSubCategory.SelectedIndex & " AND "

        'Vynechání chybných receptů
        If mShowHiddenRecipes = False And InStr(BasicConstraints, "A.rIsErrorRecipe=1") = 0 Then
            ' Error recipes are excluded unless hidden recipes are shown or the base condition
            ' already selects them. This keeps the ErrorRecipe node from being cancelled out.
            mOmezeni &= "A.rIsErrorRecipe=0 AND "
        End If

        ' For example, with FCVerifing checked, BasicConstraints "C.RCATEGORY_ID IN (5)" and
        ' hidden recipes not shown, the result is "C.RCATEGORY_ID IN (5) AND A.rVerifing=1 AND
        ' A.rIsErrorRecipe=0".
        If mOmezeni <> "" Then
            mOmezeni = RightDel(mOmezeni, " AND ")

            If BasicConstraints <> "" Then
                mOmezeni = BasicConstraints & " AND " & mOmezeni
            End If
        Else
            If BasicConstraints <> "" Then
                mOmezeni = BasicConstraints
            End If
        End If

        'Omezeni zakázaných surovin
        If App.OmezeniNoIngredients = True And App.ZakazaneSuroviny <> "" Then
            ' The excluded-ingredient condition is rebuilt only when the option is on and the list
            ' is not empty; otherwise App.ZakazaneSurovinySQL keeps its previous value.
            App.ZakazaneSurovinySQL = "NOT (" & SplitSearch(App.ZakazaneSuroviny, "I.rCaption", True) & ")"
        End If

        'Omezeni rychlého search
        If App.QuickOmezeni2 <> "" Then
            FMain.ActivateSearch(True, mTextBox)
        Else
            FMain.ActivateSearch(False, mTextBox)
        End If

        ' MyOmezeni is assigned only after all the parts have been joined.
        MyOmezeni = mOmezeni
    End Sub

End Module
