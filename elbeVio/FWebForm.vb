Public Class FWebForm

    Private Sub FWebForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Cancel_Button.Text = "_Zavřít" Then
            Functions.LokalForm(Me)
        End If
        ' Callers name the page through Label_Title; without a name the window keeps its own
        ' title and the empty label is hidden.
        If Label_Title.Text <> "" Then
            Me.Text = Label_Title.Text
        Else
            Me.Text = Functions.Lng(Me.Tag)
        End If
        Label_Title.Visible = (Label_Title.Text <> "")
        GlobalProcedurs.SendGAnalytics("FWebForm", "Load", "", "", "")
    End Sub
End Class
