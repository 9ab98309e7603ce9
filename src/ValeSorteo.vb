' Prints a raffle voucher for the order id held in NroVenta. The emit button refuses a zero id and
' looks up the order's document text through clsBd. It then joins the conditions into one
' pipe-separated string that ends with the local and document line, copies the picture box image
' and starts printing. The page handler draws the title, subtitle, optional image and one line per
' condition downward, then closes the form.
Imports System.Drawing
Imports System.Drawing.Printing

Public Class ValeSorteo
    Private OfertaTitulo As String = "¡SORTEO DIA DE LA MADRE !"
    Private OfertaSubtitulo As String = "Evtalin Chicken te premia por tu preferencia "
    Private OfertaCondiciones As String
    Public OfertaImagen As Image
    ''' <summary>
    ''' The page handler starts drawing 10 units below this value and stores its final vertical
    ''' position back here.
    ''' </summary>
    Private ypos = 0
    Private xpos = 0
    Public NroVenta As Double
    Private cls As New clsBd
    '# Método Load del Formulario
    Private Sub ValeSorteo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub BtnEmitir_Click(sender As Object, e As EventArgs) Handles BtnEmitir.Click
        Dim xcadena As String

        If NroVenta = 0 Then
            MsgBox("Debe de seleccionar un nro de pedido")
            Exit Sub
        End If

        Dim xNumVenta As String
        ' The id is concatenated into the query, and the result reads as series-number, so series
        ' F001 with number 25 gives F001-25.
        xNumVenta = cls.buscarDatostr("Select top 1  ped_serie + '-' + trim(cast(ped_nrodoc as varchar)) as Documento  from Pedidos Where ped_id=" & NroVenta)

        Dim xLineaLocal As String
        xLineaLocal = "Local : " & xlocal & " Documento (" & xNumVenta & ")"
        ' Each pipe-separated part becomes its own printed line, so the pipe closing the dates
        ' puts the local line on a separate row.
        Me.OfertaCondiciones = " Participa esaneando el codigo QR o desde nuestras redes | Son tres premios|Son tres ganadores |Para el mejor papá del mundo"
        Me.OfertaCondiciones = OfertaCondiciones & "|Fecha Ultima de registro : 30 JUNIO | Fecha de Publicación : 30 JUNIO|"
        Me.OfertaCondiciones = OfertaCondiciones & xLineaLocal

        If PictureBox1.Image IsNot Nothing Then
            ' The image is cloned so that the printed copy does not depend on the picture box.
            Me.OfertaImagen = PictureBox1.Image.Clone
        Else
            Me.OfertaImagen = Nothing
        End If

        Dim pd As New PrintDocument
        AddHandler pd.PrintPage, AddressOf Me.print_PrintPage
        ' HasMorePages is never set, so Print raises PrintPage for a single page only.
        pd.Print()

    End Sub
    Public Sub print_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        Dim curY As Single = ypos + 10
        Dim curX As Single = xpos

        Dim tipoFuente1 As New System.Drawing.Font("Arial", 10, FontStyle.Bold)
        Dim tipoFuente2 As New System.Drawing.Font("Arial", 8, FontStyle.Regular)

        Dim centerStringFormat As New System.Drawing.StringFormat
        centerStringFormat.Alignment = System.Drawing.StringAlignment.Center

        Dim tipoFuente5 As New System.Drawing.Font("Arial", 8, FontStyle.Bold)
        Dim tipoFuente6 As New System.Drawing.Font("Arial", 7, FontStyle.Regular)

        ' Añadimos Título del Vale
        e.Graphics.DrawString(Me.OfertaTitulo, tipoFuente1, Brushes.Red, curX + 125, curY, centerStringFormat)
        ' Each line moves curY down by the font height plus a gap, so the next line starts below
        ' it.
        curY += tipoFuente1.GetHeight(e.Graphics) + 5

        ' Añadimos SubTítulo del Vale
        e.Graphics.DrawString(Me.OfertaSubtitulo, tipoFuente2, Brushes.Black, curX, curY)
        curY += tipoFuente2.GetHeight(e.Graphics) + 5

        ' Añadimos la Imagen del Vale
        If Me.OfertaImagen IsNot Nothing Then
            Dim imageWidth As Integer = 100
            Dim imageHeight As Integer = 100
            ' The image is drawn at a fixed x of 50 and scaled to 100 by 100, whatever its own
            ' size.
            Dim centerImage As Single = 50
            e.Graphics.DrawImage(Me.OfertaImagen, centerImage, curY, imageWidth, imageHeight)
            curY += imageHeight + 5
        End If

        ' Añadimos Condiciones Aplicables
        Dim arrCondiciones As String() = Me.OfertaCondiciones.Split("|")
        curY += 10
        e.Graphics.DrawString("----------------- CONDICIONES APLICABLES -----------------", tipoFuente5, Brushes.Black, xpos, curY)
        curY += 15

        For i = 0 To arrCondiciones.Count - 1
            e.Graphics.DrawString("- " + arrCondiciones(i), tipoFuente6, Brushes.Black, xpos + 5, curY)
            curY += tipoFuente6.GetHeight(e.Graphics) + 2
        Next
        curY += 5

        ypos = curY
        ' Closing from inside the page handler ends the dialog once the voucher page has been
        ' drawn.
        Me.Close()

    End Sub

    Private Sub Btncerrar_Click(sender As Object, e As EventArgs) Handles Btncerrar.Click
        Me.Close()
    End Sub
End Class
