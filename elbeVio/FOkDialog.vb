''' <summary>
''' Closes itself as soon as it handles a Tick event from FTimerClose.
''' </summary>
Public NotInheritable Class FOkDialog

    Private Sub FTimerClose_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTimerClose.Tick
        Me.Close()
    End Sub
End Class
