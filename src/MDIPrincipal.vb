' Holds the state of a main Windows Forms window: its menus, toolbar, status bar, buttons,
' order-cancellation group and list columns, plus a few private values about the current order.
' Every control field is declared WithEvents, so methods with Handles clauses bind to that
' control's events whenever the field is assigned. Apart from the fields, the form's behaviour
' comes from its Form base.
Imports System.Drawing.Text
Imports System.Security.Cryptography.X509Certificates
Imports System.Windows.Forms.ComboBox
Imports ThoughtWorks.QRCode.Codec

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class MDIPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A designer-style container for non-visual components; disposing the container disposes every
    ''' component added to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Reassigning a WithEvents field detaches its Handles-bound methods from the old object and
    ''' attaches them to the new one, so setting one of these fields to Nothing stops that control's
    ''' handlers from running.
    ''' </summary>
    Friend WithEvents OptionsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HelpToolStripButton As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents PrintPreviewToolStripButton As ToolStripButton
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents ToolStripStatusLabel As ToolStripStatusLabel
    Friend WithEvents StatusStrip As StatusStrip
    Friend WithEvents PrintToolStripButton As ToolStripButton
    Friend WithEvents NewToolStripButton As ToolStripButton
    Friend WithEvents ToolStrip As ToolStrip
    Friend WithEvents OpenToolStripButton As ToolStripButton
    Friend WithEvents SaveToolStripButton As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents LoginEntrada As ToolStripMenuItem
    Friend WithEvents FileMenu As ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents SaveToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MenuStrip As MenuStrip
    Friend WithEvents EditMenu As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents PasteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents ViewMenu As ToolStripMenuItem
    Friend WithEvents ToolsMenu As ToolStripMenuItem
    Friend WithEvents AdministracionToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LiquidacionDeTerminalesToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Despite its name, this field is typed as a separator, so it only draws a dividing line in
    ''' its menu.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents CierreDiarioCajaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MantemientoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CajasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CajasToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents TiposDeIngresoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IngresosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DocumentosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TipoInventarioToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents EmpleadosCargosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CargosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PrivilegiosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EmpleadosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ProveedoresMenuItem As ToolStripMenuItem
    Friend WithEvents PeidosproductoToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents TallerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RegistroPedidosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RecepcionComprasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EstadosDeOrdenesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents btnConsulta As Button
    Friend WithEvents BtnCatalogo As Button
    Friend WithEvents BtnPedido As Button
    Friend WithEvents DespachoInternoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RecepcionDeGuiasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BtnClientes As Button
    Friend WithEvents DevolucionesVueltosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ParametrosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BtnPersonal As Button
    Friend WithEvents btnEgresos As Button
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents txtobserva As TextBox
    Friend WithEvents ColumnHeader20 As ColumnHeader
    Friend WithEvents ColumnHeader21 As ColumnHeader
    Friend WithEvents btnAnularpedido As Button
    Friend WithEvents GrupoAnulacion As GroupBox
    Friend WithEvents Label12 As Label
    ''' <summary>
    ''' Declared as a ComboBox, the same type whose nested members are imported at the top of the
    ''' file.
    ''' </summary>
    Friend WithEvents cbomotivoanulacion As ComboBox
    Friend WithEvents btncancelaranulacion As Button
    Friend WithEvents btnguardaranulacion As Button
    Friend WithEvents lblnropedido As Label
    Friend WithEvents ConsultaDeGastosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents chkDescto As CheckBox
    Friend WithEvents ColumnHeader22 As ColumnHeader
    Friend WithEvents btnliquidacion As Button
    Friend WithEvents txtPrecioTemp As TextBox
    Friend WithEvents RegistroDeComprasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PedidosYTrasladosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ConsulataDePrestamosYAdelantosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnularCobranzaYPedidoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ordenPedido As ColumnHeader
    Friend WithEvents BtnVale As Button
    Friend WithEvents Label6 As Label

    ''' <summary>
    ''' Its methods read modgen.cadenasql when they run, so it can be created before the login.
    ''' </summary>
    Private ctrl As New clsBd
    ''' <summary>
    ''' Starts at 0 until code assigns it. As a Double, it stores decimal amounts such as 0.1 only
    ''' approximately, so a sum of prices can differ slightly from the exact decimal total.
    ''' </summary>
    Private totalPedido As Double
    ''' <summary>
    ''' Starts as Nothing, not as an empty string. VB's = operator treats Nothing and "" as equal,
    ''' but calling a String method on it before assignment throws a NullReferenceException.
    ''' </summary>
    Private NroDoc As String
    ''' <summary>
    ''' Also starts as Nothing, with the same rules for comparison and method calls as the other
    ''' string fields.
    ''' </summary>
    Private Fpago As String
    ''' <summary>
    ''' A string, like NroDoc, so any order number with leading zeros keeps them, which a numeric
    ''' type would drop.
    ''' </summary>
    Private NroOrden As String

End Class
