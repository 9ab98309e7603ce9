<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmopcionesPedido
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
        Me.btndespacho = New System.Windows.Forms.Button()
        Me.btnliquidar = New System.Windows.Forms.Button()
        Me.btncobrarmesa = New System.Windows.Forms.Button()
        Me.btnregresar = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabDespacho = New System.Windows.Forms.TabPage()
        Me.lblTelefono = New System.Windows.Forms.Label()
        Me.lblpagacon = New System.Windows.Forms.Label()
        Me.lbltotal = New System.Windows.Forms.Label()
        Me.lbldir = New System.Windows.Forms.Label()
        Me.lblref = New System.Windows.Forms.Label()
        Me.btnconfirmardespacho = New System.Windows.Forms.Button()
        Me.lblhora = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboempleado = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabLiquidacion = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btncobrardelivery = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblmonto = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabCobrarmesa = New System.Windows.Forms.TabPage()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkDescuento = New System.Windows.Forms.CheckBox()
        Me.grupoPago = New System.Windows.Forms.GroupBox()
        Me.optotrasformas = New System.Windows.Forms.RadioButton()
        Me.grupootrasformas = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtmonto2 = New System.Windows.Forms.TextBox()
        Me.txtmonto1 = New System.Windows.Forms.TextBox()
        Me.cboof2 = New System.Windows.Forms.ComboBox()
        Me.cboof1 = New System.Windows.Forms.ComboBox()
        Me.optRapid = New System.Windows.Forms.RadioButton()
        Me.optpedidosya = New System.Windows.Forms.RadioButton()
        Me.optmonedero = New System.Windows.Forms.RadioButton()
        Me.opttarjetafact = New System.Windows.Forms.RadioButton()
        Me.optefectivoFact = New System.Windows.Forms.RadioButton()
        Me.txtnrooperacion = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.btncobrar = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lbltipodoc = New System.Windows.Forms.Label()
        Me.Lblmailfact = New System.Windows.Forms.Label()
        Me.Lbldirfact = New System.Windows.Forms.Label()
        Me.lblClifact = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtDocumento = New System.Windows.Forms.TextBox()
        Me.optFactura = New System.Windows.Forms.RadioButton()
        Me.optBoleta = New System.Windows.Forms.RadioButton()
        Me.lblNrodocFact = New System.Windows.Forms.Label()
        Me.lblSerieFact = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lbltotalcob = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblCliFact_id = New System.Windows.Forms.Label()
        Me.lbl_ped_id = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblcliente = New System.Windows.Forms.Label()
        Me.dgSunat = New System.Windows.Forms.DataGridView()
        Me.dgsunatitems = New System.Windows.Forms.DataGridView()
        Me.imgQR = New System.Windows.Forms.PictureBox()
        Me.lblhash = New System.Windows.Forms.Label()
        Me.lblOrden = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabDespacho.SuspendLayout()
        Me.TabLiquidacion.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabCobrarmesa.SuspendLayout()
        Me.grupoPago.SuspendLayout()
        Me.grupootrasformas.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgSunat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgsunatitems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btndespacho
        '
        Me.btndespacho.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btndespacho.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btndespacho.Location = New System.Drawing.Point(20, 106)
        Me.btndespacho.Margin = New System.Windows.Forms.Padding(4)
        Me.btndespacho.Name = "btndespacho"
        Me.btndespacho.Size = New System.Drawing.Size(152, 54)
        Me.btndespacho.TabIndex = 0
        Me.btndespacho.Text = "Despacho Delivery"
        Me.btndespacho.UseVisualStyleBackColor = True
        '
        'btnliquidar
        '
        Me.btnliquidar.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnliquidar.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnliquidar.Location = New System.Drawing.Point(20, 185)
        Me.btnliquidar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnliquidar.Name = "btnliquidar"
        Me.btnliquidar.Size = New System.Drawing.Size(152, 49)
        Me.btnliquidar.TabIndex = 1
        Me.btnliquidar.Text = "Liquidación Delivery"
        Me.btnliquidar.UseVisualStyleBackColor = True
        '
        'btncobrarmesa
        '
        Me.btncobrarmesa.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btncobrarmesa.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btncobrarmesa.Location = New System.Drawing.Point(20, 271)
        Me.btncobrarmesa.Margin = New System.Windows.Forms.Padding(4)
        Me.btncobrarmesa.Name = "btncobrarmesa"
        Me.btncobrarmesa.Size = New System.Drawing.Size(152, 55)
        Me.btncobrarmesa.TabIndex = 2
        Me.btncobrarmesa.Text = "Facturacion"
        Me.btncobrarmesa.UseVisualStyleBackColor = True
        '
        'btnregresar
        '
        Me.btnregresar.BackColor = System.Drawing.Color.Red
        Me.btnregresar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnregresar.ForeColor = System.Drawing.Color.Yellow
        Me.btnregresar.Location = New System.Drawing.Point(904, -1)
        Me.btnregresar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnregresar.Name = "btnregresar"
        Me.btnregresar.Size = New System.Drawing.Size(93, 49)
        Me.btnregresar.TabIndex = 3
        Me.btnregresar.Text = "&Cerrar"
        Me.btnregresar.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabDespacho)
        Me.TabControl1.Controls.Add(Me.TabLiquidacion)
        Me.TabControl1.Controls.Add(Me.TabCobrarmesa)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(176, 75)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(807, 384)
        Me.TabControl1.TabIndex = 4
        '
        'TabDespacho
        '
        Me.TabDespacho.BackColor = System.Drawing.Color.Maroon
        Me.TabDespacho.Controls.Add(Me.lblTelefono)
        Me.TabDespacho.Controls.Add(Me.lblpagacon)
        Me.TabDespacho.Controls.Add(Me.lbltotal)
        Me.TabDespacho.Controls.Add(Me.lbldir)
        Me.TabDespacho.Controls.Add(Me.lblref)
        Me.TabDespacho.Controls.Add(Me.btnconfirmardespacho)
        Me.TabDespacho.Controls.Add(Me.lblhora)
        Me.TabDespacho.Controls.Add(Me.Label3)
        Me.TabDespacho.Controls.Add(Me.cboempleado)
        Me.TabDespacho.Controls.Add(Me.Label2)
        Me.TabDespacho.ForeColor = System.Drawing.Color.White
        Me.TabDespacho.Location = New System.Drawing.Point(4, 26)
        Me.TabDespacho.Margin = New System.Windows.Forms.Padding(4)
        Me.TabDespacho.Name = "TabDespacho"
        Me.TabDespacho.Padding = New System.Windows.Forms.Padding(4)
        Me.TabDespacho.Size = New System.Drawing.Size(799, 354)
        Me.TabDespacho.TabIndex = 0
        Me.TabDespacho.Text = "Despacho Delivery"
        '
        'lblTelefono
        '
        Me.lblTelefono.AutoSize = True
        Me.lblTelefono.Location = New System.Drawing.Point(37, 300)
        Me.lblTelefono.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTelefono.Name = "lblTelefono"
        Me.lblTelefono.Size = New System.Drawing.Size(55, 17)
        Me.lblTelefono.TabIndex = 9
        Me.lblTelefono.Text = "Telef: "
        '
        'lblpagacon
        '
        Me.lblpagacon.AutoSize = True
        Me.lblpagacon.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpagacon.Location = New System.Drawing.Point(64, 151)
        Me.lblpagacon.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblpagacon.Name = "lblpagacon"
        Me.lblpagacon.Size = New System.Drawing.Size(106, 25)
        Me.lblpagacon.TabIndex = 8
        Me.lblpagacon.Text = "Paga con: "
        '
        'lbltotal
        '
        Me.lbltotal.AutoSize = True
        Me.lbltotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltotal.Location = New System.Drawing.Point(88, 106)
        Me.lbltotal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbltotal.Name = "lbltotal"
        Me.lbltotal.Size = New System.Drawing.Size(83, 25)
        Me.lbltotal.TabIndex = 7
        Me.lbltotal.Text = "Monto : "
        '
        'lbldir
        '
        Me.lbldir.AutoSize = True
        Me.lbldir.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldir.Location = New System.Drawing.Point(60, 26)
        Me.lbldir.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbldir.Name = "lbldir"
        Me.lbldir.Size = New System.Drawing.Size(109, 25)
        Me.lbldir.TabIndex = 6
        Me.lbldir.Text = "Direccion : "
        '
        'lblref
        '
        Me.lblref.AutoSize = True
        Me.lblref.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblref.Location = New System.Drawing.Point(119, 63)
        Me.lblref.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblref.Name = "lblref"
        Me.lblref.Size = New System.Drawing.Size(52, 25)
        Me.lblref.TabIndex = 5
        Me.lblref.Text = "Ref: "
        '
        'btnconfirmardespacho
        '
        Me.btnconfirmardespacho.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnconfirmardespacho.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnconfirmardespacho.ForeColor = System.Drawing.Color.Yellow
        Me.btnconfirmardespacho.Location = New System.Drawing.Point(480, 283)
        Me.btnconfirmardespacho.Margin = New System.Windows.Forms.Padding(4)
        Me.btnconfirmardespacho.Name = "btnconfirmardespacho"
        Me.btnconfirmardespacho.Size = New System.Drawing.Size(219, 47)
        Me.btnconfirmardespacho.TabIndex = 4
        Me.btnconfirmardespacho.Text = "Confirmar/Cerrar"
        Me.btnconfirmardespacho.UseVisualStyleBackColor = False
        '
        'lblhora
        '
        Me.lblhora.AutoSize = True
        Me.lblhora.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblhora.ForeColor = System.Drawing.Color.Yellow
        Me.lblhora.Location = New System.Drawing.Point(311, 246)
        Me.lblhora.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblhora.Name = "lblhora"
        Me.lblhora.Size = New System.Drawing.Size(98, 25)
        Me.lblhora.TabIndex = 3
        Me.lblhora.Text = "12:00:00"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(36, 246)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(247, 25)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Fecha/Hora de Despacho :"
        '
        'cboempleado
        '
        Me.cboempleado.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboempleado.FormattingEnabled = True
        Me.cboempleado.Location = New System.Drawing.Point(295, 198)
        Me.cboempleado.Margin = New System.Windows.Forms.Padding(4)
        Me.cboempleado.Name = "cboempleado"
        Me.cboempleado.Size = New System.Drawing.Size(383, 28)
        Me.cboempleado.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Yellow
        Me.Label2.Location = New System.Drawing.Point(36, 203)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(232, 25)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Empleado de Despacho :"
        '
        'TabLiquidacion
        '
        Me.TabLiquidacion.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TabLiquidacion.Controls.Add(Me.GroupBox1)
        Me.TabLiquidacion.Controls.Add(Me.btncobrardelivery)
        Me.TabLiquidacion.Controls.Add(Me.Label7)
        Me.TabLiquidacion.Controls.Add(Me.lblmonto)
        Me.TabLiquidacion.Controls.Add(Me.TextBox1)
        Me.TabLiquidacion.Controls.Add(Me.RadioButton2)
        Me.TabLiquidacion.Controls.Add(Me.RadioButton1)
        Me.TabLiquidacion.Controls.Add(Me.Label5)
        Me.TabLiquidacion.Controls.Add(Me.Label4)
        Me.TabLiquidacion.Location = New System.Drawing.Point(4, 26)
        Me.TabLiquidacion.Margin = New System.Windows.Forms.Padding(4)
        Me.TabLiquidacion.Name = "TabLiquidacion"
        Me.TabLiquidacion.Padding = New System.Windows.Forms.Padding(4)
        Me.TabLiquidacion.Size = New System.Drawing.Size(799, 354)
        Me.TabLiquidacion.TabIndex = 1
        Me.TabLiquidacion.Text = "Cobrar venta delivery"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(400, 84)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(280, 148)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Facturación"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(105, 84)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(53, 17)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "00000"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(105, 46)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(45, 17)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "P001"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 84)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(82, 17)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Nro. Doc :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(39, 46)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 17)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Serie :"
        '
        'btncobrardelivery
        '
        Me.btncobrardelivery.Location = New System.Drawing.Point(451, 260)
        Me.btncobrardelivery.Margin = New System.Windows.Forms.Padding(4)
        Me.btncobrardelivery.Name = "btncobrardelivery"
        Me.btncobrardelivery.Size = New System.Drawing.Size(216, 58)
        Me.btncobrardelivery.TabIndex = 7
        Me.btncobrardelivery.Text = "Liquidar"
        Me.btncobrardelivery.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Yellow
        Me.Label7.Location = New System.Drawing.Point(181, 187)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(128, 17)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Nro. Opereación"
        '
        'lblmonto
        '
        Me.lblmonto.AutoSize = True
        Me.lblmonto.ForeColor = System.Drawing.Color.Yellow
        Me.lblmonto.Location = New System.Drawing.Point(231, 84)
        Me.lblmonto.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblmonto.Name = "lblmonto"
        Me.lblmonto.Size = New System.Drawing.Size(58, 17)
        Me.lblmonto.TabIndex = 5
        Me.lblmonto.Text = "000:00"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(185, 207)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(165, 23)
        Me.TextBox1.TabIndex = 4
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.ForeColor = System.Drawing.Color.Red
        Me.RadioButton2.Location = New System.Drawing.Point(152, 158)
        Me.RadioButton2.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(195, 29)
        Me.RadioButton2.TabIndex = 3
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Tarjeta /Transfer"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.ForeColor = System.Drawing.Color.Red
        Me.RadioButton1.Location = New System.Drawing.Point(152, 129)
        Me.RadioButton1.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(172, 29)
        Me.RadioButton1.TabIndex = 2
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Pago Efectivo "
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(57, 84)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(155, 17)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Monto a Cobrar S/. :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(144, 22)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(293, 20)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Liquidación de Venta por Delivery"
        '
        'TabCobrarmesa
        '
        Me.TabCobrarmesa.BackColor = System.Drawing.Color.DarkRed
        Me.TabCobrarmesa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabCobrarmesa.Controls.Add(Me.Label16)
        Me.TabCobrarmesa.Controls.Add(Me.Label6)
        Me.TabCobrarmesa.Controls.Add(Me.chkDescuento)
        Me.TabCobrarmesa.Controls.Add(Me.grupoPago)
        Me.TabCobrarmesa.Controls.Add(Me.btncobrar)
        Me.TabCobrarmesa.Controls.Add(Me.GroupBox2)
        Me.TabCobrarmesa.Controls.Add(Me.lbltotalcob)
        Me.TabCobrarmesa.Controls.Add(Me.Label13)
        Me.TabCobrarmesa.Controls.Add(Me.Label14)
        Me.TabCobrarmesa.Controls.Add(Me.lblCliFact_id)
        Me.TabCobrarmesa.Location = New System.Drawing.Point(4, 26)
        Me.TabCobrarmesa.Margin = New System.Windows.Forms.Padding(4)
        Me.TabCobrarmesa.Name = "TabCobrarmesa"
        Me.TabCobrarmesa.Padding = New System.Windows.Forms.Padding(4)
        Me.TabCobrarmesa.Size = New System.Drawing.Size(799, 354)
        Me.TabCobrarmesa.TabIndex = 2
        Me.TabCobrarmesa.Text = "Cobrar Mesa"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Yellow
        Me.Label16.Location = New System.Drawing.Point(12, 49)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(179, 25)
        Me.Label16.TabIndex = 19
        Me.Label16.Text = "FORMA DE PAGO"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Yellow
        Me.Label6.Location = New System.Drawing.Point(519, 49)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(196, 25)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "TIPO DOCUMENTO"
        '
        'chkDescuento
        '
        Me.chkDescuento.AutoSize = True
        Me.chkDescuento.ForeColor = System.Drawing.Color.Yellow
        Me.chkDescuento.Location = New System.Drawing.Point(502, 308)
        Me.chkDescuento.Name = "chkDescuento"
        Me.chkDescuento.Size = New System.Drawing.Size(160, 21)
        Me.chkDescuento.TabIndex = 17
        Me.chkDescuento.Text = "Aplicar descuento"
        Me.chkDescuento.UseVisualStyleBackColor = True
        '
        'grupoPago
        '
        Me.grupoPago.Controls.Add(Me.optotrasformas)
        Me.grupoPago.Controls.Add(Me.grupootrasformas)
        Me.grupoPago.Controls.Add(Me.optRapid)
        Me.grupoPago.Controls.Add(Me.optpedidosya)
        Me.grupoPago.Controls.Add(Me.optmonedero)
        Me.grupoPago.Controls.Add(Me.opttarjetafact)
        Me.grupoPago.Controls.Add(Me.optefectivoFact)
        Me.grupoPago.Controls.Add(Me.txtnrooperacion)
        Me.grupoPago.Controls.Add(Me.Label15)
        Me.grupoPago.ForeColor = System.Drawing.Color.White
        Me.grupoPago.Location = New System.Drawing.Point(17, 69)
        Me.grupoPago.Name = "grupoPago"
        Me.grupoPago.Size = New System.Drawing.Size(410, 226)
        Me.grupoPago.TabIndex = 16
        Me.grupoPago.TabStop = False
        '
        'optotrasformas
        '
        Me.optotrasformas.AutoSize = True
        Me.optotrasformas.ForeColor = System.Drawing.Color.Yellow
        Me.optotrasformas.Location = New System.Drawing.Point(177, 41)
        Me.optotrasformas.Name = "optotrasformas"
        Me.optotrasformas.Size = New System.Drawing.Size(191, 21)
        Me.optotrasformas.TabIndex = 15
        Me.optotrasformas.TabStop = True
        Me.optotrasformas.Text = "Otras Formas de pago"
        Me.optotrasformas.UseVisualStyleBackColor = True
        '
        'grupootrasformas
        '
        Me.grupootrasformas.Controls.Add(Me.Label21)
        Me.grupootrasformas.Controls.Add(Me.Label17)
        Me.grupootrasformas.Controls.Add(Me.txtmonto2)
        Me.grupootrasformas.Controls.Add(Me.txtmonto1)
        Me.grupootrasformas.Controls.Add(Me.cboof2)
        Me.grupootrasformas.Controls.Add(Me.cboof1)
        Me.grupootrasformas.Location = New System.Drawing.Point(177, 57)
        Me.grupootrasformas.Name = "grupootrasformas"
        Me.grupootrasformas.Size = New System.Drawing.Size(215, 126)
        Me.grupootrasformas.TabIndex = 14
        Me.grupootrasformas.TabStop = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(130, 28)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(52, 17)
        Me.Label21.TabIndex = 18
        Me.Label21.Text = "Monto"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 28)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(95, 17)
        Me.Label17.TabIndex = 17
        Me.Label17.Text = "Forma Pago"
        '
        'txtmonto2
        '
        Me.txtmonto2.Location = New System.Drawing.Point(133, 81)
        Me.txtmonto2.Name = "txtmonto2"
        Me.txtmonto2.Size = New System.Drawing.Size(73, 23)
        Me.txtmonto2.TabIndex = 16
        '
        'txtmonto1
        '
        Me.txtmonto1.Location = New System.Drawing.Point(133, 50)
        Me.txtmonto1.Name = "txtmonto1"
        Me.txtmonto1.Size = New System.Drawing.Size(73, 23)
        Me.txtmonto1.TabIndex = 15
        '
        'cboof2
        '
        Me.cboof2.FormattingEnabled = True
        Me.cboof2.Location = New System.Drawing.Point(6, 79)
        Me.cboof2.Name = "cboof2"
        Me.cboof2.Size = New System.Drawing.Size(121, 25)
        Me.cboof2.TabIndex = 14
        '
        'cboof1
        '
        Me.cboof1.FormattingEnabled = True
        Me.cboof1.Location = New System.Drawing.Point(6, 48)
        Me.cboof1.Name = "cboof1"
        Me.cboof1.Size = New System.Drawing.Size(121, 25)
        Me.cboof1.TabIndex = 13
        '
        'optRapid
        '
        Me.optRapid.AutoSize = True
        Me.optRapid.Location = New System.Drawing.Point(8, 172)
        Me.optRapid.Name = "optRapid"
        Me.optRapid.Size = New System.Drawing.Size(134, 21)
        Me.optRapid.TabIndex = 12
        Me.optRapid.TabStop = True
        Me.optRapid.Text = "Pedidos Rapid"
        Me.optRapid.UseVisualStyleBackColor = True
        '
        'optpedidosya
        '
        Me.optpedidosya.AutoSize = True
        Me.optpedidosya.Location = New System.Drawing.Point(8, 136)
        Me.optpedidosya.Name = "optpedidosya"
        Me.optpedidosya.Size = New System.Drawing.Size(112, 21)
        Me.optpedidosya.TabIndex = 11
        Me.optpedidosya.TabStop = True
        Me.optpedidosya.Text = "Pedidos YA"
        Me.optpedidosya.UseVisualStyleBackColor = True
        '
        'optmonedero
        '
        Me.optmonedero.AutoSize = True
        Me.optmonedero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optmonedero.ForeColor = System.Drawing.Color.Yellow
        Me.optmonedero.Location = New System.Drawing.Point(8, 105)
        Me.optmonedero.Name = "optmonedero"
        Me.optmonedero.Size = New System.Drawing.Size(163, 21)
        Me.optmonedero.TabIndex = 1
        Me.optmonedero.Text = "Billetera Yape/Plin"
        Me.optmonedero.UseVisualStyleBackColor = True
        '
        'opttarjetafact
        '
        Me.opttarjetafact.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opttarjetafact.ForeColor = System.Drawing.Color.Yellow
        Me.opttarjetafact.Location = New System.Drawing.Point(7, 52)
        Me.opttarjetafact.Margin = New System.Windows.Forms.Padding(4)
        Me.opttarjetafact.Name = "opttarjetafact"
        Me.opttarjetafact.Size = New System.Drawing.Size(172, 46)
        Me.opttarjetafact.TabIndex = 10
        Me.opttarjetafact.Text = "Tarjeta (Visa, Master,QR)"
        Me.opttarjetafact.UseVisualStyleBackColor = True
        '
        'optefectivoFact
        '
        Me.optefectivoFact.AutoSize = True
        Me.optefectivoFact.Checked = True
        Me.optefectivoFact.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optefectivoFact.ForeColor = System.Drawing.Color.Yellow
        Me.optefectivoFact.Location = New System.Drawing.Point(7, 23)
        Me.optefectivoFact.Margin = New System.Windows.Forms.Padding(4)
        Me.optefectivoFact.Name = "optefectivoFact"
        Me.optefectivoFact.Size = New System.Drawing.Size(134, 21)
        Me.optefectivoFact.TabIndex = 9
        Me.optefectivoFact.TabStop = True
        Me.optefectivoFact.Text = "Pago Efectivo "
        Me.optefectivoFact.UseVisualStyleBackColor = True
        '
        'txtnrooperacion
        '
        Me.txtnrooperacion.Location = New System.Drawing.Point(177, 196)
        Me.txtnrooperacion.Margin = New System.Windows.Forms.Padding(4)
        Me.txtnrooperacion.Name = "txtnrooperacion"
        Me.txtnrooperacion.Size = New System.Drawing.Size(215, 23)
        Me.txtnrooperacion.TabIndex = 11
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Yellow
        Me.Label15.Location = New System.Drawing.Point(7, 199)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(128, 17)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "Nro. Opereación"
        '
        'btncobrar
        '
        Me.btncobrar.Location = New System.Drawing.Point(677, 297)
        Me.btncobrar.Margin = New System.Windows.Forms.Padding(4)
        Me.btncobrar.Name = "btncobrar"
        Me.btncobrar.Size = New System.Drawing.Size(113, 47)
        Me.btncobrar.TabIndex = 14
        Me.btncobrar.Text = "Cobrar"
        Me.btncobrar.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lbltipodoc)
        Me.GroupBox2.Controls.Add(Me.Lblmailfact)
        Me.GroupBox2.Controls.Add(Me.Lbldirfact)
        Me.GroupBox2.Controls.Add(Me.lblClifact)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.txtDocumento)
        Me.GroupBox2.Controls.Add(Me.optFactura)
        Me.GroupBox2.Controls.Add(Me.optBoleta)
        Me.GroupBox2.Controls.Add(Me.lblNrodocFact)
        Me.GroupBox2.Controls.Add(Me.lblSerieFact)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Location = New System.Drawing.Point(438, 67)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(352, 225)
        Me.GroupBox2.TabIndex = 13
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Facturación"
        '
        'lbltipodoc
        '
        Me.lbltipodoc.Location = New System.Drawing.Point(132, 59)
        Me.lbltipodoc.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbltipodoc.Name = "lbltipodoc"
        Me.lbltipodoc.Size = New System.Drawing.Size(191, 17)
        Me.lbltipodoc.TabIndex = 14
        Me.lbltipodoc.Text = "xxxx"
        '
        'Lblmailfact
        '
        Me.Lblmailfact.AutoSize = True
        Me.Lblmailfact.Location = New System.Drawing.Point(16, 194)
        Me.Lblmailfact.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Lblmailfact.Name = "Lblmailfact"
        Me.Lblmailfact.Size = New System.Drawing.Size(47, 17)
        Me.Lblmailfact.TabIndex = 13
        Me.Lblmailfact.Text = "Email"
        '
        'Lbldirfact
        '
        Me.Lbldirfact.AutoSize = True
        Me.Lbldirfact.Location = New System.Drawing.Point(18, 165)
        Me.Lbldirfact.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Lbldirfact.Name = "Lbldirfact"
        Me.Lbldirfact.Size = New System.Drawing.Size(29, 17)
        Me.Lbldirfact.TabIndex = 12
        Me.Lbldirfact.Text = "Dir"
        '
        'lblClifact
        '
        Me.lblClifact.AutoSize = True
        Me.lblClifact.Location = New System.Drawing.Point(18, 139)
        Me.lblClifact.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblClifact.Name = "lblClifact"
        Me.lblClifact.Size = New System.Drawing.Size(26, 17)
        Me.lblClifact.TabIndex = 12
        Me.lblClifact.Text = "Cli"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(15, 103)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(98, 17)
        Me.Label20.TabIndex = 11
        Me.Label20.Text = "Nro DNI/Ruc"
        '
        'txtDocumento
        '
        Me.txtDocumento.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDocumento.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDocumento.Location = New System.Drawing.Point(135, 97)
        Me.txtDocumento.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDocumento.Name = "txtDocumento"
        Me.txtDocumento.Size = New System.Drawing.Size(189, 23)
        Me.txtDocumento.TabIndex = 10
        '
        'optFactura
        '
        Me.optFactura.AutoSize = True
        Me.optFactura.ForeColor = System.Drawing.Color.White
        Me.optFactura.Location = New System.Drawing.Point(19, 76)
        Me.optFactura.Margin = New System.Windows.Forms.Padding(4)
        Me.optFactura.Name = "optFactura"
        Me.optFactura.Size = New System.Drawing.Size(84, 21)
        Me.optFactura.TabIndex = 9
        Me.optFactura.Text = "Factura"
        Me.optFactura.UseVisualStyleBackColor = True
        '
        'optBoleta
        '
        Me.optBoleta.AutoSize = True
        Me.optBoleta.ForeColor = System.Drawing.Color.White
        Me.optBoleta.Location = New System.Drawing.Point(19, 52)
        Me.optBoleta.Margin = New System.Windows.Forms.Padding(4)
        Me.optBoleta.Name = "optBoleta"
        Me.optBoleta.Size = New System.Drawing.Size(75, 21)
        Me.optBoleta.TabIndex = 8
        Me.optBoleta.Text = "Boleta"
        Me.optBoleta.UseVisualStyleBackColor = True
        '
        'lblNrodocFact
        '
        Me.lblNrodocFact.AutoSize = True
        Me.lblNrodocFact.Location = New System.Drawing.Point(268, 24)
        Me.lblNrodocFact.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNrodocFact.Name = "lblNrodocFact"
        Me.lblNrodocFact.Size = New System.Drawing.Size(53, 17)
        Me.lblNrodocFact.TabIndex = 7
        Me.lblNrodocFact.Text = "00000"
        '
        'lblSerieFact
        '
        Me.lblSerieFact.AutoSize = True
        Me.lblSerieFact.Location = New System.Drawing.Point(75, 24)
        Me.lblSerieFact.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSerieFact.Name = "lblSerieFact"
        Me.lblSerieFact.Size = New System.Drawing.Size(45, 17)
        Me.lblSerieFact.TabIndex = 6
        Me.lblSerieFact.Text = "P001"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(155, 24)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(82, 17)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = "Nro. Doc :"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(8, 24)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(56, 17)
        Me.Label19.TabIndex = 4
        Me.Label19.Text = "Serie :"
        '
        'lbltotalcob
        '
        Me.lbltotalcob.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltotalcob.ForeColor = System.Drawing.Color.Yellow
        Me.lbltotalcob.Location = New System.Drawing.Point(594, 3)
        Me.lbltotalcob.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbltotalcob.Name = "lbltotalcob"
        Me.lbltotalcob.Size = New System.Drawing.Size(165, 33)
        Me.lbltotalcob.TabIndex = 8
        Me.lbltotalcob.Text = "000:00"
        Me.lbltotalcob.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(499, 10)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(87, 17)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "Monto S/. :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(90, 8)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(365, 29)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "FACTURACION DE SERVICIO"
        '
        'lblCliFact_id
        '
        Me.lblCliFact_id.AutoSize = True
        Me.lblCliFact_id.Location = New System.Drawing.Point(447, 309)
        Me.lblCliFact_id.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCliFact_id.Name = "lblCliFact_id"
        Me.lblCliFact_id.Size = New System.Drawing.Size(48, 17)
        Me.lblCliFact_id.TabIndex = 15
        Me.lblCliFact_id.Text = "Cli_id"
        '
        'lbl_ped_id
        '
        Me.lbl_ped_id.AutoSize = True
        Me.lbl_ped_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.World, CType(0, Byte))
        Me.lbl_ped_id.ForeColor = System.Drawing.Color.Yellow
        Me.lbl_ped_id.Location = New System.Drawing.Point(813, 74)
        Me.lbl_ped_id.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_ped_id.Name = "lbl_ped_id"
        Me.lbl_ped_id.Size = New System.Drawing.Size(55, 16)
        Me.lbl_ped_id.TabIndex = 26
        Me.lbl_ped_id.Text = "000000"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(709, 74)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(93, 18)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "Pedido Nº :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Yellow
        Me.Label1.Location = New System.Drawing.Point(9, 11)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(783, 29)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "OPCIONES DE PEDIDO /DESPACHO / LIQUIDACION/COBRANZA"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button1.Location = New System.Drawing.Point(20, 349)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(152, 55)
        Me.Button1.TabIndex = 28
        Me.Button1.Text = "Anular Pedido"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lblcliente
        '
        Me.lblcliente.BackColor = System.Drawing.Color.Maroon
        Me.lblcliente.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblcliente.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblcliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcliente.ForeColor = System.Drawing.Color.Yellow
        Me.lblcliente.Location = New System.Drawing.Point(349, 42)
        Me.lblcliente.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblcliente.Name = "lblcliente"
        Me.lblcliente.Size = New System.Drawing.Size(314, 30)
        Me.lblcliente.TabIndex = 29
        Me.lblcliente.Text = "&Cliente"
        Me.lblcliente.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgSunat
        '
        Me.dgSunat.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgSunat.Location = New System.Drawing.Point(1011, 206)
        Me.dgSunat.Margin = New System.Windows.Forms.Padding(4)
        Me.dgSunat.Name = "dgSunat"
        Me.dgSunat.RowHeadersWidth = 51
        Me.dgSunat.Size = New System.Drawing.Size(136, 57)
        Me.dgSunat.TabIndex = 30
        '
        'dgsunatitems
        '
        Me.dgsunatitems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgsunatitems.Location = New System.Drawing.Point(1005, 369)
        Me.dgsunatitems.Margin = New System.Windows.Forms.Padding(4)
        Me.dgsunatitems.Name = "dgsunatitems"
        Me.dgsunatitems.RowHeadersWidth = 51
        Me.dgsunatitems.Size = New System.Drawing.Size(96, 32)
        Me.dgsunatitems.TabIndex = 31
        '
        'imgQR
        '
        Me.imgQR.Location = New System.Drawing.Point(1004, 261)
        Me.imgQR.Margin = New System.Windows.Forms.Padding(4)
        Me.imgQR.Name = "imgQR"
        Me.imgQR.Size = New System.Drawing.Size(227, 169)
        Me.imgQR.TabIndex = 87
        Me.imgQR.TabStop = False
        '
        'lblhash
        '
        Me.lblhash.AutoSize = True
        Me.lblhash.Location = New System.Drawing.Point(16, 412)
        Me.lblhash.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblhash.Name = "lblhash"
        Me.lblhash.Size = New System.Drawing.Size(39, 16)
        Me.lblhash.TabIndex = 88
        Me.lblhash.Text = "Hash"
        '
        'lblOrden
        '
        Me.lblOrden.BackColor = System.Drawing.Color.Maroon
        Me.lblOrden.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOrden.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblOrden.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrden.ForeColor = System.Drawing.Color.White
        Me.lblOrden.Location = New System.Drawing.Point(176, 42)
        Me.lblOrden.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOrden.Name = "lblOrden"
        Me.lblOrden.Size = New System.Drawing.Size(175, 30)
        Me.lblOrden.TabIndex = 89
        Me.lblOrden.Text = "000"
        Me.lblOrden.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmopcionesPedido
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(996, 648)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblOrden)
        Me.Controls.Add(Me.lblhash)
        Me.Controls.Add(Me.imgQR)
        Me.Controls.Add(Me.dgsunatitems)
        Me.Controls.Add(Me.dgSunat)
        Me.Controls.Add(Me.btnregresar)
        Me.Controls.Add(Me.lblcliente)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_ped_id)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btncobrarmesa)
        Me.Controls.Add(Me.btnliquidar)
        Me.Controls.Add(Me.btndespacho)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmopcionesPedido"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.TabControl1.ResumeLayout(False)
        Me.TabDespacho.ResumeLayout(False)
        Me.TabDespacho.PerformLayout()
        Me.TabLiquidacion.ResumeLayout(False)
        Me.TabLiquidacion.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabCobrarmesa.ResumeLayout(False)
        Me.TabCobrarmesa.PerformLayout()
        Me.grupoPago.ResumeLayout(False)
        Me.grupoPago.PerformLayout()
        Me.grupootrasformas.ResumeLayout(False)
        Me.grupootrasformas.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.dgSunat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgsunatitems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btndespacho As Button
    Friend WithEvents btnliquidar As Button
    Friend WithEvents btncobrarmesa As Button
    Friend WithEvents btnregresar As Button
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabDespacho As TabPage
    Friend WithEvents TabLiquidacion As TabPage
    Friend WithEvents TabCobrarmesa As TabPage
    Friend WithEvents btnconfirmardespacho As Button
    Friend WithEvents lblhora As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents cboempleado As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents lbl_ped_id As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents btncobrardelivery As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents lblmonto As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents lblcliente As Label
    Friend WithEvents btncobrar As Button
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents lblNrodocFact As Label
    Friend WithEvents lblSerieFact As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents txtnrooperacion As TextBox
    Friend WithEvents opttarjetafact As RadioButton
    Friend WithEvents optefectivoFact As RadioButton
    Friend WithEvents lbltotalcob As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents lbltotal As Label
    Friend WithEvents lbldir As Label
    Friend WithEvents lblref As Label
    Friend WithEvents lblpagacon As Label
    Friend WithEvents lblTelefono As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents txtDocumento As TextBox
    Friend WithEvents optFactura As RadioButton
    Friend WithEvents optBoleta As RadioButton
    Friend WithEvents Lblmailfact As Label
    Friend WithEvents lblClifact As Label
    Friend WithEvents Lbldirfact As Label
    Friend WithEvents lblCliFact_id As Label
    Friend WithEvents dgSunat As DataGridView
    Friend WithEvents dgsunatitems As DataGridView
    Friend WithEvents lbltipodoc As Label
    Friend WithEvents imgQR As PictureBox
    Friend WithEvents lblhash As Label
    Friend WithEvents lblOrden As Label
    Friend WithEvents grupoPago As GroupBox
    Friend WithEvents chkDescuento As CheckBox
    Friend WithEvents optmonedero As RadioButton
    Friend WithEvents Label16 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents grupootrasformas As GroupBox
    Friend WithEvents optotrasformas As RadioButton
    Friend WithEvents txtmonto2 As TextBox
    Friend WithEvents txtmonto1 As TextBox
    Friend WithEvents cboof2 As ComboBox
    Friend WithEvents cboof1 As ComboBox
    Friend WithEvents optRapid As RadioButton
    Friend WithEvents optpedidosya As RadioButton
    Friend WithEvents Label21 As Label
    Friend WithEvents Label17 As Label
End Class
