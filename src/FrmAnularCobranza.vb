''' <summary>
''' Lets the user list collection records, either by branch and registration day or by series and
''' document number, and cancel the selected one. Both queries put cob_id first, so the grid's
''' hidden column 0 carries the key that the cancel button reads. The form-level cls and cad are
''' shared by every handler, and a grid must be loaded before cancelling.
''' </summary>
Public Class FrmAnularCobranza
    Dim cls As New clsBd()
    Dim cad As String
    Private Sub FrmAnularCobranza_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cad = "spLocalesVenta"

        cls.LlenarCBO2(CboLocal, cad)

        CboLocal.ValueMember = "localID"
        CboLocal.DisplayMember = "localNombre"
    End Sub

    Private Sub Btncerrar_Click(sender As Object, e As EventArgs) Handles Btncerrar.Click
        Me.Close()
    End Sub

    Private Sub Btnver_Click(sender As Object, e As EventArgs) Handles Btnver.Click
        Dim idLoc As Integer = CboLocal.SelectedValue
        Dim fe As Date = Dtfecha.Value.Date

        cad = "Select cob_id,cob_serie 'Serie', cob_corre 'NumDoc',cob_monto 'Monto',cob_estadodoc 'Estado',Cl.cli_Nombre 'Cliente', cob_ped_id 'NroVenta' from Cobranza C"
        cad += " Inner Join CLIENTES CL on C.cob_cli_id=CL.cli_id"
        ' Casting cob_fechaReg to date compares only the day, so records registered at any time on
        ' the chosen day match.
        cad += " Where cast(cob_fechaReg as date)='" & Format(fe, "yyyyMMdd") & "' And cob_loc_id=" & idLoc

        cls.LLenarGridview(DataGridView1, cad)
        DataGridView1.Columns(0).Visible = False
    End Sub

    Private Sub TxtNumero_TextChanged(sender As Object, e As EventArgs) Handles TxtNumero.TextChanged

    End Sub

    Private Sub TxtNumero_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtNumero.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim serie As String = TxtSerie.Text
            Dim numero As String = TxtNumero.Text

            ' A blank series or number skips the query, leaving the grid's previous results in
            ' place.
            If serie = "" Or numero = "" Then
                Exit Sub
            End If
            cad = "Select cob_id,cob_serie 'Serie', cob_corre 'NumDoc',cob_monto 'Monto',cob_estadodoc 'Estado',Cl.cli_Nombre 'Cliente' from Cobranza C"
            cad += " Inner Join CLIENTES CL on C.cob_cli_id=CL.cli_id"
            ' Doubling single quotes keeps a typed apostrophe inside the SQL literal.
            cad += " Where cob_serie='" & serie.Replace("'", "''") & "' And cob_corre='" & numero.Replace("'", "''") & "'"
            cls.LLenarGridview(DataGridView1, cad)
        End If
        ' This runs on every key, not just Enter, so the check avoids indexing a grid that has no
        ' columns yet.
        If DataGridView1.Columns.Count > 0 Then
            DataGridView1.Columns(0).Visible = False
        End If
    End Sub

    Private Sub BtnAnular_Click(sender As Object, e As EventArgs) Handles BtnAnular.Click
        Dim rspta As Object
        rspta = MsgBox("Esta seguro de anular esta cobranza, volvera a generar un nuevo pedido", vbQuestion + vbYesNo, "PRECAUCION")
        If rspta = vbYes Then
            If DataGridView1.CurrentCell Is Nothing Then
                Exit Sub
            End If

            ' The id comes from the current row's hidden column 0, and the grid is not reloaded
            ' after the stored procedure runs.
            Dim cob_id As Long = DataGridView1.Item(0, DataGridView1.CurrentCell.RowIndex).Value()
            cls.actualizaDato("[spCobranza_Delete] " & cob_id)
        End If
    End Sub
End Class
