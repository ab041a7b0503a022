Public Class FDonation

    Private Sub FDonation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.Text = "_Podpora vývoje programu" Then
            Functions.LokalForm(Me)
        End If
        GlobalProcedurs.SendGAnalytics("FDonation", "Load", "", "", "")
    End Sub

    ''' <summary>
    ''' The donation itself is paid outside the program: the page opens in the default browser.
    ''' </summary>
    Private Sub Button_Donate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Donate.Click
        xFunction.OpenUrl(Main.WWWAddressDonation)
    End Sub
End Class
