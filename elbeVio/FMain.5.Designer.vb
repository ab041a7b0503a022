Partial Class FMain
    Inherits System.Windows.Forms.Form

End Class
