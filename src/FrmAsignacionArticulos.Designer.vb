<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAsignacionArticulos
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblinvid = New System.Windows.Forms.Label()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.TxtArticulo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtCantidad = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Txtart_id = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtstock = New System.Windows.Forms.TextBox()
        Me.lblStock = New System.Windows.Forms.Label()
        Me.GrupoDet = New System.Windows.Forms.GroupBox()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.lstVdetalle = New System.Windows.Forms.ListView()
        Me.Art_id = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Articulo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Cantidad = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Costo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.txtcosto = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.CboMovimiento = New System.Windows.Forms.ComboBox()
        Me.TxtNroDoc = New System.Windows.Forms.TextBox()
        Me.CboalmacenO = New System.Windows.Forms.ComboBox()
        Me.lblid = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lbtitulo = New System.Windows.Forms.Label()
        Me.txtobserv = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboAlmacenD = New System.Windows.Forms.ComboBox()
        Me.DtpFecDespacho = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LblTipoInvId = New System.Windows.Forms.Label()
        Me.lblorigendestino = New System.Windows.Forms.Label()
        Me.BtnGuardar = New System.Windows.Forms.Button()
        Me.BtnCancelar = New System.Windows.Forms.Button()
        Me.BtnModifica = New System.Windows.Forms.Button()
        Me.BntNuevo = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GrupoDet.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblinvid
        '
        Me.lblinvid.AutoSize = True
        Me.lblinvid.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblinvid.Location = New System.Drawing.Point(309, 235)
        Me.lblinvid.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblinvid.Name = "lblinvid"
        Me.lblinvid.Size = New System.Drawing.Size(0, 15)
        Me.lblinvid.TabIndex = 62
        '
        'BtnAdd
        '
        Me.BtnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAdd.Location = New System.Drawing.Point(786, 19)
        Me.BtnAdd.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(53, 42)
        Me.BtnAdd.TabIndex = 9
        Me.BtnAdd.Text = "<<"
        Me.BtnAdd.UseVisualStyleBackColor = True
        '
        'TxtArticulo
        '
        Me.TxtArticulo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.TxtArticulo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.TxtArticulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtArticulo.Location = New System.Drawing.Point(72, 32)
        Me.TxtArticulo.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtArticulo.Name = "TxtArticulo"
        Me.TxtArticulo.Size = New System.Drawing.Size(482, 26)
        Me.TxtArticulo.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(713, 11)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 17)
        Me.Label2.TabIndex = 60
        Me.Label2.Text = "Cantidad"
        '
        'TxtCantidad
        '
        Me.TxtCantidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCantidad.Location = New System.Drawing.Point(713, 28)
        Me.TxtCantidad.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.Size = New System.Drawing.Size(65, 30)
        Me.TxtCantidad.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 15)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 17)
        Me.Label3.TabIndex = 56
        Me.Label3.Text = "Codigo"
        '
        'Txtart_id
        '
        Me.Txtart_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtart_id.Location = New System.Drawing.Point(9, 32)
        Me.Txtart_id.Margin = New System.Windows.Forms.Padding(4)
        Me.Txtart_id.Name = "Txtart_id"
        Me.Txtart_id.Size = New System.Drawing.Size(64, 26)
        Me.Txtart_id.TabIndex = 55
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(69, 15)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(131, 17)
        Me.Label4.TabIndex = 57
        Me.Label4.Text = "Articulos / Servicios"
        '
        'txtstock
        '
        Me.txtstock.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtstock.Location = New System.Drawing.Point(615, 32)
        Me.txtstock.Margin = New System.Windows.Forms.Padding(4)
        Me.txtstock.Name = "txtstock"
        Me.txtstock.ReadOnly = True
        Me.txtstock.Size = New System.Drawing.Size(95, 26)
        Me.txtstock.TabIndex = 59
        '
        'lblStock
        '
        Me.lblStock.AutoSize = True
        Me.lblStock.Location = New System.Drawing.Point(612, 12)
        Me.lblStock.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStock.Name = "lblStock"
        Me.lblStock.Size = New System.Drawing.Size(44, 16)
        Me.lblStock.TabIndex = 60
        Me.lblStock.Text = "Stock "
        '
        'GrupoDet
        '
        Me.GrupoDet.Controls.Add(Me.btnRemove)
        Me.GrupoDet.Controls.Add(Me.lstVdetalle)
        Me.GrupoDet.Controls.Add(Me.BtnAdd)
        Me.GrupoDet.Controls.Add(Me.txtcosto)
        Me.GrupoDet.Controls.Add(Me.TxtArticulo)
        Me.GrupoDet.Controls.Add(Me.Label7)
        Me.GrupoDet.Controls.Add(Me.Label2)
        Me.GrupoDet.Controls.Add(Me.TxtCantidad)
        Me.GrupoDet.Controls.Add(Me.Label3)
        Me.GrupoDet.Controls.Add(Me.Txtart_id)
        Me.GrupoDet.Controls.Add(Me.Label4)
        Me.GrupoDet.Controls.Add(Me.txtstock)
        Me.GrupoDet.Controls.Add(Me.lblStock)
        Me.GrupoDet.Location = New System.Drawing.Point(5, 220)
        Me.GrupoDet.Margin = New System.Windows.Forms.Padding(4)
        Me.GrupoDet.Name = "GrupoDet"
        Me.GrupoDet.Padding = New System.Windows.Forms.Padding(4)
        Me.GrupoDet.Size = New System.Drawing.Size(915, 367)
        Me.GrupoDet.TabIndex = 62
        Me.GrupoDet.TabStop = False
        '
        'btnRemove
        '
        Me.btnRemove.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemove.ForeColor = System.Drawing.Color.Red
        Me.btnRemove.Location = New System.Drawing.Point(847, 19)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(68, 40)
        Me.btnRemove.TabIndex = 62
        Me.btnRemove.Text = ">>"
        Me.btnRemove.UseVisualStyleBackColor = True
        '
        'lstVdetalle
        '
        Me.lstVdetalle.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Art_id, Me.Articulo, Me.Cantidad, Me.Costo})
        Me.lstVdetalle.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstVdetalle.FullRowSelect = True
        Me.lstVdetalle.HideSelection = False
        Me.lstVdetalle.Location = New System.Drawing.Point(9, 68)
        Me.lstVdetalle.Name = "lstVdetalle"
        Me.lstVdetalle.Size = New System.Drawing.Size(888, 299)
        Me.lstVdetalle.TabIndex = 61
        Me.lstVdetalle.UseCompatibleStateImageBehavior = False
        Me.lstVdetalle.View = System.Windows.Forms.View.Details
        '
        'Art_id
        '
        Me.Art_id.Text = "Art_id"
        Me.Art_id.Width = 2
        '
        'Articulo
        '
        Me.Articulo.Text = "Articulo"
        Me.Articulo.Width = 400
        '
        'Cantidad
        '
        Me.Cantidad.Text = "Cantidad"
        Me.Cantidad.Width = 100
        '
        'Costo
        '
        Me.Costo.Text = "Costo"
        Me.Costo.Width = 134
        '
        'txtcosto
        '
        Me.txtcosto.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcosto.Location = New System.Drawing.Point(557, 32)
        Me.txtcosto.Margin = New System.Windows.Forms.Padding(4)
        Me.txtcosto.Name = "txtcosto"
        Me.txtcosto.Size = New System.Drawing.Size(59, 26)
        Me.txtcosto.TabIndex = 8
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(555, 11)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 17)
        Me.Label7.TabIndex = 60
        Me.Label7.Text = "Costo"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.CboMovimiento)
        Me.GroupBox1.Controls.Add(Me.lblinvid)
        Me.GroupBox1.Controls.Add(Me.TxtNroDoc)
        Me.GroupBox1.Controls.Add(Me.CboalmacenO)
        Me.GroupBox1.Controls.Add(Me.lblid)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.lbtitulo)
        Me.GroupBox1.Controls.Add(Me.txtobserv)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cboAlmacenD)
        Me.GroupBox1.Controls.Add(Me.DtpFecDespacho)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.LblTipoInvId)
        Me.GroupBox1.Controls.Add(Me.lblorigendestino)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Location = New System.Drawing.Point(5, -4)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(800, 234)
        Me.GroupBox1.TabIndex = 61
        Me.GroupBox1.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(24, 94)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(89, 16)
        Me.Label15.TabIndex = 64
        Me.Label15.Text = "Tipo de Mov :"
        '
        'CboMovimiento
        '
        Me.CboMovimiento.FormattingEnabled = True
        Me.CboMovimiento.Location = New System.Drawing.Point(121, 86)
        Me.CboMovimiento.Margin = New System.Windows.Forms.Padding(4)
        Me.CboMovimiento.Name = "CboMovimiento"
        Me.CboMovimiento.Size = New System.Drawing.Size(280, 24)
        Me.CboMovimiento.TabIndex = 2
        '
        'TxtNroDoc
        '
        Me.TxtNroDoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNroDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNroDoc.Location = New System.Drawing.Point(121, 180)
        Me.TxtNroDoc.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtNroDoc.Name = "TxtNroDoc"
        Me.TxtNroDoc.Size = New System.Drawing.Size(280, 26)
        Me.TxtNroDoc.TabIndex = 5
        '
        'CboalmacenO
        '
        Me.CboalmacenO.FormattingEnabled = True
        Me.CboalmacenO.Location = New System.Drawing.Point(121, 118)
        Me.CboalmacenO.Margin = New System.Windows.Forms.Padding(4)
        Me.CboalmacenO.Name = "CboalmacenO"
        Me.CboalmacenO.Size = New System.Drawing.Size(280, 24)
        Me.CboalmacenO.TabIndex = 3
        '
        'lblid
        '
        Me.lblid.AutoSize = True
        Me.lblid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblid.Location = New System.Drawing.Point(707, 15)
        Me.lblid.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblid.Name = "lblid"
        Me.lblid.Size = New System.Drawing.Size(71, 18)
        Me.lblid.TabIndex = 3
        Me.lblid.Text = "0000000"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(608, 15)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(82, 18)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Registro :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(420, 71)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(102, 16)
        Me.Label10.TabIndex = 54
        Me.Label10.Text = "Observaciones:"
        '
        'lbtitulo
        '
        Me.lbtitulo.AutoSize = True
        Me.lbtitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbtitulo.ForeColor = System.Drawing.Color.Red
        Me.lbtitulo.Location = New System.Drawing.Point(36, 10)
        Me.lbtitulo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbtitulo.Name = "lbtitulo"
        Me.lbtitulo.Size = New System.Drawing.Size(484, 36)
        Me.lbtitulo.TabIndex = 0
        Me.lbtitulo.Text = "ASIGNACION DE EXISTENCIAS"
        '
        'txtobserv
        '
        Me.txtobserv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtobserv.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtobserv.Location = New System.Drawing.Point(423, 96)
        Me.txtobserv.Margin = New System.Windows.Forms.Padding(4)
        Me.txtobserv.Multiline = True
        Me.txtobserv.Name = "txtobserv"
        Me.txtobserv.Size = New System.Drawing.Size(311, 91)
        Me.txtobserv.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 121)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(106, 16)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "Almacen Origen:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(39, 66)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 16)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Fecha:"
        '
        'cboAlmacenD
        '
        Me.cboAlmacenD.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAlmacenD.FormattingEnabled = True
        Me.cboAlmacenD.Location = New System.Drawing.Point(121, 148)
        Me.cboAlmacenD.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAlmacenD.Name = "cboAlmacenD"
        Me.cboAlmacenD.Size = New System.Drawing.Size(280, 24)
        Me.cboAlmacenD.TabIndex = 29
        '
        'DtpFecDespacho
        '
        Me.DtpFecDespacho.CustomFormat = "dd/MM/yyyy HH:mm:ss"
        Me.DtpFecDespacho.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpFecDespacho.Location = New System.Drawing.Point(121, 60)
        Me.DtpFecDespacho.Margin = New System.Windows.Forms.Padding(4)
        Me.DtpFecDespacho.Name = "DtpFecDespacho"
        Me.DtpFecDespacho.Size = New System.Drawing.Size(280, 22)
        Me.DtpFecDespacho.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(17, 180)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(101, 20)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Nro de doc :"
        '
        'LblTipoInvId
        '
        Me.LblTipoInvId.AutoSize = True
        Me.LblTipoInvId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTipoInvId.Location = New System.Drawing.Point(650, 107)
        Me.LblTipoInvId.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblTipoInvId.Name = "LblTipoInvId"
        Me.LblTipoInvId.Size = New System.Drawing.Size(84, 17)
        Me.LblTipoInvId.TabIndex = 62
        Me.LblTipoInvId.Text = "LblTipoInvId"
        '
        'lblorigendestino
        '
        Me.lblorigendestino.AutoSize = True
        Me.lblorigendestino.Location = New System.Drawing.Point(6, 151)
        Me.lblorigendestino.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblorigendestino.Name = "lblorigendestino"
        Me.lblorigendestino.Size = New System.Drawing.Size(115, 16)
        Me.lblorigendestino.TabIndex = 31
        Me.lblorigendestino.Text = "Almacen Destino :"
        '
        'BtnGuardar
        '
        Me.BtnGuardar.Location = New System.Drawing.Point(813, 62)
        Me.BtnGuardar.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnGuardar.Name = "BtnGuardar"
        Me.BtnGuardar.Size = New System.Drawing.Size(107, 49)
        Me.BtnGuardar.TabIndex = 34
        Me.BtnGuardar.Text = "Guardar"
        Me.BtnGuardar.UseVisualStyleBackColor = True
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(813, 172)
        Me.BtnCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(107, 49)
        Me.BtnCancelar.TabIndex = 60
        Me.BtnCancelar.Text = "Cancelar"
        Me.BtnCancelar.UseVisualStyleBackColor = True
        '
        'BtnModifica
        '
        Me.BtnModifica.Location = New System.Drawing.Point(813, 117)
        Me.BtnModifica.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnModifica.Name = "BtnModifica"
        Me.BtnModifica.Size = New System.Drawing.Size(107, 49)
        Me.BtnModifica.TabIndex = 58
        Me.BtnModifica.Text = "Modificar"
        Me.BtnModifica.UseVisualStyleBackColor = True
        '
        'BntNuevo
        '
        Me.BntNuevo.Location = New System.Drawing.Point(813, 6)
        Me.BntNuevo.Margin = New System.Windows.Forms.Padding(4)
        Me.BntNuevo.Name = "BntNuevo"
        Me.BntNuevo.Size = New System.Drawing.Size(107, 49)
        Me.BntNuevo.TabIndex = 57
        Me.BntNuevo.Text = "Nuevo"
        Me.BntNuevo.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label13.Location = New System.Drawing.Point(201, 330)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(280, 36)
        Me.Label13.TabIndex = 63
        Me.Label13.Text = "SIN REGISTROS...."
        '
        'FrmAsignacionArticulos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(925, 595)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GrupoDet)
        Me.Controls.Add(Me.BtnCancelar)
        Me.Controls.Add(Me.BtnModifica)
        Me.Controls.Add(Me.BntNuevo)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.BtnGuardar)
        Me.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmAsignacionArticulos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Asignacion de Existencias"
        Me.GrupoDet.ResumeLayout(False)
        Me.GrupoDet.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblinvid As Label
    Friend WithEvents BtnAdd As Button
    Friend WithEvents TxtArticulo As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TxtCantidad As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Txtart_id As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtstock As TextBox
    Friend WithEvents lblStock As Label
    Friend WithEvents GrupoDet As GroupBox
    Friend WithEvents CboalmacenO As ComboBox
    Friend WithEvents Label10 As Label
    Friend WithEvents txtobserv As TextBox
    Friend WithEvents TxtNroDoc As TextBox
    Friend WithEvents lblid As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents lbtitulo As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents lblorigendestino As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents BtnGuardar As Button
    Friend WithEvents cboAlmacenD As ComboBox
    Friend WithEvents DtpFecDespacho As DateTimePicker
    Friend WithEvents BtnCancelar As Button
    Friend WithEvents BtnModifica As Button
    Friend WithEvents BntNuevo As Button
    Friend WithEvents Label13 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents CboMovimiento As ComboBox
    Friend WithEvents LblTipoInvId As Label
    Friend WithEvents lstVdetalle As ListView
    Friend WithEvents Art_id As ColumnHeader
    Friend WithEvents Articulo As ColumnHeader
    Friend WithEvents Cantidad As ColumnHeader
    Friend WithEvents Costo As ColumnHeader
    Friend WithEvents txtcosto As TextBox
    Friend WithEvents Label7 As Label
    Public WithEvents GroupBox1 As GroupBox
    Friend WithEvents btnRemove As Button
End Class
