Public Class FrmConsultaventas

End Class
