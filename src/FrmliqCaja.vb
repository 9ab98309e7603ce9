Public Class FrmliqCaja

End Class
