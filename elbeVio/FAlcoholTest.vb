Public Class FAlcoholTest

    ''' <summary>
    ''' Widmark estimate of blood alcohol in per mille and of the hours until it falls to zero.
    ''' </summary>
    Sub VypocetAlkoholu()
        Dim mGramy, mRedukce, mPromile As Double
        ' Placeholders go in first so skipped input never shows an earlier result.
        Label_Promile.Text = "...."
        Label_Hodiny.Text = "...."
        If Text_Hmotnost.Value <> 0 And Text_Objem.Value <> 0 And Text_Procenta.Value <> 0 Then
            ' Grams of alcohol are volume x strength x 0.789 g/ml (ethanol density), so 500 ml
            ' of 5 % beer holds about 19.7 g.
            mGramy = Convert.ToDouble(Text_Objem.Value * Text_Procenta.Value / 100) * 0.789
            ' Widmark reduction factor: the share of body weight that takes up the alcohol.
            If Text_PohlaviM.Checked = True Then
                mRedukce = 0.7
            Else
                mRedukce = 0.6
            End If
            ' Per mille is grams / (kg x factor), less 0.1 per mille burnt off per hour. The
            ' slow end of the usual 0.1 - 0.2 range keeps both results on the safe side. 19.7 g
            ' for a 70 kg man gives 0.40 per mille at once, and zero after 4 hours.
            mPromile = mGramy / (Convert.ToDouble(Text_Hmotnost.Value) * mRedukce) - 0.1 * Convert.ToDouble(Text_Doba.Value)
            If mPromile < 0 Then mPromile = 0
            Label_Promile.Text = Math.Round(mPromile, 2) & " ‰"
            Label_Hodiny.Text = Math.Round(mPromile / 0.1, 1) & " h"
        End If
    End Sub

    Private Sub Text_Hmotnost_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_Hmotnost.ValueChanged
        VypocetAlkoholu()
    End Sub

    Private Sub Text_Objem_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_Objem.ValueChanged
        VypocetAlkoholu()
    End Sub

    Private Sub Text_Procenta_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_Procenta.ValueChanged
        VypocetAlkoholu()
    End Sub

    Private Sub Text_Doba_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_Doba.ValueChanged
        VypocetAlkoholu()
    End Sub

    Private Sub Text_PohlaviM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_PohlaviM.CheckedChanged
        VypocetAlkoholu()
    End Sub

    Private Sub FAlcoholTest_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Localization runs only while the title still holds its designer text.
        If Me.Text = "_Alkohol test" Then
            Functions.LokalForm(Me)
            Label_Promile.Text = "...."
            Label_Hodiny.Text = "...."
        End If
        GlobalProcedurs.SendGAnalytics("FAlcoholTest", "Load", "", "", "")
    End Sub
End Class
