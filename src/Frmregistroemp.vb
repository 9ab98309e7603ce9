Public Class Frmregistroemp

End Class
