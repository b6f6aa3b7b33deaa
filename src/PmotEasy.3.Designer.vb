Partial Class PmotEasy
    Inherits System.Windows.Forms.Form

End Class
