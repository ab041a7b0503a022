' Handles the recipe editor's toolbar and option controls. Its buttons insert, delete, move and
' flag rows in the ingredient and procedure grids, and pick pictures for grid rows or for the
' recipe. Each grid handler first asks FSelectRowGrid or FSelectCellGrid for the selected
' position, and does nothing when that reports -1. Row moves swap cell values rather than moving
' rows, so IngredientsImages rebuilds the ingredient icons afterwards; after a flag change or
' delete, ZmenaRadku refreshes the picture button. ZmenaOnline and ZmenaPrepocitavani show, hide
' or enable controls from the online and conversion checkboxes, and the handlers that change them
' set IsChangeItems to mark the recipe as edited.
Partial Public Class FEditRecipe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts a blank ingredient row above the selected one. FSelectCellGrid's result is read as
    ''' "row,column". When it is "-1", the row comes from FSelectRowGrid and mColumn keeps its
    ''' default of 0, so the new current cell is in the first column.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Dim mPos As String = FSelectCellGrid(FGridIngredients)
        Dim mRow As Integer
        Dim mColumn As Integer
        If mPos <> "-1" Then
            Dim mPosics() As String
            mPosics = Split(mPos, ",")
            mRow = CInt(mPosics(0))
            mColumn = CInt(mPosics(1))
        Else
            mRow = FSelectRowGrid(FGridIngredients)
        End If
        If mRow > -1 Then
            ' The blank row takes index mRow and pushes the selected row down. The current cell
            ' moves to the new row, so the editor below the grid edits it.
            Me.FGridIngredients.Rows.Insert(mRow, New Object() {})
            FGridIngredients.CurrentCell = FGridIngredients.Item(mColumn, mRow)
        End If
    End Sub

    ''' <summary>
    ''' Appends an empty procedure row at the end of the grid, whether or not anything is selected.
    ''' </summary>
    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        FGridProcedures.Rows.Add()
    End Sub

    ''' <summary>
    ''' Inserts an empty procedure row at the selected index and pushes the selected row down.
    ''' Nothing happens without a selection.
    ''' </summary>
    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Dim mRow As Integer = FSelectRowGrid(FGridProcedures)
        If mRow > -1 Then
            Me.FGridProcedures.Rows.Insert(mRow, New Object() {})
        End If
    End Sub
    ''' <summary>
    ''' Deletes the selected procedure row, then passes the same index to ZmenaRadku.
    ''' </summary>
    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Dim mRow As Integer = FSelectRowGrid(FGridProcedures)
        If mRow > -1 Then
            ' The last row is blanked rather than removed, so the grid never loses its final row.
            ' Image 0 is the same icon ProceduresImages gives a step with no picture. Clearing
            ' FTextProcedures also blanks the step text shown in the editor.
            If mRow = FGridProcedures.Rows.Count - 1 Then
                FGridProcedures.Item(0, mRow).Value = ""
                FGridProcedures.Item(2, mRow).Value = ""
                FGridProcedures.Item(1, mRow).Value = FImagesGrid.Images(0)
                FTextProcedures.Text = ""
            Else
                If mRow > -1 Then Me.FGridProcedures.Rows.RemoveAt(mRow)
            End If
            ' ZmenaRadku acts only on the grid named "FGridIngredients", so for the procedures
            ' grid this call changes nothing.
            ZmenaRadku(Me.FGridProcedures, mRow)
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected ingredient row up by swapping every column's value with the row above.
    ''' Row 0 cannot move up. For example, with row 3 selected, rows 2 and 3 swap contents and the
    ''' current cell goes to row 2 in the same column.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Dim mPos As String = FSelectCellGrid(FGridIngredients)
        Dim mRow As Integer
        Dim mColumn As Integer
        If mPos <> "-1" Then
            Dim mPosic() As String
            mPosic = Split(mPos, ",")
            mRow = CInt(mPosic(0))
            mColumn = CInt(mPosic(1))
            If mRow > 0 Then
                Dim tValue As Object
                Dim mPocet As Integer
                Dim mLoop As Integer
                ' EndEdit commits any value still being typed into a cell, so the swap carries
                ' that value instead of leaving it behind in the old row.
                Me.FGridIngredients.EndEdit()
                mPocet = Me.FGridIngredients.ColumnCount - 1
                For mLoop = 0 To mPocet
                    tValue = FGridIngredients.Item(mLoop, mRow - 1).Value
                    FGridIngredients.Item(mLoop, mRow - 1).Value = FGridIngredients.Item(mLoop, mRow).Value
                    FGridIngredients.Item(mLoop, mRow).Value = tValue
                Next
                FGridIngredients.CurrentCell = FGridIngredients.Item(mColumn, mRow - 1)
                ' Both rows get their icons recomputed from their new heading flags.
                IngredientsImages(mRow)
                IngredientsImages(mRow - 1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the move-up handler by swapping the selected ingredient row with the one below. The
    ''' last row cannot move down, because a row must follow it.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Dim mPos As String = FSelectCellGrid(FGridIngredients)
        Dim mRow As Integer
        Dim mColumn As Integer
        If mPos <> "-1" Then
            Dim mPosic() As String
            mPosic = Split(mPos, ",")
            mRow = CInt(mPosic(0))
            mColumn = CInt(mPosic(1))
            If mRow < FGridIngredients.Rows.Count - 1 Then
                Dim tValue As Object
                Dim mPocet As Integer
                Dim mLoop As Integer
                Me.FGridIngredients.EndEdit()
                mPocet = Me.FGridIngredients.ColumnCount - 1
                For mLoop = 0 To mPocet
                    tValue = FGridIngredients.Item(mLoop, mRow + 1).Value
                    FGridIngredients.Item(mLoop, mRow + 1).Value = FGridIngredients.Item(mLoop, mRow).Value
                    FGridIngredients.Item(mLoop, mRow).Value = tValue
                Next
                FGridIngredients.CurrentCell = FGridIngredients.Item(mColumn, mRow + 1)
                IngredientsImages(mRow)
                IngredientsImages(mRow + 1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected procedure row down by swapping its three cells with the next row. The
    ''' last row and the no-selection value -1 both fail the range test and stay put.
    ''' </summary>
    Private Sub ToolStripButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click
        Dim tValue As Object
        Dim mRow As Integer = FSelectRowGrid(FGridProcedures)
        Dim mLoop As Integer
        If mRow > -1 AndAlso mRow < FGridProcedures.Rows.Count - 1 Then
            Me.FGridProcedures.EndEdit()
            ' Procedure rows have three columns (0 to 2). The icon in column 1 travels with the
            ' swapped values, so no recompute is needed.
            For mLoop = 0 To 2
                tValue = FGridProcedures.Item(mLoop, mRow + 1).Value
                FGridProcedures.Item(mLoop, mRow + 1).Value = FGridProcedures.Item(mLoop, mRow).Value
                FGridProcedures.Item(mLoop, mRow).Value = tValue
                ' The selection moves to the row the content went to, so the highlight follows the
                ' moved step.
                FGridProcedures.Rows(mRow).Selected = False
                FGridProcedures.Rows(mRow + 1).Selected = True
            Next
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected procedure row up the same way. Row 0 and the no-selection value -1 both
    ''' fail the mRow &gt; 0 test.
    ''' </summary>
    Private Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        Dim mRow As Integer = FSelectRowGrid(FGridProcedures)
        Dim mLoop As Integer
        Dim tValue As Object
        If mRow > 0 Then
            Me.FGridProcedures.EndEdit()
            For mLoop = 0 To 2
                tValue = FGridProcedures.Item(mLoop, mRow - 1).Value
                FGridProcedures.Item(mLoop, mRow - 1).Value = FGridProcedures.Item(mLoop, mRow).Value
                FGridProcedures.Item(mLoop, mRow).Value = tValue
                FGridProcedures.Rows(mRow).Selected = False
                FGridProcedures.Rows(mRow - 1).Selected = True
            Next
        End If
    End Sub

    ''' <summary>
    ''' Toggles the heading flag in column 1 of the selected ingredient row. Turning it on makes
    ''' IngredientsImages blank that row's quantity and unit. ZmenaRadku then disables the
    ''' ingredient picture button while a heading row is selected.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim mRow As Integer = FSelectRowGrid(FGridIngredients)
        If mRow > -1 Then
            If FGridIngredients.Item(1, mRow).Value = True Then
                FGridIngredients.Item(1, mRow).Value = False
            Else
                FGridIngredients.Item(1, mRow).Value = True
            End If
            IngredientsImages(mRow)
            ZmenaRadku(Me.FGridIngredients, mRow)
        End If
    End Sub

    ''' <summary>
    ''' Toggles column 1 of the selected procedure row. ProceduresImages then sets column 1 again
    ''' from the picture in column 2, and ZmenaRadku leaves this grid alone.
    ''' </summary>
    Private Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim mRow As Integer = FSelectRowGrid(FGridProcedures)
        If mRow > -1 Then
            If FGridProcedures.Item(1, mRow).Value = True Then
                FGridProcedures.Item(1, mRow).Value = False
            Else
                FGridProcedures.Item(1, mRow).Value = True
            End If
            ProceduresImages(mRow)
            ZmenaRadku(Me.FGridProcedures, mRow)
        End If
    End Sub
    ''' <summary>
    ''' Column 1 is the heading flag. Heading rows blank the quantity (3) and unit (4), so marking a
    ''' row as a heading loses those values. The icon in column 2 is the title image for a heading,
    ''' the balance image when a quantity is set, and the null image otherwise. The icon in column 7
    ''' is the picture image when column 8 holds a picture.
    ''' </summary>
    Public Sub IngredientsImages(ByVal mIndex As Integer)
        ' Under the same late-bound comparison, an unset flag (Nothing) compares equal to False,
        ' so a new blank row is treated as an ingredient rather than a heading.
        If FGridIngredients.Item(1, mIndex).Value = False Then
            ' With Option Strict off, Nothing compares equal to "", so an empty cell counts as
            ' empty.
            If FGridIngredients.Item(3, mIndex).Value <> "" Then
                FGridIngredients.Item(2, mIndex).Value = My.Resources.balance
            Else
                FGridIngredients.Item(2, mIndex).Value = My.Resources.null
            End If
        Else
            FGridIngredients.Item(3, mIndex).Value = ""
            FGridIngredients.Item(4, mIndex).Value = ""
            FGridIngredients.Item(2, mIndex).Value = My.Resources.title
        End If
        ' The picture icon depends only on column 8, so heading rows and ingredient rows get it
        ' the same way.
        If FGridIngredients.Item(8, mIndex).Value <> "" Then
            FGridIngredients.Item(7, mIndex).Value = My.Resources.picture
        Else
            FGridIngredients.Item(7, mIndex).Value = My.Resources.null
        End If
    End Sub
    ''' <summary>
    ''' Procedure rows hold the text (0), the icon (1) and the picture file (2). The icon is image 1
    ''' when a picture is set and image 0 otherwise.
    ''' </summary>
    Public Sub ProceduresImages(ByVal mIndex As Integer)
        If FGridProcedures.Item(2, mIndex).Value <> "" Then
            FGridProcedures.Item(1, mIndex).Value = FImagesGrid.Images(1)
        Else
            FGridProcedures.Item(1, mIndex).Value = FImagesGrid.Images(0)
        End If
    End Sub
    Private Sub FGridProcedures_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles FGridProcedures.CellContentClick
    End Sub

    ''' <summary>
    ''' Lets the user pick the recipe's own picture, starting the dialog at the path currently in
    ''' FTPictureInfo. On OK the path is shown, mfLoadPicture loads it into WFPicture, and the
    ''' recipe is marked as changed.
    ''' </summary>
    Private Sub FBPicture_Click(sender As Object, e As EventArgs) Handles FBPicture.Click
        With OpenFileDialog1
            .CheckFileExists = True
            .ShowReadOnly = False
            .Filter = "All Image Formats (*.bmp;*.jpg;*.jpeg;*.gif;*.tif)|*.bmp;*.jpg;*.jpeg;*.gif;*.tif|Bitmaps (*.bmp)|*.bmp|GIFs (*.gif)|*.gif|JPEGs (*.jpg)|*.jpg;*.jpeg|TIFs (*.tif)|*.tif"
            .FilterIndex = 1
            .FileName = FTPictureInfo.Text
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                If .FileName <> "" Then
                    Me.FTPictureInfo.Text = .FileName
                    mfLoadPicture(Me.WFPicture, FTPictureInfo.Text)
                End If
                IsChangeItems = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Opens the picture editor for the selected ingredient row. ZmenaRadku disables this button
    ''' while a heading row is selected.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        ObrazekGrid(FGridIngredients)
    End Sub

    ''' <summary>
    ''' Opens the picture editor for the selected procedure row.
    ''' </summary>
    Private Sub ToolStripButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        ObrazekGrid(FGridProcedures)
    End Sub
    ''' <summary>
    ''' The picture column is chosen by the grid's Name, so only a grid named "FGridProcedures" uses
    ''' column 2; any other grid, including a renamed procedures grid, uses column 8. Ingredient
    ''' heading rows (column 1 True) are skipped.
    ''' </summary>
    Public Sub ObrazekGrid(ByVal mGrid As DataGridView)
        Dim mRow As Integer
        Dim mFile As String
        Dim mIndex As Integer
        If mGrid.Name = "FGridProcedures" Then
            mIndex = 2
        Else
            mIndex = 8
        End If
        mRow = FSelectRowGrid(mGrid)
        If mRow > -1 Then
            If mGrid.Name = "FGridProcedures" OrElse mGrid.Item(1, mRow).Value = False Then
                With FEditPicture
                    ' The editor form is reused between calls, so its previous image is disposed
                    ' and cleared first. Image.FromFile keeps its file open until disposal, and a
                    ' row without a picture would otherwise show the last one.
                    If .FPicture.Image IsNot Nothing Then .FPicture.Image.Dispose()
                    .FPicture.Image = Nothing
                    .FTPictureInfo.Text = ""
                    If mGrid.Item(mIndex, mRow).Value <> "" Then
                        ' A value that contains a path separator is used as it stands. A bare file
                        ' name is looked up under App.PicturesPath in the Procedure or Ingredient
                        ' subfolder. Separators are turned into backslashes for this test and for
                        ' joining, then back into the platform separator before loading. For
                        ' example, "soup.jpg" in the procedures grid becomes
                        ' PicturesPath\Procedure\soup.jpg.
                        If InStr(Replace(CStr(mGrid.Item(mIndex, mRow).Value), IO.Path.DirectorySeparatorChar, "\"), "\") <> 0 Then
                            mFile = CStr(mGrid.Item(mIndex, mRow).Value)
                        Else
                            If mGrid.Name = "FGridProcedures" Then
                                mFile = CStr(App.PicturesPath & "\Procedure\" & mGrid.Item(mIndex, mRow).Value)
                            Else
                                mFile = CStr(App.PicturesPath & "\Ingredient\" & mGrid.Item(mIndex, mRow).Value)
                            End If
                        End If
                        ' Dir returns an empty string for a missing file, so a missing file leaves
                        ' the editor empty instead of making Image.FromFile throw.
                        If Dir(mFile) <> "" Then
                            .FPicture.Image = Image.FromFile(Replace(mFile, "\", IO.Path.DirectorySeparatorChar))
                            .FTPictureInfo.Text = CStr(mGrid.Item(mIndex, mRow).Value)
                        End If
                    End If
                    .ShowDialog()
                    ' Unless FStorno is checked, the editor's FTPictureInfo text is written back,
                    ' so clearing it there removes the row's picture. The row's icon is recomputed
                    ' afterwards.
                    If .FStorno.CheckState <> CheckState.Checked Then mGrid.Item(mIndex, mRow).Value = .FTPictureInfo.Text
                End With
                If mGrid.Name = "FGridProcedures" Then
                    ProceduresImages(mRow)
                Else
                    IngredientsImages(mRow)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enables the ingredient picture button only when the selected row is not a heading. Other
    ''' grids and the index -1 leave the button unchanged.
    ''' </summary>
    Public Sub ZmenaRadku(ByVal mGrid As DataGridView, ByVal mIndex As Integer)
        If mIndex > -1 Then
            If mGrid.Name = "FGridIngredients" Then
                ToolStripButton9.Enabled = CBool(mGrid.Item(1, mIndex).Value = False)
            End If
        End If
    End Sub

    Private Sub FTIsOnline_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTIsOnline.CheckedChanged
        ZmenaOnline()
        IsChangeItems = True
    End Sub
    Private Sub FTWWW1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles FTWWW1.Leave
        If LCase(Strings.Left(FTWWW1.Text, 7)) = "http://" Then FTWWW1.Text = Strings.Right(FTWWW1.Text, Len(FTWWW1.Text) - 7)
        FTWww.Text = FTWWW1.Text
    End Sub
    Private Sub FTWww_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles FTWww.Leave
        If LCase(Strings.Left(FTWww.Text, 7)) = "http://" Then FTWww.Text = Strings.Right(FTWww.Text, Len(FTWww.Text) - 7)
        FTWWW1.Text = FTWww.Text
    End Sub
    Private Sub FTNotConversion_CheckedChanged(sender As Object, e As EventArgs) Handles FTNotConversion.CheckedChanged
        ZmenaPrepocitavani()
        IsChangeItems = True
    End Sub
    Public Sub ZmenaPrepocitavani()
        ' The body count, its unit and its label are enabled whenever FTNotConversion is checked
        ' or indeterminate.
        Me.Label4.Enabled = (FTNotConversion.CheckState <> CheckState.Unchecked)
        Me.FTBodyCount.Enabled = (FTNotConversion.CheckState <> CheckState.Unchecked)
        Me.FTUnit.Enabled = (FTNotConversion.CheckState <> CheckState.Unchecked)
    End Sub
    ''' <summary>
    ''' Online mode shows the search text and keywords and forces FTNotConversion off and disabled.
    ''' It also hides the ingredient grid, the procedure text, the pictures, the video controls, the
    ''' link and both table panels. Offline reverses all of these.
    ''' </summary>
    Public Sub ZmenaOnline()
        Me.Label10.Enabled = FTIsOnline.CheckState = CheckState.Checked
        Me.FTSearchText.Enabled = FTIsOnline.CheckState = CheckState.Checked
        ' If FTNotConversion was not already unchecked, this fires its CheckedChanged handler,
        ' which reapplies ZmenaPrepocitavani and sets IsChangeItems.
        If FTIsOnline.CheckState = CheckState.Checked Then FTNotConversion.CheckState = CheckState.Unchecked
        Me.FTNotConversion.Enabled = FTIsOnline.CheckState <> CheckState.Checked
        Me.FIKlicovaSlova.Visible = FTIsOnline.CheckState = CheckState.Checked
        Me.TableLayoutPanel3.Visible = Not Me.FTIsOnline.Checked
        Me.TableLayoutPanel2.Visible = Not Me.FTIsOnline.Checked
        Me.FGridIngredients.Visible = FTIsOnline.CheckState = CheckState.Unchecked
        Me.ToolStrip2.Visible = FTIsOnline.CheckState = CheckState.Unchecked
        Me.FTextProcedures.Visible = FTIsOnline.CheckState = CheckState.Unchecked
        Me.FPicture.Visible = FTIsOnline.CheckState = CheckState.Unchecked
        Me.FBPicture.Visible = FTIsOnline.CheckState = CheckState.Unchecked
        Me.FBPictureDelete.Visible = FTIsOnline.CheckState = CheckState.Unchecked
        Me.FTPictureInfo.Visible = FTIsOnline.CheckState = CheckState.Unchecked
        Me.WebBrowser_Video.Visible = FTIsOnline.CheckState = CheckState.Unchecked
        Me.Label16.Visible = FTIsOnline.CheckState = CheckState.Unchecked
        Me.FTVideo.Visible = FTIsOnline.CheckState = CheckState.Unchecked
        Me.LinkLabel1.Visible = FTIsOnline.CheckState = CheckState.Unchecked
    End Sub
    ''' <summary>
    ''' Enables the rating controls FRatA1 to FRatA5 and FRatB1 to FRatB5, Label8 and FTFavourite
    ''' only while FTVerifing is checked. Label7 is set first, and its Enabled value is copied to
    ''' the others.
    ''' </summary>
    Public Sub ZmenaVyzkouseno()
        Me.Label7.Enabled = Me.FTVerifing.Checked
        Me.FRatA1.Enabled = Me.Label7.Enabled
        Me.FRatA2.Enabled = Me.Label7.Enabled
        Me.FRatA3.Enabled = Me.Label7.Enabled
        Me.FRatA4.Enabled = Me.Label7.Enabled
        Me.FRatA5.Enabled = Me.Label7.Enabled
        Me.FRatB1.Enabled = Me.Label7.Enabled
        Me.FRatB2.Enabled = Me.Label7.Enabled
        Me.FRatB3.Enabled = Me.Label7.Enabled
        Me.FRatB4.Enabled = Me.Label7.Enabled
        Me.FRatB5.Enabled = Me.Label7.Enabled
        Me.Label8.Enabled = Me.Label7.Enabled
        Me.FTFavourite.Enabled = Me.Label7.Enabled
    End Sub
End Class
