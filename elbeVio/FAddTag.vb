''' <summary>
''' Lists the non-blank tag texts from the TAGS table, sorted, and lets the user confirm with OK or
''' cancel. FOK records whether OK closed the form, and any other way of closing empties the list.
''' </summary>
Public Class FAddTag

    Private Sub FAddTag_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If FOK.Checked = False Then
            FTagList.Items.Clear()
        End If
    End Sub

    Private Sub FAddTag_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim S As String()
        Dim I As Integer

        If Me.Text = "_Vložení štítku" Then
            LokalForm(Me)
        End If

        FOK.Checked = False

        S = SelectSQLArray("SELECT rText FROM TAGS ORDER BY rText")

        FTagList.Items.Clear()
        For I = 0 To UBound(S)
            If Trim(S(I)) <> "" Then
                FTagList.Items.Add(S(I))
            End If
        Next

        SendGAnalytics("FAddTag", "Load", "", "", "")
    End Sub

    Private Sub FBOK_Click(sender As Object, e As EventArgs) Handles FBOK.Click
        ' This must be set before Close, because FormClosing checks it to decide whether to clear
        ' the list.
        FOK.Checked = True
        Me.Close()
    End Sub

    Private Sub FBStorno_Click(sender As Object, e As EventArgs) Handles FBStorno.Click
        Me.Close()
    End Sub
End Class
