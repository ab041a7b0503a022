' Event handlers of the main form for the recipe grid FGrid, the dining-menu grid FGrid2, their
' context menus and toolbar buttons, the embedded HTML panels and several dialogs. Most handlers
' pass straight to FMain methods or open a shared dialog form after presetting its check boxes, so
' a context-menu item and a toolbar button reach the same code. The favourite toggles read the
' stored flag for the row that mIndexCellGrid locates in mGridRowIndex and write back the opposite
' value. Links with the elbeviosite: scheme are cancelled in every browser control and handed to
' mNavigateHtml. Grid resizes reload column widths only while App.AppRedyUserAction is set, and
' the flag is cleared during the reload.
Partial Public Class FMain
    Inherits System.Windows.Forms.Form

#Region " Save record Change status"

#End Region

#Region " Own method "

    ''' <summary>
    ''' Fills NUTRITION.RPIECEOF with a number taken from the note RNOTE, for rows whose RPIECEOF is
    ''' not '0' and whose note is not null. With a note in parentheses, the text after the first "("
    ''' is used. Otherwise the last space-separated word is used. A trailing "g" or "ml" unit is
    ''' removed and "." becomes ",". The value is written only if IsNumeric accepts it, which
    ''' depends on the current culture's decimal separator.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim FArray(0, 0) As String, mArray(0) As String
        ' FArray is read column first and row second: FArray(0, i) is RNAME and FArray(1, i) is
        ' RNOTE of row i, so UBound(FArray, 2) is the last row index.
        FArray = SelectSQLArrayExpanded("SELECT RNAME, RNOTE FROM NUTRITION WHERE NOT RPIECEOF = '0' AND RNOTE IS NOT NULL")
        Dim mI As Integer
        For mI = 0 To UBound(FArray, 2)
            Dim mText As String = FArray(1, mI), mReplace As String = mText, mResult As String = ""
            ' Example: "1 piece (150 g)" keeps "150 g)", loses ")" to give "150 g", then loses "g"
            ' to give "150", so RPIECEOF becomes 150.
            If InStr(mText, "(") > 0 Then
                mReplace = Strings.Right(mText, Len(mText) - InStr(mText, "("))
                mReplace = Trim(ReplacedString(mReplace, ")", ""))
                If Microsoft.VisualBasic.Right(mReplace, 1) = "g" Then mReplace = Trim(Microsoft.VisualBasic.Left(mReplace, Microsoft.VisualBasic.Len(mReplace) - 1))
                If Microsoft.VisualBasic.Right(mReplace, 2) = "ml" Then mReplace = Trim(Microsoft.VisualBasic.Left(mReplace, Microsoft.VisualBasic.Len(mReplace) - 2))
                mReplace = ReplacedString(mReplace, ".", ",")

            Else
                ' Example: "bag 0.5 ml" loses "ml" to give "bag 0.5". Its last word "0.5" becomes
                ' "0,5", which is numeric only where a comma is the decimal separator.
                If Microsoft.VisualBasic.Right(mText, 1) = "g" Then mText = Trim(Microsoft.VisualBasic.Left(mText, Microsoft.VisualBasic.Len(mReplace) - 1))
                If Microsoft.VisualBasic.Right(mText, 2) = "ml" Then mText = Trim(Microsoft.VisualBasic.Left(mText, Microsoft.VisualBasic.Len(mReplace) - 2))
                mArray = Split(mText, " ")
                ' Split returns at least one element, so the last element always exists; a note
                ' with no space is used whole.
                mReplace = mArray(UBound(mArray))
                If Microsoft.VisualBasic.Right(mReplace, 1) = "g" Then mReplace = Trim(Microsoft.VisualBasic.Left(mReplace, Microsoft.VisualBasic.Len(mReplace) - 1))
                If Microsoft.VisualBasic.Right(mReplace, 2) = "ml" Then mReplace = Trim(Microsoft.VisualBasic.Left(mReplace, Microsoft.VisualBasic.Len(mReplace) - 2))
                mReplace = ReplacedString(mReplace, ".", ",")
            End If
            If IsNumeric(mReplace) Then
                mResult = mReplace
            End If
            ' A note with no numeric result leaves the row unchanged rather than writing an empty
            ' value.
            If mResult <> "" Then
                ' The row is matched by RNAME, so every NUTRITION row sharing that name receives
                ' the same value.
                ExecuteSQL("UPDATE NUTRITION SET RPIECEOF = " & SaveField(mResult, FieldNum) & " WHERE RNAME = " & SaveField(FArray(0, mI), FieldText))
            End If
        Next
    End Sub

#End Region

#Region " InfoPanel "


    ''' <summary>
    ''' Each tick compares the browser's current DocumentText with InfoPanelBody(0). If they are not
    ''' equal, it shows entry 0. If they are equal, it shows entry 1 and stops the timer. Starting
    ''' from any other page, the first tick shows entry 0 and the next shows entry 1. An empty entry
    ''' 0 stops the timer at once.
    ''' </summary>
    Private Sub FTChangeInfoPanel_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTChangeInfoPanel.Tick
        If InfoPanelBody(0) <> "" And (InfoPanelBody(1) <> "" Or InfoPanelBody(1) <> "<html></html>") Then
            If InfoPanelBody(0) = FHtmlInfo.DocumentText Then
                FHtmlInfo.DocumentText = InfoPanelBody(1)
                FTChangeInfoPanel.Enabled = False
            Else
                FHtmlInfo.DocumentText = InfoPanelBody(0)
            End If
        Else
            FTChangeInfoPanel.Enabled = False
        End If
    End Sub


#End Region

#Region " Menu Operatio Recipe "

    ''' <summary>
    ''' Each handler below serves both the context-menu item and the toolbar button named in its
    ''' Handles clause, so both routes run the same action.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click, ToolStripButton5.Click
        mEditRecipe()
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click, ToolStripButton21.Click
        ' The second argument of mMassCorrection is False here for recipes and True in the
        ' matching menu handler further down.
        mMassCorrection(True, False)
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click, ToolStripButton20.Click
        mDeleteRecipes()
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click, ToolStripButton33.Click
        AddRatingRecipe()
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click, ToolStripButton17.Click
        ShowPostRecipe()
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' mIndexCellGrid must return True before mGridRowIndex is used as the row. A row whose
        ' first cell, the rID, is empty is skipped.
        If mIndexCellGrid(FGrid) Then
            If FGrid.Item(0, mGridRowIndex).Value <> "" Then
                ' The check mark mirrors RFavourite for the current row (read here too, as Mono
                ' raises no CellContextMenuStripNeeded). Clicking writes the opposite value and
                ' then flips the mark to match it.
                Me.ToolStripMenuItem6.Checked = (SelectSQL("SELECT RFAVOURITE FROM RECIPE WHERE rID = " & SaveField(FGrid.Item(0, mGridRowIndex).Value, FieldText)) = "1")
                If Me.ToolStripMenuItem6.Checked Then
                    ExecuteSQL("UPDATE RECIPE SET RFavourite = 0 WHERE rID = " & SaveField(FGrid.Item(0, mGridRowIndex).Value, FieldText))
                    Me.ToolStripMenuItem6.Checked = False
                Else
                    ExecuteSQL("UPDATE RECIPE SET RFavourite = 1 WHERE rID = " & SaveField(FGrid.Item(0, mGridRowIndex).Value, FieldText))
                    Me.ToolStripMenuItem6.Checked = True
                End If
            End If
        End If
    End Sub

#End Region

#Region " Menu Operation Menu "

    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        If mIndexCellGrid(FGrid2) Then
            If FGrid2.Item(0, mGridRowIndex).Value <> "" Then
                ' Same toggle as for recipes, applied to DININGMENU rows of FGrid2, with the mark
                ' read here too.
                Me.ToolStripMenuItem10.Checked = (mSQLParam("SELECT RFAVOURITE FROM DININGMENU WHERE rID = @p", FGrid2.Item(0, mGridRowIndex).Value) = "1")
                If Me.ToolStripMenuItem10.Checked Then
                    ExecuteSQL("UPDATE DININGMENU SET RFavourite = 0 WHERE rID = " & SaveField(FGrid2.Item(0, mGridRowIndex).Value, FieldText))
                    Me.ToolStripMenuItem10.Checked = False
                Else
                    ExecuteSQL("UPDATE DININGMENU SET RFavourite = 1 WHERE rID = " & SaveField(FGrid2.Item(0, mGridRowIndex).Value, FieldText))
                    Me.ToolStripMenuItem10.Checked = True
                End If
            End If
        End If
    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click, ToolStripButton26.Click
        mEditMenu()
    End Sub

    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click, ToolStripButton27.Click
        mMassCorrection(True, True)
    End Sub

    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click, ToolStripButton28.Click
        RunDeleteMenu()
    End Sub

#End Region

    Private Sub DiskuseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        OpenUrl("http://www.recipes-portal.example/dotazy")
    End Sub

    Private Sub Button13_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        ' FTextValues carries the current category list into the dialog and the result back out.
        ' An empty result keeps the old value, and "DELALL" clears it. The display, the
        ' save-button state and CashRecipeImportHtml.Category are refreshed in every case,
        ' including when nothing changed.
        With FCategory
            .FTextValues.Text = FTCategory.Text
            .FLoadTree.Checked = True
            .FChildCheck.Checked = False
            .ShowDialog()

            If .FTextValues.Text <> "" Then
                If .FTextValues.Text = "DELALL" Then
                    FTCategory.Text = ""
                Else
                    FTCategory.Text = .FTextValues.Text
                End If
            End If
            ShowSelectCategories(FTCategory.Text, FTCategoryText, False)
            mValidateEnabledSave()
            CashRecipeImportHtml.Category = FTCategory.Text
        End With
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        ' The same FMassCorrection dialog serves search; FIsMenu False points it at recipes, while
        ' FBAdvance2 sets it True for menus.
        With FMassCorrection
            .FIsMenu.Checked = False
            .FIsSearch.Checked = True
            .ShowDialog(Me)
        End With
    End Sub

#Region " FUNKCE PRO WWW HELP "

#End Region

    Private Sub FHtmlStart_Navigating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles FHtmlStart.Navigating, FHtmlWww.Navigating, FHtmlRecipe.Navigating, FHtmlMenu.Navigating
        ' "elbeviosite:" is exactly 12 characters long. Links with this scheme are cancelled in
        ' the browser and routed inside the app, with FHtmlWww as the target.
        If Strings.Left(e.Url.AbsoluteUri, 12) = "elbeviosite:" Then
            e.Cancel = True
            mNavigateHtml(e.Url.AbsoluteUri, FHtmlWww)


        End If
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        ' Setting "-" and then "" makes FID's text really change, so a change handler on FID runs
        ' even when the field was already empty. FSQL receives the first entry of LastSelect.
        With FStartItem
            .FID.Text = "-"
            .FID.Text = ""
            .FSQL.Text = LastSelect(0)
            .ShowDialog()
        End With
    End Sub

    Private Sub FHtmlInfo_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles FHtmlInfo.DocumentCompleted
        If FHtmlInfo.Document.Body.InnerHtml = "" Or InStr(LCase(FHtmlInfo.Document.Body.InnerHtml), "src=""res://ieframe.dll/") > 0 Then
            Panel8.Visible = False
        Else
            Panel8.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Links from the info panel are routed like the other browsers' links, but with Nothing as the
    ''' target control instead of FHtmlWww.
    ''' </summary>
    Private Sub FHtmlInfo_Navigating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles FHtmlInfo.Navigating
        If Strings.Left(e.Url.AbsoluteUri, 12) = "elbeviosite:" Then
            e.Cancel = True
            mNavigateHtml(e.Url.AbsoluteUri, Nothing)
        End If
    End Sub

    Private Sub FBGenerateRecPack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FBGenerateRecPack.Click
        FGenerateRecipePack.ShowDialog()
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
    End Sub

    Private Sub FGrid_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FGrid.Resize
        ' Clearing App.AppRedyUserAction during LoadWidthGridRecipe keeps the Resize events raised
        ' by the width change, and any other handler that checks the flag, from acting until the
        ' flag is set again. Nothing is done before GridRecipeCollumn exists.
        If App.AppRedyUserAction Then
            If GridRecipeCollumn Is Nothing Then Exit Sub
            App.AppRedyUserAction = False
            LoadWidthGridRecipe()
            App.AppRedyUserAction = True
        End If
    End Sub

    Private Sub FGrid2_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FGrid2.Resize
        ' Same guarded width reload for FGrid2, but any exception from it is swallowed.
        Try
            If App.AppRedyUserAction Then
                If GridMenuCollumn Is Nothing Then Exit Sub
                App.AppRedyUserAction = False
                LoadWidthGridMenu()
                App.AppRedyUserAction = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FBNoHledej_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FBNoHledej.Click
        ' Clearing the search text before NodeSelectRecipe makes the refreshed selection run
        ' without a text filter.
        FTHledejText.Text = ""
        NodeSelectRecipe(False, True, Nothing)
    End Sub

    Private Sub FBNoHledej2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FBNoHledej2.Click
        ' FBNoHledej2 clears the menu search text before reloading, whereas FBHledej2 reloads with
        ' the text as entered; both call NodeSelectRecipeMenu with the same arguments.
        FTHledejText2.Text = ""
        NodeSelectRecipeMenu(True, True)
    End Sub

    Private Sub FBHledej2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FBHledej2.Click
        NodeSelectRecipeMenu(True, True)
    End Sub

    Private Sub FBAdvance2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FBAdvance2.Click
        With FMassCorrection
            .FIsMenu.Checked = True
            .FIsSearch.Checked = True
            .ShowDialog(Me)
        End With
    End Sub

#Region " Menu Select Grid HAND MADE HASH Grid"

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FGenerateRecipePack.ShowDialog()
    End Sub

    ''' <summary>
    ''' Recipe grid selection commands: SelectAllGrid and SelectGrid each take True or False for the
    ''' two opposite actions, and SelectInversGrid inverts the selection.
    ''' </summary>
    Private Sub ToolStripMenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem13.Click
        'Recipes
        SelectAllGrid(FGrid, True)
    End Sub

    Private Sub ToolStripMenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem14.Click
        'Recipes
        SelectAllGrid(FGrid, False)
    End Sub

    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.Click
        'Recipes
        SelectGrid(FGrid, True)
    End Sub

    Private Sub ToolStripMenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem12.Click
        'Recipes
        SelectGrid(FGrid, False)
    End Sub

    Private Sub ToolStripMenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem15.Click
        'Recipes
        SelectInversGrid(FGrid)
    End Sub


    ''' <summary>
    ''' The same selection commands as for FGrid, applied to the dining-menu grid FGrid2.
    ''' </summary>
    Private Sub ToolStripMenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem16.Click
        'Menu
        SelectGrid(FGrid2, True)
    End Sub

    Private Sub ToolStripMenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem17.Click
        'Menu
        SelectGrid(FGrid2, False)
    End Sub


    Private Sub ToolStripMenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem18.Click
        'Menu
        SelectAllGrid(FGrid2, True)
    End Sub

    Private Sub ToolStripMenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem19.Click
        'Menu
        SelectAllGrid(FGrid2, False)
    End Sub

    Private Sub ToolStripMenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem20.Click
        'Menu
        SelectInversGrid(FGrid2)
    End Sub

    Private Sub DonateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FDonation.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Opens the portal's home page through OpenUrl.
    ''' </summary>
    Private Sub WwwToolStripMenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WwwToolStripMenuItem21.Click
        OpenUrl("http://www.recipes-portal.example")
    End Sub

#End Region

End Class
