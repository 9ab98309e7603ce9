Public Class FrmConsultaVentadetalle

End Class
