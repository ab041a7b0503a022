' Fills a grid with picture thumbnails and check flags, then uploads the checked pictures over
' FTP. The pack name text box chooses the mode for both loading and uploading. With "pictures",
' every file in each SendRecipes subfolder's pictures folder is listed and checked. With any other
' name, the pack's recipe pictures are listed unchecked. Column 0 holds the path or file name,
' column 1 the check flag, column 2 the thumbnail, and Space toggles column 1.
Imports System.Windows.Forms
Imports System.IO

Public Class FPicturePackRecipe
    Private Sub FPicturePackRecipe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With an empty pack name the grid is left as it is.
        If TextBox_PackName.Text <> "" Then
            Dim DirArr() As String
            Dim File_Arr() As String
            Dim RecipeArr() As String
            Dim row, row2, i, u As Integer
            If TextBox_PackName.Text = "pictures" Then
                row = 0
                FGrid.Rows.Clear()
                Dim FmPicture As PictureBox = FMain.FmPicture
                DirArr = IO.Directory.GetDirectories(App.PathApplicationData & "\SendRecipes\")
                Dim m As Integer = 0
                For i = 0 To UBound(DirArr)
                    If Directory.Exists(DirArr(i) & "\pictures") Then
                        File_Arr = Directory.GetFiles(DirArr(i) & "\pictures")

                        For m = 0 To UBound(File_Arr)
                            FGrid.Rows.Add(1)
                            FGrid.Rows(row).Height = 300
                            FmPicture = eResizePicture(FmPicture, File_Arr(m), 200)
                            ' The thumbnail is taken from the PictureBox returned by each
                            ' eResizePicture call.
                            FGrid.Rows(row).Cells(2).Value = FmPicture.Image
                            ' OK splits the path at "\": a "/" that Mono puts into it becomes "\" here.
                            FGrid.Rows(row).Cells(0).Value = Replace(File_Arr(m), "/", "\")
                            FGrid.Rows(row).Cells(1).Value = True
                            row = row + 1
                        Next m
                    End If
                Next i
            Else
                row2 = 0
                FGrid.Rows.Clear()
                ' Single quotes in the pack name are doubled so that it stays inside the SQL
                ' literal. Recipes with a NULL picture are excluded.
                RecipeArr = SelectSQLArray("SELECT RPICTURE FROM Recipe WHERE RPACK = '" & Replace(TextBox_PackName.Text, "'", "''") & "' AND NOT rPicture is NULL")
                For u = 0 To UBound(RecipeArr)
                    ' Pictures missing from disk are skipped without adding a row, so row2 stays
                    ' equal to the index of the next new row.
                    If System.IO.File.Exists(App.Path & "\NK_Pictures\Main\" & RecipeArr(u)) = True Then
                        FGrid.Rows.Add(1)
                        FGrid.Rows(row2).Height = 300
                        Dim FmPicture As PictureBox = FMain.FmPicture
                        FmPicture = eResizePicture(FmPicture, App.Path & "\NK_Pictures\Main\" & RecipeArr(u), 200)
                        FGrid.Rows(row2).Cells(2).Value = FmPicture.Image
                        FGrid.Rows(row2).Cells(0).Value = RecipeArr(u)
                        FGrid.Rows(row2).Cells(1).Value = False
                        row2 = row2 + 1
                    End If
                Next u
            End If
        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Commits any pending checkbox edit so that column 1 holds the user's latest choice.
        FGrid.EndEdit()
        If TextBox_PackName.Text <> "pictures" Then
            Dim i As Integer
            For i = 0 To FGrid.RowCount - 1
                ' Only the first checked row is used. Its picture is saved as a .jpg named after
                ' the pack in Temp\~3 and uploaded, and the form closes. If no row is checked, the
                ' form stays open.
                If FGrid.Rows(i).Cells(1).Value.ToString = "True" Then
                    SaveImage(App.Path & "\NK_Pictures\Main\" & FGrid.Rows(i).Cells(0).Value, App.PathApplicationData & "\Temp\~3\" & _
                        TextBox_PackName.Text & ".jpg", 70)
                    UploadFTP(App.PathApplicationData & "\Temp\~3\" & _
                        TextBox_PackName.Text & ".jpg", "updates/pictures/")
                    Close()
                    Exit For
                End If
            Next i
        Else
            Dim i As Integer
            Dim PicturePathArr() As String
            Dim PicturePath, PictureName, PicturePreview As String

            For i = 0 To FGrid.RowCount - 1
                If FGrid.Rows(i).Cells(1).Value = True Then
                    PicturePathArr = Split(FGrid.Rows(i).Cells(0).Value, "\")
                    ' For ...\SendRecipes\R1\pictures\a.jpg, the split ends with "R1", "pictures",
                    ' "a.jpg". UBound minus 2 gives the recipe folder "R1", and UBound gives
                    ' "a.jpg".
                    PicturePath = PicturePathArr(UBound(PicturePathArr) - 2)
                    PictureName = PicturePathArr(UBound(PicturePathArr))
                    ' The preview is expected under the same file name in the recipe's sibling
                    ' preview folder. It is uploaded to the matching remote preview folder.
                    PicturePreview = ReplacedString(FGrid.Rows(i).Cells(0).Value, "\pictures\", "\preview\")
                    UploadFTP(FGrid.Rows(i).Cells(0).Value, "recipes/" & PicturePath & "/pictures/")
                    UploadFTP(PicturePreview, "recipes/" & PicturePath & "/preview/")
                End If
            Next i
            ' Unlike pack mode, this mode uploads every checked row before closing.
            Close()
        End If
    End Sub
    Private Sub FGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FGrid.KeyDown
        If e.KeyCode = Keys.Space Then
            ' The toggle applies only when mIndexCellGrid returns True and column 0 of row
            ' mGridRowIndex is not empty.
            If mIndexCellGrid(FGrid) Then
                If FGrid.Item(0, mGridRowIndex).Value <> "" Then

                    If FGrid.Rows(mGridRowIndex).Cells(1).Value = True Then
                        FGrid.Rows(mGridRowIndex).Cells(1).Value = False
                    Else
                        FGrid.Rows(mGridRowIndex).Cells(1).Value = True
                    End If
                End If
            End If
        End If
    End Sub
End Class
