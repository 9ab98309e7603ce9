' Lets the user pick a brand from a combo filled by the spmarca procedure and enter a barcode,
' then inserts the link for prod_id and closes with OK, leaving the chosen values in the public
' fields.
Imports System.Data.SqlClient

Public Class frmProductoMarca
    Private cls As New clsBd
    ''' <summary>
    ''' The caller sets this before Accept; it is sent as the product key of the inserted row.
    ''' </summary>
    Public prod_id As Long
    Public MarcaID As Integer
    Public MarcaNombre As String
    Public CodigoBarra As String
    Private Sub frmProductoMarca_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cls.LlenarCBO2(CboMarca, "spmarca")
        CboMarca.DisplayMember = "Marca"
        CboMarca.ValueMember = "MarcaID"
    End Sub

    Private Sub BtnAceptar_Click(sender As Object, e As EventArgs) Handles BtnAceptar.Click
        MarcaID = CboMarca.SelectedValue
        MarcaNombre = CboMarca.Text
        ' The trimmed barcode is both stored and returned to the caller.
        CodigoBarra = TxtCodigoBarra.Text.Trim()
        Dim parameters As New List(Of SqlParameter)
        parameters.Add(New SqlParameter("@prodm_prod_id", prod_id))
        parameters.Add(New SqlParameter("@prodm_mar_id", MarcaID))
        parameters.Add(New SqlParameter("@prodm_codigo_barra", CodigoBarra))

        cls.EjecutarSP("spProductoMarca_Insert", parameters)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
