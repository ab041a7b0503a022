''' <summary>
''' Dialog that reports its result through FOkValue.Checked: OK sets it true, while any other close,
''' including Cancel, clears it in the FormClosed handler, which relies on mOkValue.
''' </summary>
Public Class FDActivate
    Dim mOkValue As Boolean = False
    

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

    Private Sub FDActivate_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Not mOkValue Then FOkValue.Checked = False
    End Sub

    Private Sub FDActivate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.Text = "_Activation" Then LokalForm(Me)

        Text_ActivationCode.Text = ""
        mOkValue = False

        Text_ActivationCode.Select()
        SendGAnalytics("FDActivate", "Load", "", "", "")
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        FOkValue.Checked = True
        ' This must be set before Me.Close, because FormClosed runs during Close and would
        ' otherwise clear the flag just set.
        mOkValue = True
        Me.Close()
    End Sub

End Class
