Public Class frmConsultagastos

End Class
