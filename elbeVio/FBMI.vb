''' <summary>
''' Computes a body mass index from Text_Hmotnost divided by the square of Text_Vyska/100, then
''' shows it to one decimal, picks a localized risk message from sex-specific thresholds, and shows
''' a recommended weight range. Any change to either numeric input or either sex radio button reruns
''' the same calculation from scratch. On load, the form is localized only if its caption still
''' equals a fixed text, and a load event is sent to analytics.
''' </summary>
Public Class FBMI
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub Text_Hmotnost_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_Hmotnost.ValueChanged
        VypocetBMI()
    End Sub

    ''' <summary>
    ''' The labels are reset first, so a zero input, Text_Vyska of 300 or more, or Text_Hmotnost of
    ''' 1000 or more leaves placeholders instead of stale results.
    ''' </summary>
    Sub VypocetBMI()
        Dim BMI, Muzi, Zeny As Double
        Label_BMIIndex.Text = "...."
        Label_Riziko.Text = "...."
        Label_Vaha.Text = "...."
        If Text_Vyska.Value <> 0 And Text_Hmotnost.Value <> 0 Then
            If Text_Vyska.Value < 300 And Text_Hmotnost.Value < 1000 Then
                ' Example: Text_Hmotnost 70 and Text_Vyska 175 give 70 / (1.75 * 1.75) ≈ 22.86,
                ' shown as 22.9.
                BMI = Convert.ToDouble(Text_Hmotnost.Value / ((Text_Vyska.Value / 100) * (Text_Vyska.Value / 100)))
                Label_BMIIndex.Text = Math.Round(BMI, 1)
                ' Any state other than Text_PohlaviM checked, including neither button checked,
                ' uses the second threshold set.
                If Text_PohlaviM.Checked = True Then
                    Muzi = BMI
                    ' Each threshold is an exclusive upper bound, so 22.86 falls in the below-25
                    ' band and gets key BMI00013.
                    If Muzi < 20 Then
                        Label_Riziko.Text = Functions.Lng("BMI00012")
                    ElseIf Muzi < 25 Then
                        Label_Riziko.Text = Functions.Lng("BMI00013")
                    ElseIf Muzi < 30 Then
                        Label_Riziko.Text = Functions.Lng("BMI00014")
                    ElseIf Muzi < 40 Then
                        Label_Riziko.Text = Functions.Lng("BMI00015")
                    Else
                        Label_Riziko.Text = Functions.Lng("BMI00016")
                    End If
                    ' The range is BMI 20 to 24.9 times the squared value; Text_Vyska 180 gives
                    ' 64.8 - 80.7 kg.
                    Label_Vaha.Text = Math.Round(20 * ((Text_Vyska.Value / 100) * (Text_Vyska.Value / 100)), 1) & " - " & Math.Round((24.9 * Convert.ToDouble((Text_Vyska.Value / 100) * (Text_Vyska.Value / 100))), 1) & " kg"
                Else
                    Zeny = BMI
                    ' Each threshold here is one lower than in the other branch, and the same
                    ' message keys are used.
                    If Zeny < 19 Then
                        Label_Riziko.Text = Functions.Lng("BMI00012")
                    ElseIf Zeny < 24 Then
                        Label_Riziko.Text = Functions.Lng("BMI00013")
                    ElseIf Zeny < 29 Then
                        Label_Riziko.Text = Functions.Lng("BMI00014")
                    ElseIf Zeny < 39 Then
                        Label_Riziko.Text = Functions.Lng("BMI00015")
                    Else
                        Label_Riziko.Text = Functions.Lng("BMI00016")
                    End If
                    ' The range is BMI 19 to 23.9; Text_Vyska 180 gives 61.6 - 77.4 kg.
                    Label_Vaha.Text = Math.Round(19 * ((Text_Vyska.Value / 100) * (Text_Vyska.Value / 100)), 1) & " - " & Math.Round((23.9 * Convert.ToDouble((Text_Vyska.Value / 100) * (Text_Vyska.Value / 100))), 1) & " kg"
                End If
            End If
        End If
    End Sub

    Private Sub Text_Vyska_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_Vyska.ValueChanged
        VypocetBMI()
    End Sub

    Private Sub Text_PohlaviZ_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_PohlaviZ.CheckedChanged
        VypocetBMI()
    End Sub

    Private Sub Text_PohlaviM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_PohlaviM.CheckedChanged
        VypocetBMI()
    End Sub

    Private Sub FBMI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.Text = "_Index telesne hmostnosti (BMI)" Then
            Functions.LokalForm(Me)
            Label_BMIIndex.Text = "...."
            Label_Riziko.Text = "...."
            Label_Vaha.Text = "...."
        End If
        ' This is sent on every load, whether or not localization ran.
        GlobalProcedurs.SendGAnalytics("FBMI", "Load", "", "", "")
    End Sub
End Class
