Partial Class FMassCorrection
    Inherits System.Windows.Forms.Form

End Class
