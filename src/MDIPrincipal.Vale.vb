' Opens the raffle voucher dialog for the selected order, handing over its id through NroVenta.
Imports Newtonsoft.Json
Imports System.Data.SqlClient
Imports System
Imports System.Net.Mail
Partial Public Class MDIPrincipal

    Private Sub BtnVale_Click(sender As Object, e As EventArgs) Handles BtnVale.Click
        Dim valepedido As Long = 0

        Try
            valepedido = Val(lstvPedidos.SelectedItems.Item(0).Text)
            ValeSorteo.NroVenta = valepedido
            ValeSorteo.ShowDialog()
            ValeSorteo.Dispose()
        Catch ex As Exception
            ' With no selection, reading item 0 throws, so the dialog still opens with zero, which
            ' emitting rejects.
            valepedido = 0
            ValeSorteo.NroVenta = valepedido
            ValeSorteo.ShowDialog()
            ValeSorteo.Dispose()
        End Try
    End Sub

End Class
