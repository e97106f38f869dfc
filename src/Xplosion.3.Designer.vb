Partial Class Xplosion
    Inherits System.Windows.Forms.Form

End Class
