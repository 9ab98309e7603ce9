<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmReportePedidos
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'Plantilla de impresion de la guia de despacho: Frmguiasdespacho.PrintDocument1_PrintPage
    'dibuja cada texto en la posicion de su control; el formulario no se muestra. Sin autoescala, y todo
    'dentro de 560 de ancho: Mono imprime cada unidad como un punto (1/72") en vez de 1/100", en A4.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.LabelEmpresa = New System.Windows.Forms.Label()
        Me.LabelFecha = New System.Windows.Forms.Label()
        Me.lbFecha = New System.Windows.Forms.Label()
        Me.LabelAlmacen = New System.Windows.Forms.Label()
        Me.lbAlmacen = New System.Windows.Forms.Label()
        Me.LineaTop = New System.Windows.Forms.Label()
        Me.LineaFondo = New System.Windows.Forms.Label()
        Me.LabelItems = New System.Windows.Forms.Label()
        Me.lbItems = New System.Windows.Forms.Label()
        Me.Labelresponsable = New System.Windows.Forms.Label()
        Me.Labellineafirma = New System.Windows.Forms.Label()
        Me.LabelPagina = New System.Windows.Forms.Label()
        Me.lbNumeroPagina = New System.Windows.Forms.Label()
        Me.Punto1 = New System.Windows.Forms.Label()
        Me.Punto2 = New System.Windows.Forms.Label()
        Me.Punto3 = New System.Windows.Forms.Label()
        Me.Punto4 = New System.Windows.Forms.Label()
        Me.Punto5 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelEmpresa
        '
        Me.LabelEmpresa.Location = New System.Drawing.Point(40, 40)
        Me.LabelEmpresa.Name = "LabelEmpresa"
        Me.LabelEmpresa.Size = New System.Drawing.Size(500, 30)
        Me.LabelEmpresa.Text = "EVTALIN CHICKEN - GUIA DE DESPACHO"
        '
        'LabelFecha
        '
        Me.LabelFecha.Location = New System.Drawing.Point(40, 80)
        Me.LabelFecha.Name = "LabelFecha"
        Me.LabelFecha.Size = New System.Drawing.Size(60, 20)
        Me.LabelFecha.Text = "Fecha :"
        '
        'lbFecha
        '
        Me.lbFecha.Location = New System.Drawing.Point(120, 80)
        Me.lbFecha.Name = "lbFecha"
        Me.lbFecha.Size = New System.Drawing.Size(200, 20)
        Me.lbFecha.Text = ""
        '
        'LabelAlmacen
        '
        Me.LabelAlmacen.Location = New System.Drawing.Point(40, 100)
        Me.LabelAlmacen.Name = "LabelAlmacen"
        Me.LabelAlmacen.Size = New System.Drawing.Size(80, 20)
        Me.LabelAlmacen.Text = "Almacen :"
        '
        'lbAlmacen
        '
        Me.lbAlmacen.Location = New System.Drawing.Point(120, 100)
        Me.lbAlmacen.Name = "lbAlmacen"
        Me.lbAlmacen.Size = New System.Drawing.Size(250, 20)
        Me.lbAlmacen.Text = ""
        '
        'LineaTop
        '
        Me.LineaTop.Location = New System.Drawing.Point(40, 140)
        Me.LineaTop.Name = "LineaTop"
        Me.LineaTop.Size = New System.Drawing.Size(520, 20)
        Me.LineaTop.Text = "_____________________________________________________________________________________"
        '
        'LineaFondo
        '
        Me.LineaFondo.Location = New System.Drawing.Point(40, 260)
        Me.LineaFondo.Name = "LineaFondo"
        Me.LineaFondo.Size = New System.Drawing.Size(520, 20)
        Me.LineaFondo.Text = "_____________________________________________________________________________________"
        '
        'LabelItems
        '
        Me.LabelItems.Location = New System.Drawing.Point(40, 275)
        Me.LabelItems.Name = "LabelItems"
        Me.LabelItems.Size = New System.Drawing.Size(110, 20)
        Me.LabelItems.Text = "Nro. de items :"
        '
        'lbItems
        '
        Me.lbItems.Location = New System.Drawing.Point(150, 275)
        Me.lbItems.Name = "lbItems"
        Me.lbItems.Size = New System.Drawing.Size(60, 20)
        Me.lbItems.Text = "0"
        '
        'Labelresponsable
        '
        Me.Labelresponsable.Location = New System.Drawing.Point(360, 290)
        Me.Labelresponsable.Name = "Labelresponsable"
        Me.Labelresponsable.Size = New System.Drawing.Size(200, 20)
        Me.Labelresponsable.Text = "Responsable del despacho"
        '
        'Labellineafirma
        '
        Me.Labellineafirma.Location = New System.Drawing.Point(360, 305)
        Me.Labellineafirma.Name = "Labellineafirma"
        Me.Labellineafirma.Size = New System.Drawing.Size(220, 20)
        Me.Labellineafirma.Text = "______________________________"
        '
        'LabelPagina
        '
        Me.LabelPagina.Location = New System.Drawing.Point(420, 330)
        Me.LabelPagina.Name = "LabelPagina"
        Me.LabelPagina.Size = New System.Drawing.Size(60, 20)
        Me.LabelPagina.Text = "Pagina :"
        '
        'lbNumeroPagina
        '
        Me.lbNumeroPagina.Location = New System.Drawing.Point(480, 330)
        Me.lbNumeroPagina.Name = "lbNumeroPagina"
        Me.lbNumeroPagina.Size = New System.Drawing.Size(40, 20)
        Me.lbNumeroPagina.Text = "0"
        '
        'Punto1
        '
        Me.Punto1.Location = New System.Drawing.Point(40, 160)
        Me.Punto1.Name = "Punto1"
        Me.Punto1.Size = New System.Drawing.Size(10, 20)
        '
        'Punto2
        '
        Me.Punto2.Location = New System.Drawing.Point(110, 160)
        Me.Punto2.Name = "Punto2"
        Me.Punto2.Size = New System.Drawing.Size(10, 20)
        '
        'Punto3
        '
        Me.Punto3.Location = New System.Drawing.Point(310, 160)
        Me.Punto3.Name = "Punto3"
        Me.Punto3.Size = New System.Drawing.Size(10, 20)
        '
        'Punto4
        '
        Me.Punto4.Location = New System.Drawing.Point(400, 160)
        Me.Punto4.Name = "Punto4"
        Me.Punto4.Size = New System.Drawing.Size(10, 20)
        '
        'Punto5
        '
        Me.Punto5.Location = New System.Drawing.Point(470, 160)
        Me.Punto5.Name = "Punto5"
        Me.Punto5.Size = New System.Drawing.Size(10, 20)
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.Location = New System.Drawing.Point(40, 180)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(520, 75)
        '
        'frmReportePedidos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(600, 360)
        Me.Controls.Add(Me.LabelEmpresa)
        Me.Controls.Add(Me.LabelFecha)
        Me.Controls.Add(Me.lbFecha)
        Me.Controls.Add(Me.LabelAlmacen)
        Me.Controls.Add(Me.lbAlmacen)
        Me.Controls.Add(Me.LineaTop)
        Me.Controls.Add(Me.LineaFondo)
        Me.Controls.Add(Me.LabelItems)
        Me.Controls.Add(Me.lbItems)
        Me.Controls.Add(Me.Labelresponsable)
        Me.Controls.Add(Me.Labellineafirma)
        Me.Controls.Add(Me.LabelPagina)
        Me.Controls.Add(Me.lbNumeroPagina)
        Me.Controls.Add(Me.Punto1)
        Me.Controls.Add(Me.Punto2)
        Me.Controls.Add(Me.Punto3)
        Me.Controls.Add(Me.Punto4)
        Me.Controls.Add(Me.Punto5)
        Me.Controls.Add(Me.DataGridView1)
        Me.Name = "frmReportePedidos"
        Me.Text = "Guia de despacho"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LabelEmpresa As Label
    Friend WithEvents LabelFecha As Label
    Friend WithEvents lbFecha As Label
    Friend WithEvents LabelAlmacen As Label
    Friend WithEvents lbAlmacen As Label
    Friend WithEvents LineaTop As Label
    Friend WithEvents LineaFondo As Label
    Friend WithEvents LabelItems As Label
    Friend WithEvents lbItems As Label
    Friend WithEvents Labelresponsable As Label
    Friend WithEvents Labellineafirma As Label
    Friend WithEvents LabelPagina As Label
    Friend WithEvents lbNumeroPagina As Label
    Friend WithEvents Punto1 As Label
    Friend WithEvents Punto2 As Label
    Friend WithEvents Punto3 As Label
    Friend WithEvents Punto4 As Label
    Friend WithEvents Punto5 As Label
    Friend WithEvents DataGridView1 As DataGridView
End Class
