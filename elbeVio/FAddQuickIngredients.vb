''' <summary>
''' Form whose FBOK sets DialogResult to OK after clearing FIsStorno, while FBStorno sets Cancel;
''' FIngredients gets focus on every activation.
''' </summary>
Public Class FAddQuickIngredients
    Private Sub FBStorno_Click(sender As Object, e As EventArgs) Handles FBStorno.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub FBOK_Click(sender As Object, e As EventArgs) Handles FBOK.Click
        FIsStorno.Checked = False
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub FAddQuickIngredients_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        FIngredients.Focus()
    End Sub

    Private Sub FAddQuickIngredients_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Load work runs only while the caption still equals this exact text; any other caption
        ' skips LokalForm and the analytics call.
        If Me.Text = "_Přidání surovin" Then
            Call LokalForm(Me)
            SendGAnalytics("FAddQuickIngredients", "Load", "", "", "")
        End If
    End Sub
End Class
