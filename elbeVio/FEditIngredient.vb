''' <summary>
''' Ingredient edit dialog that reports its outcome through hidden text fields: OK sets Text_UserOK
''' to "1" only after the quantity passes the numeric check, and closing without that flag blanks
''' Text_ID. Activation clears the flag and sets focus, so each showing starts unconfirmed.
''' </summary>
Public Class FEditIngredient

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Text_ID.Text = ""
        Me.Close()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' An empty amount is accepted.
        If Text_Quantity.Text <> "" And Not IsNumeric(Text_Quantity.Text) Then
            MsgBox(Lng("SHL00035") + "!" + vbNewLine + Lng("SHL00036") + ".", MsgBoxStyle.Critical, Lng("ERR00011"))
            ' The dialog stays open with Text_UserOK still empty, so the user can correct the
            ' amount.
            Text_Quantity.Focus()
        Else
            ' Set before Close so FormClosing sees the flag and leaves Text_ID intact.
            Text_UserOK.Text = "1"
            Me.Close()
        End If


    End Sub

    Private Sub FEditIngredient_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Text_UserOK.Text = ""

        ' A Text_ID of "EDIT" or a filled quantity focuses the quantity; otherwise a filled unit
        ' takes focus, else the caption.
        If (Text_ID.Text = "EDIT") Then
            Text_Quantity.Focus()
        ElseIf (Text_Quantity.Text <> "") Then
            Text_Quantity.Focus()
        ElseIf (Text_Unit.Text <> "") Then
            Text_Unit.Focus()
        Else
            Text_Caption.Focus()
        End If
    End Sub

    Private Sub FEditIngredient_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Any close without OK, including the title-bar button or Esc, blanks Text_ID.
        If Text_UserOK.Text = "" Then
            Text_ID.Text = ""
        End If
    End Sub

    Private Sub FEditIngredient_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Localizes only while the button still shows its designer text.
        If OK_Button.Text = "_OK" Then
            LokalForm(Me)
        End If

        SendGAnalytics("FEditIngredient", "Load", "", "", "")

    End Sub
End Class
