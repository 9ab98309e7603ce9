Public Class frmControlPrestamo
    Dim cls As New clsBd
    Dim cad As String
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnconsultar.Click
        ' Value is turned into text in the current culture's date format.
        Dim fecha1 As String = dtfecha1.Value
        Dim fecha2 As String = Dtfecha2.Value
    End Sub
End Class
