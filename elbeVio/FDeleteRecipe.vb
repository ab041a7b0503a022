''' <summary>
''' Applies one of two actions to every recipe id in SelectedIds: the first radio button runs
''' mErrorRecipe on each id, and the other runs mDeleteRecipe. On load, the radio labels show the id
''' count when there is more than one id. After the loop, tags are optimized and the form closes.
''' The main window's recipe selection is then refreshed while AppRedyUserAction is held False.
''' </summary>
Public Class FDeleteRecipe

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)
        App.Path = "H:\Temp\Project\eKucharka_NET\eKucharka\EKucharkaNET\bin\Debug"

        MsgBox(eZipFile("H:\Temp\Project\eKucharka_NET\eKucharka\EKucharkaNET\bin\Debug\Temp\~2", "eKuch.ecf", True))
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs)
        App.Path = "H:\Temp\Project\eKucharka_NET\eKucharka\EKucharkaNET\bin\Debug"
        MsgBox(eUnZipFile("H:\Temp\Project\eKucharka_NET\eKucharka\EKucharkaNET\bin\Debug\Temp\~1\eKuch.ecf", "\Temp\~3", True))
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs)
        MsgBox(IsQuantity("1-"))
        CashRecipe.Ingredients_ = eReformatIngredients("1 / 2 ks soli" & vbCrLf _
                                                       & "1/2 soli" & vbCrLf _
                                                       & "/soli" & vbCrLf _
                                                       & "1 /5 soli" & vbCrLf _
                                                       & "1/ 5 soli" & vbCrLf _
                                                       & "1/1,6 sůl/pepř", CashRecipe.Ingredients_)

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' LokalForm runs only while the caption still holds its untranslated text.
        If Me.Text = "_Smazani receptu" Then LokalForm(Me)
        ' UBound above 0 means two or more ids. The count shown is UBound+1, so UBound 4 labels
        ' the options "(5)".
        If UBound(SelectedIds) > 0 Then
            RadioButton1.Text = Lng("DEL00004") & " (" & UBound(SelectedIds) + 1 & ")"
            RadioButton2.Text = Lng("DEL00005") & " (" & UBound(SelectedIds) + 1 & ")"
        Else
            RadioButton1.Text = Lng("DEL00002")
            RadioButton2.Text = Lng("DEL00003")
        End If
        SendGAnalytics("FDeleteRecipe", "Load", "", "", "")

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim i As Integer

        Dim ProgresIgnore As Boolean = False
        ' The progress window appears only for twelve or more ids. With eleven ids, UBound is 10,
        ' so the window stays hidden.
        If UBound(SelectedIds) > 10 Then ProgresIgnore = True

        If ProgresIgnore = True Then
            FInfo.FProgress.Value = 0
            FInfo.Show()
            ' Maximum equals the last loop index passed to InfoRepainted, so the final iteration
            ' reaches the end of the bar.
            FInfo.FProgress.Maximum = UBound(SelectedIds)
        End If

        If RadioButton1.Checked = True Then
            If ProgresIgnore = True Then
                FInfo.FInfoText.Text = Lng("MAC00012")
                FInfo.Refresh()
            End If
            For i = 0 To UBound(SelectedIds)
                mErrorRecipe(SelectedIds(i))
                If ProgresIgnore = True Then InfoRepainted(i)
            Next
        Else
            If ProgresIgnore = True Then
                FInfo.FInfoText.Text = Lng("DEL00006")
                FInfo.Refresh()
            End If
            For i = 0 To UBound(SelectedIds)
                mDeleteRecipe(SelectedIds(i))
                If ProgresIgnore = True Then InfoRepainted(i)
            Next
        End If
        ' All cleared records deleted
        OptimalizeTags()
        If ProgresIgnore = True Then FInfo.Hide()
        Me.Close()
        ' The flag is False only for the duration of the NodeSelectRecipe call and is set back to
        ' True right after it returns.
        App.AppRedyUserAction = False
        FMain.NodeSelectRecipe(True, False, Nothing)
        App.AppRedyUserAction = True
    End Sub
End Class
