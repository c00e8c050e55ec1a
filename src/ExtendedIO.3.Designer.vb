Partial Class ExtendedIO
    Inherits System.Windows.Forms.Form

End Class
