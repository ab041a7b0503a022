' Stands in for the kitchen timer melreVioTimer.exe: set minutes and seconds, Start counts down,
' Stop ends the countdown; at zero it rings and shows a message.
Public Class FTimer
    Private mEnd As Date

    Private Sub Button_Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Start.Click
        Dim mSeconds As Integer = CInt(Text_Minutes.Value) * 60 + CInt(Text_Seconds.Value)
        If mSeconds = 0 Then Exit Sub
        mEnd = Now.AddSeconds(mSeconds)
        ShowRemaining(mSeconds)
        SetRunning(True)
    End Sub

    Private Sub Button_Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Stop.Click
        SetRunning(False)
    End Sub

    Private Sub FTimerTick_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTimerTick.Tick
        ' Counted from the end time, so a late tick does not make the timer run slow.
        Dim mSeconds As Integer = CInt(Math.Ceiling((mEnd - Now).TotalSeconds))
        If mSeconds > 0 Then
            ShowRemaining(mSeconds)
        Else
            ShowRemaining(0)
            SetRunning(False)
            System.Media.SystemSounds.Exclamation.Play()
            Try
                Console.Beep()
            Catch
            End Try
            Me.Activate()
            MessageBox.Show(Me, "Time is up!", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub SetRunning(ByVal mRunning As Boolean)
        FTimerTick.Enabled = mRunning
        Button_Start.Enabled = Not mRunning
        Button_Stop.Enabled = mRunning
        Text_Minutes.Enabled = Not mRunning
        Text_Seconds.Enabled = Not mRunning
    End Sub

    Private Sub ShowRemaining(ByVal mSeconds As Integer)
        Label_Remaining.Text = Format(mSeconds \ 60, "00") & ":" & Format(mSeconds Mod 60, "00")
    End Sub
End Class
