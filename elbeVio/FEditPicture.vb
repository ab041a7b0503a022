''' <summary>
''' Lets the user pick, preview and clear a picture file path, which the caller reads back from the
''' form's controls. The path text box FTPictureInfo drives the preview: each text change loads
''' FPicture from that file, shows a placeholder resource if the file is missing, or clears it if
''' the path is empty, then resizes it to 400. Load unchecks FStorno and Cancel checks it, so a
''' caller can tell Cancel from OK.
''' </summary>
Public Class FEditPicture

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.FStorno.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Close()

    End Sub

    Private Sub FEditPicture_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated

    End Sub

    Private Sub FEditPicture_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.FStorno.CheckState = System.Windows.Forms.CheckState.Unchecked
        ' Localizing and setting tooltips happen only while the caption is still "_Picture".
        If Me.Text = "_Picture" Then
            Call LokalForm(Me)
            Me.ToolTip.SetToolTip(Me.FBPictureDelete, Lng("GLO00009"))
            Me.ToolTip.SetToolTip(Me.FBPicture, Lng("GLO00010"))
        End If

        Call SendGAnalytics("FEditMenu", "Load", "", "", "")
    End Sub

    Private Sub FBPicture_Click(sender As Object, e As EventArgs) Handles FBPicture.Click
        With OpenFileDialog1
            .CheckFileExists = True
            .ShowReadOnly = False
            .Filter = "All Image Formats (*.bmp;*.jpg;*.jpeg;*.gif;*.tif)|*.bmp;*.jpg;*.jpeg;*.gif;*.tif|" & "Bitmaps (*.bmp)|*.bmp|" & "GIFs (*.gif)|*.gif|" & "JPEGs (*.jpg)|*.jpg;*.jpeg|" & "TIFs (*.tif)|*.tif"
            .FilterIndex = 1
            .FileName = Me.FTPictureInfo.Text

            If .ShowDialog() = DialogResult.OK Then
                If Not .FileName = "" Then
                    ' Setting the text already runs FTPictureInfo_TextChanged, which loads and
                    ' resizes the preview before the next two lines do it again.
                    Me.FTPictureInfo.Text = .FileName
                    Me.FPicture.Image = Image.FromFile(.FileName)
                    Me.FPicture = eResizeViewPicture(Me.FPicture, .FileName, 400)
                    Me.OK_Button.Focus()
                End If
            End If
        End With
    End Sub

    Private Sub FBPictureDelete_Click(sender As Object, e As EventArgs) Handles FBPictureDelete.Click

        ' With a path present, the user must confirm, and answering No leaves the path and preview
        ' untouched. With an empty path, only the image is cleared.
        If Not Me.FTPictureInfo.Text = "" Then
            If MsgBox(Lng("GLO00008") & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Lng("GLO00007")) = MsgBoxResult.Yes Then
                Me.FPicture.Image = Nothing
                Me.FTPictureInfo.Text = ""
                Me.OK_Button.Focus()
                Exit Sub
            Else
                Exit Sub
            End If
        End If

        Me.FPicture.Image = Nothing

    End Sub

    Private Sub FTPictureInfo_TextChanged(sender As Object, e As EventArgs) Handles FTPictureInfo.TextChanged

        If IO.File.Exists(Me.FTPictureInfo.Text) Then
            ' The old image is disposed only after the new one is assigned, because Image.FromFile
            ' keeps the file locked while the image is in use.
            Dim oldImage As Image = Me.FPicture.Image
            Me.FPicture.Image = Image.FromFile(Me.FTPictureInfo.Text)
            If oldImage IsNot Nothing Then oldImage.Dispose()
        Else
            If Me.FTPictureInfo.Text = "" Then
                Me.FPicture.Image = Nothing
            Else
                Me.FPicture.Image = My.Resources.kolink
            End If
        End If

        Me.FPicture = eResizeViewPicture(Me.FPicture, Me.FTPictureInfo.Text, 400)

    End Sub
End Class
