''' <summary>
''' Declares the form with no members or handlers in this code.
''' </summary>
Public Class frmReportePedidos

End Class
