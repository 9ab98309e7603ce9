<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCompras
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
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnproveedor = New System.Windows.Forms.Button()
        Me.dtfechapago = New System.Windows.Forms.DateTimePicker()
        Me.txtNumero = New System.Windows.Forms.TextBox()
        Me.cboTipoDocumento = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnguardar = New System.Windows.Forms.Button()
        Me.CboProveedor = New System.Windows.Forms.ComboBox()
        Me.DtFechaDoc = New System.Windows.Forms.DateTimePicker()
        Me.txtComID = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnnuevo = New System.Windows.Forms.Button()
        Me.btnmodificar = New System.Windows.Forms.Button()
        Me.btnbuscar = New System.Windows.Forms.Button()
        Me.btncerrar = New System.Windows.Forms.Button()
        Me.DgvDetalle = New System.Windows.Forms.DataGridView()
        Me.TableLayoutPrincipal = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CboAlmacen = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Txtserie = New System.Windows.Forms.TextBox()
        Me.cboMoneda = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.CboTipoCompra = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TxtObservacion = New System.Windows.Forms.TextBox()
        Me.rbCredito = New System.Windows.Forms.RadioButton()
        Me.rbContado = New System.Windows.Forms.RadioButton()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TableLayoutDetalle = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelDetalleCabecera = New System.Windows.Forms.Panel()
        Me.chkIncluyeIGV = New System.Windows.Forms.CheckBox()
        Me.BtnAgregarproducto = New FontAwesome.Sharp.IconButton()
        Me.TableLayoutDetallegrid = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelTotales = New System.Windows.Forms.Panel()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblDescuento = New System.Windows.Forms.Label()
        Me.lblIGV = New System.Windows.Forms.Label()
        Me.lblSubtotal = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TableLayoutBotones = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.BtnNuevaCompra = New FontAwesome.Sharp.IconButton()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.colProdID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colProducto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMarcaId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMarca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCtrlMarca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUnidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCosto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDescto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSubtotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAcc = New System.Windows.Forms.DataGridViewImageColumn()
        CType(Me.DgvDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPrincipal.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutDetalle.SuspendLayout()
        Me.PanelDetalleCabecera.SuspendLayout()
        Me.TableLayoutDetallegrid.SuspendLayout()
        Me.PanelTotales.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TableLayoutBotones.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnproveedor
        '
        Me.btnproveedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnproveedor.Location = New System.Drawing.Point(493, 37)
        Me.btnproveedor.Margin = New System.Windows.Forms.Padding(4)
        Me.btnproveedor.Name = "btnproveedor"
        Me.btnproveedor.Size = New System.Drawing.Size(37, 32)
        Me.btnproveedor.TabIndex = 15
        Me.btnproveedor.Text = "..."
        Me.btnproveedor.UseVisualStyleBackColor = True
        '
        'dtfechapago
        '
        Me.dtfechapago.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtfechapago.Location = New System.Drawing.Point(1166, 106)
        Me.dtfechapago.Margin = New System.Windows.Forms.Padding(4)
        Me.dtfechapago.Name = "dtfechapago"
        Me.dtfechapago.Size = New System.Drawing.Size(206, 24)
        Me.dtfechapago.TabIndex = 12
        '
        'txtNumero
        '
        Me.txtNumero.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNumero.Location = New System.Drawing.Point(758, 78)
        Me.txtNumero.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Size = New System.Drawing.Size(180, 24)
        Me.txtNumero.TabIndex = 10
        '
        'cboTipoDocumento
        '
        Me.cboTipoDocumento.FormattingEnabled = True
        Me.cboTipoDocumento.Location = New System.Drawing.Point(129, 76)
        Me.cboTipoDocumento.Margin = New System.Windows.Forms.Padding(4)
        Me.cboTipoDocumento.Name = "cboTipoDocumento"
        Me.cboTipoDocumento.Size = New System.Drawing.Size(316, 26)
        Me.cboTipoDocumento.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(18, 81)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 18)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Tipo Doc :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(1057, 109)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(92, 18)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "FechaPago :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(684, 81)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 18)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Numero :"
        '
        'btnguardar
        '
        Me.btnguardar.Location = New System.Drawing.Point(96, 18)
        Me.btnguardar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnguardar.Name = "btnguardar"
        Me.btnguardar.Size = New System.Drawing.Size(112, 32)
        Me.btnguardar.TabIndex = 10
        Me.btnguardar.Text = "Guardar"
        Me.btnguardar.UseVisualStyleBackColor = True
        '
        'CboProveedor
        '
        Me.CboProveedor.FormattingEnabled = True
        Me.CboProveedor.Location = New System.Drawing.Point(129, 42)
        Me.CboProveedor.Margin = New System.Windows.Forms.Padding(4)
        Me.CboProveedor.Name = "CboProveedor"
        Me.CboProveedor.Size = New System.Drawing.Size(354, 26)
        Me.CboProveedor.TabIndex = 11
        '
        'DtFechaDoc
        '
        Me.DtFechaDoc.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtFechaDoc.Location = New System.Drawing.Point(1164, 72)
        Me.DtFechaDoc.Margin = New System.Windows.Forms.Padding(4)
        Me.DtFechaDoc.Name = "DtFechaDoc"
        Me.DtFechaDoc.Size = New System.Drawing.Size(209, 24)
        Me.DtFechaDoc.TabIndex = 5
        '
        'txtComID
        '
        Me.txtComID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtComID.Location = New System.Drawing.Point(358, 8)
        Me.txtComID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtComID.Name = "txtComID"
        Me.txtComID.Size = New System.Drawing.Size(148, 24)
        Me.txtComID.TabIndex = 4
        Me.txtComID.Text = "Nro. Compra"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 42)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 18)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Proveedor :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(1094, 74)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Fecha :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(255, 10)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nro. Compra"
        '
        'btnnuevo
        '
        Me.btnnuevo.Location = New System.Drawing.Point(155, 12)
        Me.btnnuevo.Margin = New System.Windows.Forms.Padding(4)
        Me.btnnuevo.Name = "btnnuevo"
        Me.btnnuevo.Size = New System.Drawing.Size(83, 37)
        Me.btnnuevo.TabIndex = 9
        Me.btnnuevo.Text = "Nuevo"
        Me.btnnuevo.UseVisualStyleBackColor = True
        '
        'btnmodificar
        '
        Me.btnmodificar.Location = New System.Drawing.Point(62, 12)
        Me.btnmodificar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnmodificar.Name = "btnmodificar"
        Me.btnmodificar.Size = New System.Drawing.Size(112, 40)
        Me.btnmodificar.TabIndex = 11
        Me.btnmodificar.Text = "Modificar"
        Me.btnmodificar.UseVisualStyleBackColor = True
        '
        'btnbuscar
        '
        Me.btnbuscar.Location = New System.Drawing.Point(58, 17)
        Me.btnbuscar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnbuscar.Name = "btnbuscar"
        Me.btnbuscar.Size = New System.Drawing.Size(112, 40)
        Me.btnbuscar.TabIndex = 12
        Me.btnbuscar.Text = "Buscar"
        Me.btnbuscar.UseVisualStyleBackColor = True
        '
        'btncerrar
        '
        Me.btncerrar.Location = New System.Drawing.Point(90, 14)
        Me.btncerrar.Margin = New System.Windows.Forms.Padding(4)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(204, 42)
        Me.btncerrar.TabIndex = 13
        Me.btncerrar.Text = "Cerrar"
        Me.btncerrar.UseVisualStyleBackColor = True
        '
        'DgvDetalle
        '
        Me.DgvDetalle.AllowUserToAddRows = False
        Me.DgvDetalle.AllowUserToDeleteRows = False
        Me.DgvDetalle.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DgvDetalle.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DgvDetalle.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvDetalle.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle30
        Me.DgvDetalle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvDetalle.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colProdID, Me.colCodigo, Me.colProducto, Me.colMarcaId, Me.colMarca, Me.colCtrlMarca, Me.colUnidad, Me.colCantidad, Me.colCosto, Me.colDescto, Me.colSubtotal, Me.colAcc})
        Me.DgvDetalle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvDetalle.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DgvDetalle.EnableHeadersVisualStyles = False
        Me.DgvDetalle.Location = New System.Drawing.Point(4, 4)
        Me.DgvDetalle.Margin = New System.Windows.Forms.Padding(4)
        Me.DgvDetalle.Name = "DgvDetalle"
        Me.DgvDetalle.ReadOnly = True
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvDetalle.RowHeadersDefaultCellStyle = DataGridViewCellStyle31
        Me.DgvDetalle.RowHeadersVisible = False
        Me.DgvDetalle.RowHeadersWidth = 51
        Me.DgvDetalle.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvDetalle.Size = New System.Drawing.Size(1202, 460)
        Me.DgvDetalle.TabIndex = 2
        '
        'TableLayoutPrincipal
        '
        Me.TableLayoutPrincipal.ColumnCount = 1
        Me.TableLayoutPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPrincipal.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPrincipal.Controls.Add(Me.TableLayoutDetalle, 0, 1)
        Me.TableLayoutPrincipal.Controls.Add(Me.Panel2, 0, 2)
        Me.TableLayoutPrincipal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPrincipal.Name = "TableLayoutPrincipal"
        Me.TableLayoutPrincipal.RowCount = 3
        Me.TableLayoutPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 197.0!))
        Me.TableLayoutPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 79.0!))
        Me.TableLayoutPrincipal.Size = New System.Drawing.Size(1503, 812)
        Me.TableLayoutPrincipal.TabIndex = 16
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dtfechapago)
        Me.Panel1.Controls.Add(Me.CboAlmacen)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.Txtserie)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.cboMoneda)
        Me.Panel1.Controls.Add(Me.DtFechaDoc)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.CboTipoCompra)
        Me.Panel1.Controls.Add(Me.txtNumero)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.TxtObservacion)
        Me.Panel1.Controls.Add(Me.rbCredito)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.rbContado)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.btnproveedor)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.cboTipoDocumento)
        Me.Panel1.Controls.Add(Me.CboProveedor)
        Me.Panel1.Controls.Add(Me.txtComID)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1497, 191)
        Me.Panel1.TabIndex = 0
        '
        'CboAlmacen
        '
        Me.CboAlmacen.FormattingEnabled = True
        Me.CboAlmacen.Location = New System.Drawing.Point(1164, 30)
        Me.CboAlmacen.Name = "CboAlmacen"
        Me.CboAlmacen.Size = New System.Drawing.Size(324, 26)
        Me.CboAlmacen.TabIndex = 27
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(1081, 37)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(69, 18)
        Me.Label23.TabIndex = 26
        Me.Label23.Text = "Almacen:"
        '
        'Txtserie
        '
        Me.Txtserie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtserie.Location = New System.Drawing.Point(558, 79)
        Me.Txtserie.Name = "Txtserie"
        Me.Txtserie.Size = New System.Drawing.Size(89, 24)
        Me.Txtserie.TabIndex = 25
        '
        'cboMoneda
        '
        Me.cboMoneda.FormattingEnabled = True
        Me.cboMoneda.Location = New System.Drawing.Point(558, 112)
        Me.cboMoneda.Name = "cboMoneda"
        Me.cboMoneda.Size = New System.Drawing.Size(194, 26)
        Me.cboMoneda.TabIndex = 24
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(493, 117)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(66, 18)
        Me.Label22.TabIndex = 23
        Me.Label22.Text = "Moneda:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(493, 81)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(46, 18)
        Me.Label21.TabIndex = 22
        Me.Label21.Text = "Serie:"
        '
        'CboTipoCompra
        '
        Me.CboTipoCompra.FormattingEnabled = True
        Me.CboTipoCompra.Location = New System.Drawing.Point(703, 38)
        Me.CboTipoCompra.Name = "CboTipoCompra"
        Me.CboTipoCompra.Size = New System.Drawing.Size(234, 26)
        Me.CboTipoCompra.TabIndex = 21
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(555, 40)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(123, 18)
        Me.Label20.TabIndex = 20
        Me.Label20.Text = "Tipo de Compra :"
        '
        'TxtObservacion
        '
        Me.TxtObservacion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtObservacion.Location = New System.Drawing.Point(129, 145)
        Me.TxtObservacion.Multiline = True
        Me.TxtObservacion.Name = "TxtObservacion"
        Me.TxtObservacion.Size = New System.Drawing.Size(1359, 36)
        Me.TxtObservacion.TabIndex = 19
        '
        'rbCredito
        '
        Me.rbCredito.AutoSize = True
        Me.rbCredito.Location = New System.Drawing.Point(307, 114)
        Me.rbCredito.Name = "rbCredito"
        Me.rbCredito.Size = New System.Drawing.Size(77, 22)
        Me.rbCredito.TabIndex = 18
        Me.rbCredito.Text = "Credito"
        Me.rbCredito.UseVisualStyleBackColor = True
        '
        'rbContado
        '
        Me.rbContado.AutoSize = True
        Me.rbContado.Location = New System.Drawing.Point(129, 114)
        Me.rbContado.Name = "rbContado"
        Me.rbContado.Size = New System.Drawing.Size(86, 22)
        Me.rbContado.TabIndex = 17
        Me.rbContado.Text = "Contado"
        Me.rbContado.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(14, 119)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(79, 18)
        Me.Label18.TabIndex = 16
        Me.Label18.Text = "Condición:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(12, 10)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(175, 18)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "DATOS DE LA COMPRA"
        '
        'TableLayoutDetalle
        '
        Me.TableLayoutDetalle.ColumnCount = 1
        Me.TableLayoutDetalle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutDetalle.Controls.Add(Me.PanelDetalleCabecera, 0, 0)
        Me.TableLayoutDetalle.Controls.Add(Me.TableLayoutDetallegrid, 0, 1)
        Me.TableLayoutDetalle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutDetalle.Location = New System.Drawing.Point(3, 200)
        Me.TableLayoutDetalle.Name = "TableLayoutDetalle"
        Me.TableLayoutDetalle.RowCount = 2
        Me.TableLayoutDetalle.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 56.0!))
        Me.TableLayoutDetalle.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutDetalle.Size = New System.Drawing.Size(1497, 530)
        Me.TableLayoutDetalle.TabIndex = 1
        '
        'PanelDetalleCabecera
        '
        Me.PanelDetalleCabecera.Controls.Add(Me.chkIncluyeIGV)
        Me.PanelDetalleCabecera.Controls.Add(Me.BtnAgregarproducto)
        Me.PanelDetalleCabecera.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelDetalleCabecera.Location = New System.Drawing.Point(3, 3)
        Me.PanelDetalleCabecera.Name = "PanelDetalleCabecera"
        Me.PanelDetalleCabecera.Size = New System.Drawing.Size(1491, 50)
        Me.PanelDetalleCabecera.TabIndex = 0
        '
        'chkIncluyeIGV
        '
        Me.chkIncluyeIGV.AutoSize = True
        Me.chkIncluyeIGV.Location = New System.Drawing.Point(1270, 7)
        Me.chkIncluyeIGV.Name = "chkIncluyeIGV"
        Me.chkIncluyeIGV.Size = New System.Drawing.Size(166, 22)
        Me.chkIncluyeIGV.TabIndex = 1
        Me.chkIncluyeIGV.Text = "Precios Incluyen IGV"
        Me.chkIncluyeIGV.UseVisualStyleBackColor = True
        Me.chkIncluyeIGV.Visible = False
        '
        'BtnAgregarproducto
        '
        Me.BtnAgregarproducto.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnAgregarproducto.IconChar = FontAwesome.Sharp.IconChar.Bell
        Me.BtnAgregarproducto.IconColor = System.Drawing.Color.Black
        Me.BtnAgregarproducto.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.BtnAgregarproducto.IconSize = 32
        Me.BtnAgregarproducto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAgregarproducto.Location = New System.Drawing.Point(0, 0)
        Me.BtnAgregarproducto.Name = "BtnAgregarproducto"
        Me.BtnAgregarproducto.Size = New System.Drawing.Size(218, 50)
        Me.BtnAgregarproducto.TabIndex = 0
        Me.BtnAgregarproducto.Text = "Agregar Producto (F2)"
        Me.BtnAgregarproducto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAgregarproducto.UseVisualStyleBackColor = True
        '
        'TableLayoutDetallegrid
        '
        Me.TableLayoutDetallegrid.ColumnCount = 2
        Me.TableLayoutDetallegrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutDetallegrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 281.0!))
        Me.TableLayoutDetallegrid.Controls.Add(Me.DgvDetalle, 0, 0)
        Me.TableLayoutDetallegrid.Controls.Add(Me.PanelTotales, 1, 0)
        Me.TableLayoutDetallegrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutDetallegrid.Location = New System.Drawing.Point(3, 59)
        Me.TableLayoutDetallegrid.Name = "TableLayoutDetallegrid"
        Me.TableLayoutDetallegrid.RowCount = 1
        Me.TableLayoutDetallegrid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutDetallegrid.Size = New System.Drawing.Size(1491, 468)
        Me.TableLayoutDetallegrid.TabIndex = 1
        '
        'PanelTotales
        '
        Me.PanelTotales.Controls.Add(Me.lblTotal)
        Me.PanelTotales.Controls.Add(Me.Label13)
        Me.PanelTotales.Controls.Add(Me.lblDescuento)
        Me.PanelTotales.Controls.Add(Me.lblIGV)
        Me.PanelTotales.Controls.Add(Me.lblSubtotal)
        Me.PanelTotales.Controls.Add(Me.Label9)
        Me.PanelTotales.Controls.Add(Me.Label6)
        Me.PanelTotales.Controls.Add(Me.Label5)
        Me.PanelTotales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelTotales.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelTotales.Location = New System.Drawing.Point(1213, 3)
        Me.PanelTotales.Name = "PanelTotales"
        Me.PanelTotales.Size = New System.Drawing.Size(275, 462)
        Me.PanelTotales.TabIndex = 3
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Location = New System.Drawing.Point(133, 198)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(34, 25)
        Me.lblTotal.TabIndex = 7
        Me.lblTotal.Text = "00"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(57, 198)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(67, 25)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "Total :"
        '
        'lblDescuento
        '
        Me.lblDescuento.AutoSize = True
        Me.lblDescuento.Location = New System.Drawing.Point(130, 152)
        Me.lblDescuento.Name = "lblDescuento"
        Me.lblDescuento.Size = New System.Drawing.Size(34, 25)
        Me.lblDescuento.TabIndex = 5
        Me.lblDescuento.Text = "00"
        '
        'lblIGV
        '
        Me.lblIGV.AutoSize = True
        Me.lblIGV.Location = New System.Drawing.Point(133, 116)
        Me.lblIGV.Name = "lblIGV"
        Me.lblIGV.Size = New System.Drawing.Size(34, 25)
        Me.lblIGV.TabIndex = 4
        Me.lblIGV.Text = "00"
        '
        'lblSubtotal
        '
        Me.lblSubtotal.AutoSize = True
        Me.lblSubtotal.Location = New System.Drawing.Point(129, 55)
        Me.lblSubtotal.Name = "lblSubtotal"
        Me.lblSubtotal.Size = New System.Drawing.Size(34, 25)
        Me.lblSubtotal.TabIndex = 3
        Me.lblSubtotal.Text = "00"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(56, 152)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(68, 25)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Dscto:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(67, 107)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 25)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "IGV :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(24, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 25)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "SubTotal :"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TableLayoutBotones)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 736)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1497, 73)
        Me.Panel2.TabIndex = 2
        '
        'TableLayoutBotones
        '
        Me.TableLayoutBotones.ColumnCount = 6
        Me.TableLayoutBotones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutBotones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutBotones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutBotones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutBotones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutBotones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutBotones.Controls.Add(Me.Panel3, 3, 0)
        Me.TableLayoutBotones.Controls.Add(Me.Panel4, 2, 0)
        Me.TableLayoutBotones.Controls.Add(Me.Panel5, 0, 0)
        Me.TableLayoutBotones.Controls.Add(Me.Panel6, 1, 0)
        Me.TableLayoutBotones.Controls.Add(Me.Panel7, 4, 0)
        Me.TableLayoutBotones.Controls.Add(Me.Panel8, 5, 0)
        Me.TableLayoutBotones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutBotones.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutBotones.Name = "TableLayoutBotones"
        Me.TableLayoutBotones.RowCount = 1
        Me.TableLayoutBotones.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutBotones.Size = New System.Drawing.Size(1497, 73)
        Me.TableLayoutBotones.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btnmodificar)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(675, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(218, 67)
        Me.Panel3.TabIndex = 14
        '
        'Panel4
        '
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(451, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(218, 67)
        Me.Panel4.TabIndex = 15
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.BtnNuevaCompra)
        Me.Panel5.Controls.Add(Me.btnnuevo)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(3, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(218, 67)
        Me.Panel5.TabIndex = 16
        '
        'BtnNuevaCompra
        '
        Me.BtnNuevaCompra.IconChar = FontAwesome.Sharp.IconChar.None
        Me.BtnNuevaCompra.IconColor = System.Drawing.Color.Black
        Me.BtnNuevaCompra.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.BtnNuevaCompra.Location = New System.Drawing.Point(18, 3)
        Me.BtnNuevaCompra.Name = "BtnNuevaCompra"
        Me.BtnNuevaCompra.Size = New System.Drawing.Size(115, 50)
        Me.BtnNuevaCompra.TabIndex = 10
        Me.BtnNuevaCompra.Text = "Nueva Compra"
        Me.BtnNuevaCompra.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.btnguardar)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(227, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(218, 67)
        Me.Panel6.TabIndex = 17
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.btnbuscar)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(899, 3)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(293, 67)
        Me.Panel7.TabIndex = 18
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.btncerrar)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(1198, 3)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(296, 67)
        Me.Panel8.TabIndex = 19
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(21, 166)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(96, 18)
        Me.Label19.TabIndex = 17
        Me.Label19.Text = "Observación:"
        '
        'colProdID
        '
        Me.colProdID.FillWeight = 74.86629!
        Me.colProdID.HeaderText = "ID"
        Me.colProdID.MinimumWidth = 2
        Me.colProdID.Name = "colProdID"
        Me.colProdID.ReadOnly = True
        Me.colProdID.Visible = False
        '
        'colCodigo
        '
        Me.colCodigo.FillWeight = 102.8899!
        Me.colCodigo.HeaderText = "Codigo"
        Me.colCodigo.MinimumWidth = 6
        Me.colCodigo.Name = "colCodigo"
        Me.colCodigo.ReadOnly = True
        '
        'colProducto
        '
        Me.colProducto.FillWeight = 102.0142!
        Me.colProducto.HeaderText = "Nombre de Producto"
        Me.colProducto.MinimumWidth = 6
        Me.colProducto.Name = "colProducto"
        Me.colProducto.ReadOnly = True
        '
        'colMarcaId
        '
        Me.colMarcaId.HeaderText = "MarcaId"
        Me.colMarcaId.MinimumWidth = 6
        Me.colMarcaId.Name = "colMarcaId"
        Me.colMarcaId.ReadOnly = True
        Me.colMarcaId.Visible = False
        '
        'colMarca
        '
        Me.colMarca.FillWeight = 102.8899!
        Me.colMarca.HeaderText = "Marca"
        Me.colMarca.MinimumWidth = 6
        Me.colMarca.Name = "colMarca"
        Me.colMarca.ReadOnly = True
        '
        'colCtrlMarca
        '
        Me.colCtrlMarca.HeaderText = "CtrlMarca"
        Me.colCtrlMarca.MinimumWidth = 6
        Me.colCtrlMarca.Name = "colCtrlMarca"
        Me.colCtrlMarca.ReadOnly = True
        Me.colCtrlMarca.Visible = False
        '
        'colUnidad
        '
        Me.colUnidad.FillWeight = 102.8899!
        Me.colUnidad.HeaderText = "Unid"
        Me.colUnidad.MinimumWidth = 6
        Me.colUnidad.Name = "colUnidad"
        Me.colUnidad.ReadOnly = True
        '
        'colCantidad
        '
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colCantidad.DefaultCellStyle = DataGridViewCellStyle32
        Me.colCantidad.FillWeight = 102.8899!
        Me.colCantidad.HeaderText = "Cantidad"
        Me.colCantidad.MinimumWidth = 6
        Me.colCantidad.Name = "colCantidad"
        Me.colCantidad.ReadOnly = True
        '
        'colCosto
        '
        DataGridViewCellStyle33.Format = "N4"
        DataGridViewCellStyle33.NullValue = Nothing
        Me.colCosto.DefaultCellStyle = DataGridViewCellStyle33
        Me.colCosto.FillWeight = 102.8899!
        Me.colCosto.HeaderText = "Costo"
        Me.colCosto.MinimumWidth = 6
        Me.colCosto.Name = "colCosto"
        Me.colCosto.ReadOnly = True
        '
        'colDescto
        '
        DataGridViewCellStyle34.Format = "N2"
        DataGridViewCellStyle34.NullValue = Nothing
        Me.colDescto.DefaultCellStyle = DataGridViewCellStyle34
        Me.colDescto.FillWeight = 102.8899!
        Me.colDescto.HeaderText = "Descto"
        Me.colDescto.MinimumWidth = 6
        Me.colDescto.Name = "colDescto"
        Me.colDescto.ReadOnly = True
        '
        'colSubtotal
        '
        Me.colSubtotal.DataPropertyName = "Importe"
        Me.colSubtotal.FillWeight = 102.8899!
        Me.colSubtotal.HeaderText = "Subtotal"
        Me.colSubtotal.MinimumWidth = 6
        Me.colSubtotal.Name = "colSubtotal"
        Me.colSubtotal.ReadOnly = True
        '
        'colAcc
        '
        Me.colAcc.FillWeight = 102.8899!
        Me.colAcc.HeaderText = "Acc"
        Me.colAcc.MinimumWidth = 2
        Me.colAcc.Name = "colAcc"
        Me.colAcc.ReadOnly = True
        Me.colAcc.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colAcc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'FrmCompras
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Azure
        Me.ClientSize = New System.Drawing.Size(1503, 812)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.TableLayoutPrincipal)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmCompras"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "COMPRAS - NUEVA COMPRA"
        CType(Me.DgvDetalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPrincipal.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TableLayoutDetalle.ResumeLayout(False)
        Me.PanelDetalleCabecera.ResumeLayout(False)
        Me.PanelDetalleCabecera.PerformLayout()
        Me.TableLayoutDetallegrid.ResumeLayout(False)
        Me.PanelTotales.ResumeLayout(False)
        Me.PanelTotales.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.TableLayoutBotones.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dtfechapago As DateTimePicker
    Friend WithEvents txtNumero As TextBox
    Friend WithEvents cboTipoDocumento As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents CboProveedor As ComboBox
    Friend WithEvents DtFechaDoc As DateTimePicker
    Friend WithEvents txtComID As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents btnnuevo As Button
    Friend WithEvents btnguardar As Button
    Friend WithEvents btnmodificar As Button
    Friend WithEvents btnbuscar As Button
    Friend WithEvents btncerrar As Button
    Friend WithEvents btnproveedor As Button
    Friend WithEvents DgvDetalle As DataGridView
    Friend WithEvents TableLayoutPrincipal As TableLayoutPanel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label18 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents rbCredito As RadioButton
    Friend WithEvents rbContado As RadioButton
    Friend WithEvents Label19 As Label
    Friend WithEvents TxtObservacion As TextBox
    Friend WithEvents Txtserie As TextBox
    Friend WithEvents cboMoneda As ComboBox
    Friend WithEvents Label22 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents CboTipoCompra As ComboBox
    Friend WithEvents Label20 As Label
    Friend WithEvents CboAlmacen As ComboBox
    Friend WithEvents Label23 As Label
    Friend WithEvents TableLayoutDetalle As TableLayoutPanel
    Friend WithEvents PanelDetalleCabecera As Panel
    Friend WithEvents chkIncluyeIGV As CheckBox
    Friend WithEvents BtnAgregarproducto As FontAwesome.Sharp.IconButton
    Friend WithEvents TableLayoutDetallegrid As TableLayoutPanel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents TableLayoutBotones As TableLayoutPanel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents Panel7 As Panel
    Friend WithEvents Panel8 As Panel
    Friend WithEvents PanelTotales As Panel
    Friend WithEvents BtnNuevaCompra As FontAwesome.Sharp.IconButton
    Friend WithEvents lblTotal As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents lblDescuento As Label
    Friend WithEvents lblIGV As Label
    Friend WithEvents lblSubtotal As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents colProdID As DataGridViewTextBoxColumn
    Friend WithEvents colCodigo As DataGridViewTextBoxColumn
    Friend WithEvents colProducto As DataGridViewTextBoxColumn
    Friend WithEvents colMarcaId As DataGridViewTextBoxColumn
    Friend WithEvents colMarca As DataGridViewTextBoxColumn
    Friend WithEvents colCtrlMarca As DataGridViewTextBoxColumn
    Friend WithEvents colUnidad As DataGridViewTextBoxColumn
    Friend WithEvents colCantidad As DataGridViewTextBoxColumn
    Friend WithEvents colCosto As DataGridViewTextBoxColumn
    Friend WithEvents colDescto As DataGridViewTextBoxColumn
    Friend WithEvents colSubtotal As DataGridViewTextBoxColumn
    Friend WithEvents colAcc As DataGridViewImageColumn
End Class
