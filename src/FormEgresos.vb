Public Class FormEgresos

End Class
