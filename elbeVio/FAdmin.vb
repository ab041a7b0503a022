''' <summary>
''' Administration window of the pack generator (admin only): runs the existing admin tasks.
''' </summary>
Public Class FAdmin

    Private Sub FAdmin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.Text = "_Administrace" Then
            Functions.LokalForm(Me)
        End If
        ' The load is reported on every opening, whether or not the form was localized above.
        GlobalProcedurs.SendGAnalytics("FAdmin", "Load", "", "", "")
    End Sub

    Private Sub Button_AgreePictures_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_AgreePictures.Click
        FGenerateRecipePack.Admin_AgreePictures()
    End Sub

    Private Sub FBLoadRecipePacks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FBLoadRecipePacks.Click
        ' The bound 14 gives 15 slots, indexes 0 to 14, one for each argument passed below; none
        ' of them is read after the call.
        Dim mReturningValue(14) As Integer

        ' The confirmation appears only when the import returns True; a False result shows no
        ' message.
        If Functions.eAdminImportPackage(mReturningValue(0), mReturningValue(1), mReturningValue(2), mReturningValue(3), mReturningValue(4), mReturningValue(5), mReturningValue(6), mReturningValue(7), mReturningValue(8), mReturningValue(9), mReturningValue(10), mReturningValue(11), mReturningValue(12), mReturningValue(13), mReturningValue(14)) Then
            MsgBox(Functions.Lng("ADM00004"), MsgBoxStyle.Information, Functions.Lng("ADM00003"))
        End If
    End Sub
End Class
