' Builds a pipe-delimited text file for one sale from the NUBEFACT and NUBEFACT_ITEMS rows, checks
' that the file exists, and posts its contents to the configured API, recording each stage in the
' Cobranza table. The buttons are meant to run in order. btntxt looks up the sale by series and
' number and calls GeneraTXT, which writes the file and sets cob_estado to 'TXT'. btnverificar
' rebuilds the same path and fills the send fields, and btnenviar posts that path through sendTxt
' and stores either the QR string or the whole reply. txtNroventa carries the sale number from the
' first step to the last.
Imports System.IO

Imports System.Net
Imports System.Net.Http

Imports Newtonsoft.Json
Imports System.Security.Cryptography.X509Certificates
Public Class FrmEnvioDocsSunat
    ''' <summary>
    ''' Read once when the form is created; sendTxt posts to ruta and builds the Authorization
    ''' header from token.
    ''' </summary>
    Dim ruta = rutaApi
    Dim token = tokenApi
    ''' <summary>
    ''' Database helper shared by every handler; all SQL in this form goes through it.
    ''' </summary>
    Dim cls As New clsBd

    ''' <summary>
    ''' Rebuilds the file name exactly as GeneraTXT does, so the two must agree on the folder
    ''' setting, the fixed RUC prefix and the padding.
    ''' </summary>
    Public Sub VerificarArchivo()
        Dim ruc As String
        ruc = "10123456789"
        Dim nombretxt As String
        Dim serie As String = txtserie.Text
        Dim nro As String = txtNumero.Text
        ' The number is left-padded to eight digits: serie "F001" and number "123" give
        ' "F001-00000123", and a longer number keeps only its last eight digits.
        Dim doc As String = serie & "-" & Strings.Right("00000000" & nro, 8)

        ' Only the first letter of the series is tested, uppercased, so "f001" is accepted, and a
        ' series not starting with F or B clears the path and stops.
        Select Case UCase(Strings.Left(serie, 1))
            Case "F"
                doc = serie & "-" & Strings.Right("00000000" & nro, 8)
                nombretxt = System.Configuration.ConfigurationManager.AppSettings("CarpetaFacturador") & ruc & "-" & doc & ".txt"
            Case "B"
                doc = serie & "-" & Strings.Right("00000000" & nro, 8)
                nombretxt = System.Configuration.ConfigurationManager.AppSettings("CarpetaFacturador") & ruc & "-" & doc & ".txt"
            Case "FA"
                doc = serie & "-" & Strings.Right("00000000" & nro, 8)
                nombretxt = System.Configuration.ConfigurationManager.AppSettings("CarpetaFacturador") & ruc & "-" & doc & ".txt"
            Case Else
                txtdocEnvio.Text = "Error de serie"
                txtrutaEnvio.Text = ""
                Exit Sub
        End Select

        ' The send fields are filled only when GeneraTXT has already written this file.
        If File.Exists(nombretxt) Then
            txtdocEnvio.Text = doc
            txtrutaEnvio.Text = nombretxt
        Else
            MsgBox("Ruta de Archivo no existe")
        End If

    End Sub

    ''' <summary>
    ''' Returns Nothing for an empty path, the server's body on success or on an HTTP error that
    ''' carries a response, and "ERROR: " plus the message when the request gets no response at all.
    ''' </summary>
    Function sendTxt(ByVal rutafile As String) As String
        Using client = New WebClient()
            If rutafile = "" Then
                MsgBox("Label Ruta del Archivo esta vacia", vbCritical, "Error de Archivo")
                Exit Function
            End If

            ' A missing or locked file raises here, outside the Try, so only network errors are
            ' turned into strings.
            Dim objReader As New System.IO.StreamReader(rutafile)
            ' The text goes out as StreamReader decoded it, accents and ñ included.
            Dim stringtext As String = objReader.ReadToEnd

            objReader.Dispose()

            Try
                client.Headers.Add(HttpRequestHeader.ContentType, "text/plain")
                ' The header value is the literal "Token token=" followed by the token read when
                ' the form opened.
                client.Headers.Add(HttpRequestHeader.Authorization, "Token token=" & token)
                Return client.UploadString(ruta, "POST", stringtext)
            Catch e As WebException
                If e.Response Is Nothing Then Return "ERROR: " & e.Message
                ' For errors such as a rejected request, the body the server sent back is returned
                ' as if it were a normal reply.
                Return (New StreamReader(e.Response.GetResponseStream())).ReadToEnd
            End Try
        End Using
    End Function


    Private Sub btnverificar_Click(sender As Object, e As EventArgs) Handles btnverificar.Click
        VerificarArchivo()
    End Sub

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Close()
    End Sub

    Private Sub btnenviar_Click(sender As Object, e As EventArgs) Handles btnenviar.Click
        Dim sql, Respuesta As String
        Dim NroVenta As Long
        ' Val yields 0 for an empty or non-numeric box, so the update then targets cob_ped_id=0.
        NroVenta = Val(txtNroventa.Text)
        Dim RutaArchivo As String = txtrutaEnvio.Text
        Dim response As String
        response = sendTxt(RutaArchivo)
        lblmensaje.Text = response
        ' sendTxt returns Nothing for an empty path, and then nothing is stored.
        If response Is Nothing Then Exit Sub
        ' A reply whose first five characters read "error" in any case, or that has no QR marker
        ' (an empty or other error body), is stored whole as the failure status.
        If Microsoft.VisualBasic.Left(response, 5).ToUpper <> "ERROR" And InStr(response, "cadena_para_codigo_qr|") > 0 Then

            ' ini is the first character after the 22-character marker and fin the position of the
            ' first "=||" in the reply. Mid counts both ends, so "cadena_para_codigo_qr|AB=||"
            ' gives ini 23, fin 25 and Estado "AB=", keeping the "=".
            Dim ini As Integer = InStr(response, "cadena_para_codigo_qr|") + Len("cadena_para_codigo_qr|")
            Dim fin As Integer = InStr(response, "=||")
            Dim Estado As String = Mid(response, ini, fin - ini + 1)
            ' Single quotes are doubled so the stored reply text stays inside the SQL literal.
            sql = "Update Cobranza Set cob_estado='OSE', cob_estadoSunat='" & Replace(Estado, "'", "''") & "' Where cob_ped_id=" & NroVenta
            cls.actualizaDato(sql)
        Else
            MsgBox("OCURRRIO PROBLEMAS DE ENVIO A OSE")
            Respuesta = Replace(response, "'", "''")
            sql = "Update Cobranza Set cob_estadosunat='" & Respuesta & "' Where cob_ped_id=" & NroVenta
            cls.actualizaDato(sql)
        End If
    End Sub

    Private Sub btntxt_Click(sender As Object, e As EventArgs) Handles btntxt.Click
        If txtserie.Text = "" Or txtNumero.Text = "" Then
            MsgBox("La serie o la numeracion no es valida... Verificar")
            Exit Sub
        End If
        Dim serie As String = txtserie.Text
        Dim doc As String = txtNumero.Text
        Dim sql, estado As String
        Dim NroVenta As Long

        ' Finds the sale by series and correlative; the result is shown in txtNroventa, which the
        ' send step later reads.
        sql = "Select Cob_ped_id From Cobranza Where cob_serie='" & Replace(serie, "'", "''") & "' And cob_CORRE='" & Replace(doc, "'", "''") & "'"
        txtNroventa.Text = cls.buscarDato(sql)
        If Val(txtNroventa.Text) = 0 Then
            MsgBox("No se ha generado la cobranza para este documento", vbCritical, "E R R O R")
            Exit Sub
        Else
            NroVenta = Val(txtNroventa.Text)
            ' NUBEFACT rows are keyed by the sale number in the estado column; an empty result
            ' means they have not been generated yet, so the stored procedure runs first.
            sql = "Select estado From NUBEFACT Where estado='" & NroVenta & "'"
            estado = cls.buscarDatostr(sql)
            If estado = "" Then
                sql = "spGeneraFactElectronicaNubeFact " & NroVenta
                cls.actualizaDato2(sql)
            End If
        End If

        GeneraTXT(NroVenta, serie, doc)
        lblmensaje.Text = "EL archivo TXT fue generado con éxito"
    End Sub

    ''' <summary>
    ''' Writes the header as one "column|value|" line per field, then one line per item with its
    ''' values joined by "|", overwriting any earlier file of the same name.
    ''' </summary>
    Sub GeneraTXT(NroVenta As Long, Serie As String, Doc As String)
        'Generar el txt del archivo
        Dim implinea As String = ""
        Dim nombredoc As String

        Dim ruc As String
        ruc = "10123456789"
        Dim Venta As Long = NroVenta
        Dim contador = 0
        Dim sql As String

        nombredoc = Serie & "-" & Strings.Right("00000000" & Doc, 8)
        Dim nombretxt As String = System.Configuration.ConfigurationManager.AppSettings("CarpetaFacturador") & ruc & "-" & nombredoc & ".txt"

        ' The generating procedure runs again here even when btntxt has just run it.
        sql = "spGeneraFactElectronicaNubeFact " & NroVenta
        cls.GuardarDatos(sql)

        'Agregar la cabecera del archivo
        cls.LLenarGridview(dgsunat, "Select  operacion,tipo_de_comprobante,serie,numero,sunat_transaction,cliente_tipo_de_documento,cliente_numero_de_documento,cliente_denominacion,cliente_direccion,cliente_email,cliente_email_1,cliente_email_2,fecha_de_emision,fecha_de_vencimiento,moneda,	tipo_de_cambio,	porcentaje_de_igv,descuento_global,total_descuento,total_anticipo,total_gravada,total_inafecta,	total_exonerada,total_igv,total_gratuita,total_otros_cargos,total,percepcion_tipo,percepcion_base_imponible,total_percepcion,total_incluido_percepcion,detraccion,observaciones,documento_que_se_modifica_tipo,documento_que_se_modifica_serie,documento_que_se_modifica_numero,tipo_de_nota_de_credito,tipo_de_nota_de_debito,enviar_automaticamente_a_la_sunat,enviar_automaticamente_al_cliente,codigo_unico,condiciones_de_pago,medio_de_pago,placa_vehiculo,orden_compra_servicio,formato_de_pdf From NUBEFACT Where Estado='" & Venta & "'")
        cls.LLenarGridview(dgsunatitems, "select item,unidad_medida,codigo_interno,descripcion_producto,cantidad,valor_unitario,precio_unitario,descuento_antesdimpuesto,subtotal,tipo_igv,total_igv,total_linea,anticipo,serie_anticipo,numero_anticipo,codigo_sunat from NUBEFACT_ITEMS  Where Estado='" & Venta & "'")

        ' Writes one "column|value|" line per header field. contador is never reset, so it
        ' tracks the column index only through the first row.
        For Each row As DataGridViewRow In dgsunat.Rows
            For Each cell As DataGridViewCell In row.Cells

                If cell.Value IsNot Nothing Then
                    implinea = implinea + dgsunat.Columns(contador).HeaderText.ToString + "|" + cell.Value.ToString + "|"
                    implinea = implinea + Environment.NewLine
                End If
                ' formato_de_pdf is the last header column selected, so the loop stops once it is
                ' reached. A null cell writes nothing but still advances contador, keeping header
                ' names aligned with their cells.
                If dgsunat.Columns(contador).HeaderText.ToString = "formato_de_pdf" Then Exit For
                contador = contador + 1

            Next
        Next

        ' Item values carry no column names, and a null cell is left out entirely, so later values
        ' in that line move one place left.
        For Each row As DataGridViewRow In dgsunatitems.Rows

            'Para cada fila se recorren los datos de cada celda
            For Each cell As DataGridViewCell In row.Cells

                'Si la celda es nula entonces la saltamos
                If cell.Value IsNot Nothing Then
                    'Generando el cuerpo de archivo TXT  
                    implinea = implinea + cell.Value.ToString + "|"

                End If
            Next
            'Añadiendo una nueva linea para cada fila
            implinea = implinea + Environment.NewLine
        Next
        'Genero el txt de envio a la sunat
        Dim sw As IO.TextWriter = New IO.StreamWriter(nombretxt)
        sw.Write(implinea)
        sw.Close()
        ' The 'TXT' status is set only after the file is written and closed; an exception while
        ' writing leaves the status unchanged.
        sql = "Update Cobranza Set cob_estado='TXT' Where cob_ped_id=" & Venta
        cls.actualizaDato(sql)
    End Sub

End Class
