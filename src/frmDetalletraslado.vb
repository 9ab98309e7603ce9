''' <summary>
''' Lists the lines of one inventory transfer and lets the user confirm it. NroMov and Almacen must
''' be set before the form loads: loading resolves the warehouse name to a local id, then runs
''' SpMistraslados with that id and NroMov to fill the list. Confirming marks that movement
''' Confirmado.
''' </summary>
Public Class frmDetalletraslado
    Public NroMov As Long
    Public Almacen As String
    Dim cls As New clsBd
    Private Sub frmDetalletraslado_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Cad As String, codigoLocal As Integer
        ' Apostrophes in the name are doubled so the value stays one quoted SQL literal.
        Cad = "Select loc_id From locales Where loc_nombre='" & Replace(Almacen, "'", "''") & "'"
        codigoLocal = cls.buscarCodigo(Cad)
        Cad = "SpMistraslados " & codigoLocal & "," & NroMov
        Dim dt As New DataTable, item As New ListViewItem
        dt = cls.LlenarDT(Cad)
        ' Each row is listed: product, then quantity.
        For Each fila As DataRow In dt.Rows
            item = Listproducto.Items.Add(fila(0))
            item.SubItems.Add(fila(1))
        Next
    End Sub

    Private Sub btncancelar_Click(sender As Object, e As EventArgs) Handles btncancelar.Click
        Me.Close()
    End Sub

    Private Sub btnconfirmar_Click(sender As Object, e As EventArgs) Handles btnconfirmar.Click
        Dim aux As String
        Dim resultado As Object
        aux = "Update MovInventario SET movinv_estado='Confirmado' Where movinv_id=" & NroMov
        resultado = MsgBox("Esta seguro de confirmar el traslado?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "COFIRMACION")
        ' Only a Yes answer runs the update and closes the form; No leaves the movement unchanged
        ' and the form open.
        If resultado = MsgBoxResult.Yes Then
            cls.actualizaDato(aux)
            Me.Close()
        End If

    End Sub
End Class
