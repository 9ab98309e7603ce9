''' <summary>
''' Checks a user's credentials against V_Usuarios for a chosen local, then loads that local's
''' document series and company/API settings into shared variables. Either option button sets the
''' shared connection string cadenasql and fills the local combo from active Locales rows, so one
''' must be checked before a local can be picked and accepted. After ValidaUser succeeds,
''' paramInicio reads series and company data keyed by xloc_id, and the MDI status bar shows
''' empresa, local and user.
''' </summary>
Public Class FrmLogin

    Dim clasegen As New clsBd

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click

        Dim sb As String = "Select us_id,Usuario,Clave,loc_id,Nlocal,COPeraciones,Nivel from V_Usuarios"
        ' Single quotes in the user name and password are doubled, so O'Brien becomes O''Brien and
        ' stays inside its SQL literal; only rows with Estado 'Activo' match.
        sb = sb & " where Estado='Activo' And usuario='" & Replace(txtusuario.Text, "'", "''") & "' And Clave='" & Replace(txtclave.Text, "'", "''") & "'"
        ' The blank-local check runs after the query is built but before any database call.
        If cbolocal.Text = "" Then
            MsgBox("El local no puede estar en Blanco", MsgBoxStyle.Critical, "E R R O R")
            Exit Sub
        End If
        xlocal = cbolocal.Text
        If clasegen.ValidaUser(sb, xlocal) Then
            Me.Close()
            ' Closing this form does not end the handler; the remaining steps still run.
            Splash1.Close()
            paramInicio()
            MDIPrincipal.ToolStripStatusLabel.Text = "Empresa::→" & empresa & Space(10) & "Local::→" & xlocal & Space(10) & "Usuario::→" & Xus
        Else
            MsgBox("Error en Datos de session", MsgBoxStyle.Critical, "E R R O R")
        End If

    End Sub


    Private Sub optlocal_CheckedChanged(sender As Object, e As EventArgs) Handles optlocal.CheckedChanged


        Try
            cadenasql = "Data Source=" & Configuration.ConfigurationManager.AppSettings("ServidorSql") & ";Initial Catalog=" & baseDatos & "; User Id=sa; Password=<password>"

            Dim sqlocal As String = "Select loc_id,loc_Actividad,Loc_Nombre from Locales Where  loc_estado='Activo'"
            clasegen.LlenarArea(cbolocal, sqlocal)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub optremoto_CheckedChanged(sender As Object, e As EventArgs) Handles optremoto.CheckedChanged

        Dim sqlocal As String
        ' This uses the same connection string and query as optlocal's handler, so both option
        ' buttons read from the server named in the ServidorSql app setting.
        cadenasql = "Data Source=" & Configuration.ConfigurationManager.AppSettings("ServidorSql") & ";Initial Catalog=" & baseDatos & "; User Id=sa; Password=<password>"
        sqlocal = "Select loc_id,loc_Actividad,Loc_Nombre from Locales Where  loc_estado='Activo'"
        Try
            clasegen.LlenarArea(cbolocal, sqlocal)
        Catch ex As Exception
            ' The message comes from Err.Description rather than ex.ToString, so no stack trace is
            ' shown.
            MsgBox(Err.Description)
        End Try
    End Sub

    Private Sub chkip_CheckedChanged(sender As Object, e As EventArgs) Handles chkip.CheckedChanged
        If chkip.Checked Then
            txtip.Visible = True
        Else
            txtip.Visible = False
        End If
    End Sub

    Private Sub CmdCancelar_Click(sender As Object, e As EventArgs) Handles CmdCancelar.Click

        If Splash1.Visible Then
            Me.Close()
        Else
            Me.Close()
        End If

    End Sub

    Private Sub paramInicio()
        '_______________OBTENER LOS VALORES DE SERIE_____
        Dim cadena As String = "select Serie from v_Serie Where TipoDoc='Boleta Electronica' And estado='Activo' And loc_id=" & xloc_id
        SerieB = clasegen.buscarDatostr(cadena)
        cadena = "select Serie from v_Serie Where TipoDoc='Factura Electronica' And Estado='Activo' And loc_id=" & xloc_id
        SerieF = clasegen.buscarDatostr(cadena)
        ' ' obtener el nombre y RUC de la EMPRESA________
        cadena = "SELECT loc_id, loc_nombre, loc_rucvinculado, loc_rutaapi, loc_token FROM Locales WHERE loc_id=" & xloc_id
        Dim dtem As New DataTable
        dtem = clasegen.LlenarDT(cadena)
        ' Rows(0) throws if no Locales row has this loc_id; when there are several, only the first
        ' is read.
        With dtem.Rows(0)
            nombreEmpresa = .Item("loc_nombre").ToString
            rucEmpresa = .Item("loc_rucvinculado").ToString
            rutaApi = .Item("loc_rutaapi").ToString
            tokenApi = .Item("loc_token").ToString
        End With
    End Sub


End Class
