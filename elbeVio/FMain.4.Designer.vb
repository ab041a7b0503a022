Partial Class FMain
    Inherits System.Windows.Forms.Form

    Public WithEvents FTUpdate As System.Windows.Forms.Timer
End Class
