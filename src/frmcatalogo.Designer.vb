<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmCatalogo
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.BtnWeb = New System.Windows.Forms.Button()
        Me.btncerrar = New System.Windows.Forms.Button()
        Me.btnmodificar = New System.Windows.Forms.Button()
        Me.btnguardar = New System.Windows.Forms.Button()
        Me.btnnuevo = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cboestado = New System.Windows.Forms.ComboBox()
        Me.cboarea = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtdescto = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtprecio = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbounidad = New System.Windows.Forms.ComboBox()
        Me.cbofamilia = New System.Windows.Forms.ComboBox()
        Me.Txtdescripcion = New System.Windows.Forms.TextBox()
        Me.txtnombre = New System.Windows.Forms.TextBox()
        Me.txtcodigo = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.labelunidad = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.datareceta = New System.Windows.Forms.DataGridView()
        Me.rec_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreInsumo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnidadMed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chkOmitirmesa = New System.Windows.Forms.CheckBox()
        Me.btnnuevoinsumo = New System.Windows.Forms.Button()
        Me.btnagregarinsumo = New System.Windows.Forms.Button()
        Me.btnInsumos = New System.Windows.Forms.Button()
        Me.cboproductos = New System.Windows.Forms.ComboBox()
        Me.txtcantidad = New System.Windows.Forms.TextBox()
        Me.lblrec_id = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.btnvertodos = New System.Windows.Forms.Button()
        Me.btnquitar = New System.Windows.Forms.Button()
        Me.DGVPrecios = New System.Windows.Forms.DataGridView()
        Me.prec_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreLoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codigopre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Producto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.precioprod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnlimpiar = New System.Windows.Forms.Button()
        Me.btnagregar = New System.Windows.Forms.Button()
        Me.lblprec_id = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtprecioventa = New System.Windows.Forms.TextBox()
        Me.cboLocal = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkverinactivos = New System.Windows.Forms.CheckBox()
        Me.txtdato = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dgvDatos = New System.Windows.Forms.DataGridView()
        Me.catid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nomproducto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Familia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Areap = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblid = New System.Windows.Forms.Label()
        Me.lblproducto = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.datareceta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.DGVPrecios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgvDatos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(3, 2)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1201, 295)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Green
        Me.TabPage1.Controls.Add(Me.BtnWeb)
        Me.TabPage1.Controls.Add(Me.btncerrar)
        Me.TabPage1.Controls.Add(Me.btnmodificar)
        Me.TabPage1.Controls.Add(Me.btnguardar)
        Me.TabPage1.Controls.Add(Me.btnnuevo)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.ForeColor = System.Drawing.Color.White
        Me.TabPage1.Location = New System.Drawing.Point(4, 26)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(1193, 265)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Catalogo"
        '
        'BtnWeb
        '
        Me.BtnWeb.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BtnWeb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnWeb.Location = New System.Drawing.Point(1044, 206)
        Me.BtnWeb.Name = "BtnWeb"
        Me.BtnWeb.Size = New System.Drawing.Size(114, 49)
        Me.BtnWeb.TabIndex = 8
        Me.BtnWeb.Text = "Sincronizar Web"
        Me.BtnWeb.UseVisualStyleBackColor = False
        '
        'btncerrar
        '
        Me.btncerrar.BackColor = System.Drawing.Color.Yellow
        Me.btncerrar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btncerrar.Location = New System.Drawing.Point(1044, 165)
        Me.btncerrar.Margin = New System.Windows.Forms.Padding(4)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(100, 34)
        Me.btncerrar.TabIndex = 7
        Me.btncerrar.Text = "Cerrar"
        Me.btncerrar.UseVisualStyleBackColor = False
        '
        'btnmodificar
        '
        Me.btnmodificar.BackColor = System.Drawing.Color.Yellow
        Me.btnmodificar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnmodificar.Location = New System.Drawing.Point(1044, 110)
        Me.btnmodificar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnmodificar.Name = "btnmodificar"
        Me.btnmodificar.Size = New System.Drawing.Size(100, 36)
        Me.btnmodificar.TabIndex = 4
        Me.btnmodificar.Text = "Modificar"
        Me.btnmodificar.UseVisualStyleBackColor = False
        '
        'btnguardar
        '
        Me.btnguardar.BackColor = System.Drawing.Color.Yellow
        Me.btnguardar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnguardar.Location = New System.Drawing.Point(1044, 62)
        Me.btnguardar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnguardar.Name = "btnguardar"
        Me.btnguardar.Size = New System.Drawing.Size(100, 41)
        Me.btnguardar.TabIndex = 3
        Me.btnguardar.Text = "Guardar"
        Me.btnguardar.UseVisualStyleBackColor = False
        '
        'btnnuevo
        '
        Me.btnnuevo.BackColor = System.Drawing.Color.Yellow
        Me.btnnuevo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnnuevo.Location = New System.Drawing.Point(1044, 20)
        Me.btnnuevo.Margin = New System.Windows.Forms.Padding(4)
        Me.btnnuevo.Name = "btnnuevo"
        Me.btnnuevo.Size = New System.Drawing.Size(100, 34)
        Me.btnnuevo.TabIndex = 2
        Me.btnnuevo.Text = "Nuevo"
        Me.btnnuevo.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboestado)
        Me.GroupBox1.Controls.Add(Me.cboarea)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.cbounidad)
        Me.GroupBox1.Controls.Add(Me.cbofamilia)
        Me.GroupBox1.Controls.Add(Me.Txtdescripcion)
        Me.GroupBox1.Controls.Add(Me.txtnombre)
        Me.GroupBox1.Controls.Add(Me.txtcodigo)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.labelunidad)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(9, 8)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(980, 224)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Datos del Plato"
        '
        'cboestado
        '
        Me.cboestado.FormattingEnabled = True
        Me.cboestado.Items.AddRange(New Object() {"Activo", "Inactivo"})
        Me.cboestado.Location = New System.Drawing.Point(811, 193)
        Me.cboestado.Margin = New System.Windows.Forms.Padding(4)
        Me.cboestado.Name = "cboestado"
        Me.cboestado.Size = New System.Drawing.Size(160, 25)
        Me.cboestado.TabIndex = 9
        '
        'cboarea
        '
        Me.cboarea.FormattingEnabled = True
        Me.cboarea.Items.AddRange(New Object() {"ALMACEN", "BAR", "COCINA", "HORNO", "HORNO+COCINA"})
        Me.cboarea.Location = New System.Drawing.Point(116, 188)
        Me.cboarea.Margin = New System.Windows.Forms.Padding(4)
        Me.cboarea.Name = "cboarea"
        Me.cboarea.Size = New System.Drawing.Size(280, 25)
        Me.cboarea.TabIndex = 6
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtdescto)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtprecio)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Location = New System.Drawing.Point(705, 111)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(267, 76)
        Me.GroupBox2.TabIndex = 13
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Precio Estandrar"
        '
        'txtdescto
        '
        Me.txtdescto.Location = New System.Drawing.Point(128, 48)
        Me.txtdescto.Margin = New System.Windows.Forms.Padding(4)
        Me.txtdescto.Name = "txtdescto"
        Me.txtdescto.Size = New System.Drawing.Size(69, 23)
        Me.txtdescto.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 27)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 17)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Precio Ref:"
        '
        'txtprecio
        '
        Me.txtprecio.Location = New System.Drawing.Point(8, 48)
        Me.txtprecio.Margin = New System.Windows.Forms.Padding(4)
        Me.txtprecio.Name = "txtprecio"
        Me.txtprecio.ReadOnly = True
        Me.txtprecio.Size = New System.Drawing.Size(81, 23)
        Me.txtprecio.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(124, 27)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(73, 17)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Desto %:"
        '
        'cbounidad
        '
        Me.cbounidad.FormattingEnabled = True
        Me.cbounidad.Location = New System.Drawing.Point(116, 149)
        Me.cbounidad.Margin = New System.Windows.Forms.Padding(4)
        Me.cbounidad.Name = "cbounidad"
        Me.cbounidad.Size = New System.Drawing.Size(280, 25)
        Me.cbounidad.TabIndex = 5
        '
        'cbofamilia
        '
        Me.cbofamilia.FormattingEnabled = True
        Me.cbofamilia.Location = New System.Drawing.Point(116, 115)
        Me.cbofamilia.Margin = New System.Windows.Forms.Padding(4)
        Me.cbofamilia.Name = "cbofamilia"
        Me.cbofamilia.Size = New System.Drawing.Size(280, 25)
        Me.cbofamilia.TabIndex = 4
        '
        'Txtdescripcion
        '
        Me.Txtdescripcion.Location = New System.Drawing.Point(116, 85)
        Me.Txtdescripcion.Margin = New System.Windows.Forms.Padding(4)
        Me.Txtdescripcion.Name = "Txtdescripcion"
        Me.Txtdescripcion.Size = New System.Drawing.Size(855, 23)
        Me.Txtdescripcion.TabIndex = 3
        '
        'txtnombre
        '
        Me.txtnombre.Location = New System.Drawing.Point(116, 58)
        Me.txtnombre.Margin = New System.Windows.Forms.Padding(4)
        Me.txtnombre.Name = "txtnombre"
        Me.txtnombre.Size = New System.Drawing.Size(280, 23)
        Me.txtnombre.TabIndex = 2
        '
        'txtcodigo
        '
        Me.txtcodigo.Location = New System.Drawing.Point(116, 30)
        Me.txtcodigo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtcodigo.Name = "txtcodigo"
        Me.txtcodigo.Size = New System.Drawing.Size(159, 23)
        Me.txtcodigo.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(730, 197)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(68, 17)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Estado :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(21, 191)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(91, 17)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Area Prod :"
        '
        'labelunidad
        '
        Me.labelunidad.AutoSize = True
        Me.labelunidad.Location = New System.Drawing.Point(1, 153)
        Me.labelunidad.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labelunidad.Name = "labelunidad"
        Me.labelunidad.Size = New System.Drawing.Size(108, 17)
        Me.labelunidad.TabIndex = 3
        Me.labelunidad.Text = "Unid Medida :"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(10, 88)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(103, 17)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "Descripción :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(39, 119)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 17)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Familia  :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(43, 32)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Codigo : "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(39, 62)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nombre :"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.datareceta)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 26)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(1193, 265)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Receta"
        '
        'datareceta
        '
        Me.datareceta.AllowUserToAddRows = False
        Me.datareceta.AllowUserToDeleteRows = False
        Me.datareceta.AllowUserToOrderColumns = True
        Me.datareceta.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.datareceta.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.rec_id, Me.NombreInsumo, Me.Cantidad, Me.UnidadMed})
        Me.datareceta.Location = New System.Drawing.Point(563, 24)
        Me.datareceta.Name = "datareceta"
        Me.datareceta.ReadOnly = True
        Me.datareceta.RowHeadersVisible = False
        Me.datareceta.RowHeadersWidth = 51
        Me.datareceta.RowTemplate.Height = 24
        Me.datareceta.Size = New System.Drawing.Size(623, 183)
        Me.datareceta.TabIndex = 1
        '
        'rec_id
        '
        Me.rec_id.DataPropertyName = "rec_id"
        Me.rec_id.HeaderText = "rec_id"
        Me.rec_id.MinimumWidth = 2
        Me.rec_id.Name = "rec_id"
        Me.rec_id.ReadOnly = True
        Me.rec_id.Width = 2
        '
        'NombreInsumo
        '
        Me.NombreInsumo.DataPropertyName = "insumo"
        Me.NombreInsumo.HeaderText = "Mombre de insumo"
        Me.NombreInsumo.MinimumWidth = 6
        Me.NombreInsumo.Name = "NombreInsumo"
        Me.NombreInsumo.ReadOnly = True
        Me.NombreInsumo.Width = 250
        '
        'Cantidad
        '
        Me.Cantidad.DataPropertyName = "cantidad"
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.MinimumWidth = 6
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        Me.Cantidad.Width = 80
        '
        'UnidadMed
        '
        Me.UnidadMed.DataPropertyName = "unidad"
        Me.UnidadMed.HeaderText = "UnidMedida"
        Me.UnidadMed.MinimumWidth = 6
        Me.UnidadMed.Name = "UnidadMed"
        Me.UnidadMed.ReadOnly = True
        Me.UnidadMed.Width = 125
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkOmitirmesa)
        Me.GroupBox4.Controls.Add(Me.btnnuevoinsumo)
        Me.GroupBox4.Controls.Add(Me.btnagregarinsumo)
        Me.GroupBox4.Controls.Add(Me.btnInsumos)
        Me.GroupBox4.Controls.Add(Me.cboproductos)
        Me.GroupBox4.Controls.Add(Me.txtcantidad)
        Me.GroupBox4.Controls.Add(Me.lblrec_id)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Location = New System.Drawing.Point(7, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(550, 220)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Agregar Insumos de Receta"
        '
        'chkOmitirmesa
        '
        Me.chkOmitirmesa.AutoSize = True
        Me.chkOmitirmesa.Location = New System.Drawing.Point(271, 113)
        Me.chkOmitirmesa.Name = "chkOmitirmesa"
        Me.chkOmitirmesa.Size = New System.Drawing.Size(154, 21)
        Me.chkOmitirmesa.TabIndex = 10
        Me.chkOmitirmesa.Text = "Omitir para Mesa"
        Me.chkOmitirmesa.UseVisualStyleBackColor = True
        '
        'btnnuevoinsumo
        '
        Me.btnnuevoinsumo.BackColor = System.Drawing.Color.Maroon
        Me.btnnuevoinsumo.ForeColor = System.Drawing.Color.White
        Me.btnnuevoinsumo.Location = New System.Drawing.Point(6, 181)
        Me.btnnuevoinsumo.Name = "btnnuevoinsumo"
        Me.btnnuevoinsumo.Size = New System.Drawing.Size(94, 33)
        Me.btnnuevoinsumo.TabIndex = 9
        Me.btnnuevoinsumo.Text = "Nuevo"
        Me.btnnuevoinsumo.UseVisualStyleBackColor = False
        '
        'btnagregarinsumo
        '
        Me.btnagregarinsumo.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnagregarinsumo.ForeColor = System.Drawing.Color.White
        Me.btnagregarinsumo.Location = New System.Drawing.Point(449, 179)
        Me.btnagregarinsumo.Name = "btnagregarinsumo"
        Me.btnagregarinsumo.Size = New System.Drawing.Size(95, 35)
        Me.btnagregarinsumo.TabIndex = 8
        Me.btnagregarinsumo.Text = "Agregar>>"
        Me.btnagregarinsumo.UseVisualStyleBackColor = False
        '
        'btnInsumos
        '
        Me.btnInsumos.Location = New System.Drawing.Point(480, 73)
        Me.btnInsumos.Name = "btnInsumos"
        Me.btnInsumos.Size = New System.Drawing.Size(34, 23)
        Me.btnInsumos.TabIndex = 7
        Me.btnInsumos.Text = "..."
        Me.btnInsumos.UseVisualStyleBackColor = True
        '
        'cboproductos
        '
        Me.cboproductos.FormattingEnabled = True
        Me.cboproductos.Location = New System.Drawing.Point(155, 73)
        Me.cboproductos.Name = "cboproductos"
        Me.cboproductos.Size = New System.Drawing.Size(318, 25)
        Me.cboproductos.TabIndex = 6
        '
        'txtcantidad
        '
        Me.txtcantidad.Location = New System.Drawing.Point(155, 111)
        Me.txtcantidad.Name = "txtcantidad"
        Me.txtcantidad.Size = New System.Drawing.Size(100, 23)
        Me.txtcantidad.TabIndex = 5
        '
        'lblrec_id
        '
        Me.lblrec_id.AutoSize = True
        Me.lblrec_id.Location = New System.Drawing.Point(152, 35)
        Me.lblrec_id.Name = "lblrec_id"
        Me.lblrec_id.Size = New System.Drawing.Size(44, 17)
        Me.lblrec_id.TabIndex = 4
        Me.lblrec_id.Text = "0000"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 111)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(138, 17)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "Cantidad Insumo :"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 76)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(153, 17)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Nombre de Insumo :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 35)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(147, 17)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Codigo de Insumo :"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Goldenrod
        Me.TabPage3.Controls.Add(Me.btnvertodos)
        Me.TabPage3.Controls.Add(Me.btnquitar)
        Me.TabPage3.Controls.Add(Me.DGVPrecios)
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 26)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Size = New System.Drawing.Size(1193, 265)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Precios-Local"
        '
        'btnvertodos
        '
        Me.btnvertodos.BackColor = System.Drawing.Color.Maroon
        Me.btnvertodos.ForeColor = System.Drawing.Color.Yellow
        Me.btnvertodos.Location = New System.Drawing.Point(922, 230)
        Me.btnvertodos.Margin = New System.Windows.Forms.Padding(4)
        Me.btnvertodos.Name = "btnvertodos"
        Me.btnvertodos.Size = New System.Drawing.Size(100, 32)
        Me.btnvertodos.TabIndex = 8
        Me.btnvertodos.Text = "Ver todos"
        Me.btnvertodos.UseVisualStyleBackColor = False
        '
        'btnquitar
        '
        Me.btnquitar.BackColor = System.Drawing.Color.Red
        Me.btnquitar.ForeColor = System.Drawing.Color.White
        Me.btnquitar.Location = New System.Drawing.Point(900, 47)
        Me.btnquitar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnquitar.Name = "btnquitar"
        Me.btnquitar.Size = New System.Drawing.Size(88, 27)
        Me.btnquitar.TabIndex = 3
        Me.btnquitar.Text = "Quitar>>"
        Me.btnquitar.UseVisualStyleBackColor = False
        '
        'DGVPrecios
        '
        Me.DGVPrecios.AllowUserToAddRows = False
        Me.DGVPrecios.AllowUserToDeleteRows = False
        Me.DGVPrecios.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVPrecios.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.prec_id, Me.NombreLoc, Me.codigopre, Me.Producto, Me.precioprod})
        Me.DGVPrecios.Location = New System.Drawing.Point(332, 46)
        Me.DGVPrecios.Margin = New System.Windows.Forms.Padding(4)
        Me.DGVPrecios.Name = "DGVPrecios"
        Me.DGVPrecios.ReadOnly = True
        Me.DGVPrecios.RowHeadersVisible = False
        Me.DGVPrecios.RowHeadersWidth = 51
        Me.DGVPrecios.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVPrecios.Size = New System.Drawing.Size(690, 168)
        Me.DGVPrecios.TabIndex = 1
        '
        'prec_id
        '
        Me.prec_id.DataPropertyName = "prec_id"
        Me.prec_id.HeaderText = "Prec_id"
        Me.prec_id.MinimumWidth = 2
        Me.prec_id.Name = "prec_id"
        Me.prec_id.ReadOnly = True
        Me.prec_id.Width = 2
        '
        'NombreLoc
        '
        Me.NombreLoc.DataPropertyName = "nombrelocal"
        Me.NombreLoc.HeaderText = "Nombre Local"
        Me.NombreLoc.MinimumWidth = 6
        Me.NombreLoc.Name = "NombreLoc"
        Me.NombreLoc.ReadOnly = True
        Me.NombreLoc.Width = 140
        '
        'codigopre
        '
        Me.codigopre.DataPropertyName = "codigo"
        Me.codigopre.HeaderText = "Codigo"
        Me.codigopre.MinimumWidth = 6
        Me.codigopre.Name = "codigopre"
        Me.codigopre.ReadOnly = True
        Me.codigopre.Width = 60
        '
        'Producto
        '
        Me.Producto.DataPropertyName = "producto"
        Me.Producto.HeaderText = "Producto"
        Me.Producto.MinimumWidth = 6
        Me.Producto.Name = "Producto"
        Me.Producto.ReadOnly = True
        Me.Producto.Width = 240
        '
        'precioprod
        '
        Me.precioprod.DataPropertyName = "precio"
        Me.precioprod.HeaderText = "PrecioVenta"
        Me.precioprod.MinimumWidth = 6
        Me.precioprod.Name = "precioprod"
        Me.precioprod.ReadOnly = True
        Me.precioprod.Width = 120
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnlimpiar)
        Me.GroupBox3.Controls.Add(Me.btnagregar)
        Me.GroupBox3.Controls.Add(Me.lblprec_id)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.txtprecioventa)
        Me.GroupBox3.Controls.Add(Me.cboLocal)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Red
        Me.GroupBox3.Location = New System.Drawing.Point(25, 36)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(299, 178)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Precio de Productos por Local"
        '
        'btnlimpiar
        '
        Me.btnlimpiar.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnlimpiar.ForeColor = System.Drawing.Color.White
        Me.btnlimpiar.Location = New System.Drawing.Point(8, 22)
        Me.btnlimpiar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnlimpiar.Name = "btnlimpiar"
        Me.btnlimpiar.Size = New System.Drawing.Size(100, 28)
        Me.btnlimpiar.TabIndex = 4
        Me.btnlimpiar.Text = "Limpiar"
        Me.btnlimpiar.UseVisualStyleBackColor = False
        '
        'btnagregar
        '
        Me.btnagregar.BackColor = System.Drawing.Color.Green
        Me.btnagregar.ForeColor = System.Drawing.Color.White
        Me.btnagregar.Location = New System.Drawing.Point(190, 126)
        Me.btnagregar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnagregar.Name = "btnagregar"
        Me.btnagregar.Size = New System.Drawing.Size(101, 44)
        Me.btnagregar.TabIndex = 2
        Me.btnagregar.Text = "Guardar>>"
        Me.btnagregar.UseVisualStyleBackColor = False
        '
        'lblprec_id
        '
        Me.lblprec_id.AutoSize = True
        Me.lblprec_id.Location = New System.Drawing.Point(224, 34)
        Me.lblprec_id.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblprec_id.Name = "lblprec_id"
        Me.lblprec_id.Size = New System.Drawing.Size(53, 17)
        Me.lblprec_id.TabIndex = 6
        Me.lblprec_id.Text = "00000"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(133, 34)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(79, 17)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Registro :"
        '
        'txtprecioventa
        '
        Me.txtprecioventa.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtprecioventa.Location = New System.Drawing.Point(15, 126)
        Me.txtprecioventa.Margin = New System.Windows.Forms.Padding(4)
        Me.txtprecioventa.Multiline = True
        Me.txtprecioventa.Name = "txtprecioventa"
        Me.txtprecioventa.Size = New System.Drawing.Size(173, 44)
        Me.txtprecioventa.TabIndex = 4
        Me.txtprecioventa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cboLocal
        '
        Me.cboLocal.FormattingEnabled = True
        Me.cboLocal.Location = New System.Drawing.Point(15, 76)
        Me.cboLocal.Margin = New System.Windows.Forms.Padding(4)
        Me.cboLocal.Name = "cboLocal"
        Me.cboLocal.Size = New System.Drawing.Size(264, 25)
        Me.cboLocal.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(15, 106)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 17)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Precio "
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(15, 57)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(57, 17)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Local :"
        '
        'chkverinactivos
        '
        Me.chkverinactivos.AutoSize = True
        Me.chkverinactivos.Location = New System.Drawing.Point(816, 269)
        Me.chkverinactivos.Name = "chkverinactivos"
        Me.chkverinactivos.Size = New System.Drawing.Size(106, 20)
        Me.chkverinactivos.TabIndex = 8
        Me.chkverinactivos.Text = "Ver inactivos"
        Me.chkverinactivos.UseVisualStyleBackColor = True
        '
        'txtdato
        '
        Me.txtdato.Location = New System.Drawing.Point(132, 267)
        Me.txtdato.Margin = New System.Windows.Forms.Padding(4)
        Me.txtdato.Name = "txtdato"
        Me.txtdato.Size = New System.Drawing.Size(650, 22)
        Me.txtdato.TabIndex = 6
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(17, 267)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(84, 16)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Busqueda-->"
        '
        'dgvDatos
        '
        Me.dgvDatos.AllowUserToAddRows = False
        Me.dgvDatos.AllowUserToDeleteRows = False
        Me.dgvDatos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDatos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.catid, Me.Codigo, Me.Nomproducto, Me.Descripcion, Me.Familia, Me.Unidad, Me.Precio, Me.Descto, Me.Areap, Me.Estado})
        Me.dgvDatos.Location = New System.Drawing.Point(7, 313)
        Me.dgvDatos.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvDatos.Name = "dgvDatos"
        Me.dgvDatos.ReadOnly = True
        Me.dgvDatos.RowHeadersVisible = False
        Me.dgvDatos.RowHeadersWidth = 51
        Me.dgvDatos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDatos.Size = New System.Drawing.Size(1196, 352)
        Me.dgvDatos.TabIndex = 1
        '
        'catid
        '
        Me.catid.DataPropertyName = "cat_id"
        Me.catid.HeaderText = "cat_id"
        Me.catid.MinimumWidth = 2
        Me.catid.Name = "catid"
        Me.catid.ReadOnly = True
        Me.catid.Width = 2
        '
        'Codigo
        '
        Me.Codigo.DataPropertyName = "codigo"
        Me.Codigo.HeaderText = "Codigo"
        Me.Codigo.MinimumWidth = 6
        Me.Codigo.Name = "Codigo"
        Me.Codigo.ReadOnly = True
        Me.Codigo.Width = 40
        '
        'Nomproducto
        '
        Me.Nomproducto.DataPropertyName = "nombre"
        Me.Nomproducto.HeaderText = "Nombre de Producto"
        Me.Nomproducto.MinimumWidth = 6
        Me.Nomproducto.Name = "Nomproducto"
        Me.Nomproducto.ReadOnly = True
        Me.Nomproducto.Width = 250
        '
        'Descripcion
        '
        Me.Descripcion.DataPropertyName = "descripcion"
        Me.Descripcion.HeaderText = "Descripcion"
        Me.Descripcion.MinimumWidth = 6
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.ReadOnly = True
        Me.Descripcion.Width = 125
        '
        'Familia
        '
        Me.Familia.DataPropertyName = "familia"
        Me.Familia.HeaderText = "Familia"
        Me.Familia.MinimumWidth = 6
        Me.Familia.Name = "Familia"
        Me.Familia.ReadOnly = True
        Me.Familia.Width = 125
        '
        'Unidad
        '
        Me.Unidad.DataPropertyName = "unidad"
        Me.Unidad.HeaderText = "UnidMedida"
        Me.Unidad.MinimumWidth = 6
        Me.Unidad.Name = "Unidad"
        Me.Unidad.ReadOnly = True
        Me.Unidad.Width = 80
        '
        'Precio
        '
        Me.Precio.DataPropertyName = "precio"
        Me.Precio.HeaderText = "Precio"
        Me.Precio.MinimumWidth = 6
        Me.Precio.Name = "Precio"
        Me.Precio.ReadOnly = True
        Me.Precio.Width = 80
        '
        'Descto
        '
        Me.Descto.DataPropertyName = "Descto"
        Me.Descto.HeaderText = "Dscto"
        Me.Descto.MinimumWidth = 6
        Me.Descto.Name = "Descto"
        Me.Descto.ReadOnly = True
        Me.Descto.Width = 80
        '
        'Areap
        '
        Me.Areap.DataPropertyName = "area"
        Me.Areap.HeaderText = "Area Prod"
        Me.Areap.MinimumWidth = 6
        Me.Areap.Name = "Areap"
        Me.Areap.ReadOnly = True
        Me.Areap.Width = 125
        '
        'Estado
        '
        Me.Estado.DataPropertyName = "estado"
        Me.Estado.HeaderText = "Estado"
        Me.Estado.MinimumWidth = 6
        Me.Estado.Name = "Estado"
        Me.Estado.ReadOnly = True
        Me.Estado.Width = 80
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(316, 9)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(79, 17)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Registro :"
        '
        'lblid
        '
        Me.lblid.AutoSize = True
        Me.lblid.BackColor = System.Drawing.Color.Yellow
        Me.lblid.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblid.Location = New System.Drawing.Point(396, 10)
        Me.lblid.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblid.Name = "lblid"
        Me.lblid.Size = New System.Drawing.Size(42, 16)
        Me.lblid.TabIndex = 9
        Me.lblid.Text = "00000"
        '
        'lblproducto
        '
        Me.lblproducto.AutoSize = True
        Me.lblproducto.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblproducto.ForeColor = System.Drawing.Color.Maroon
        Me.lblproducto.Location = New System.Drawing.Point(459, 6)
        Me.lblproducto.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblproducto.Name = "lblproducto"
        Me.lblproducto.Size = New System.Drawing.Size(142, 20)
        Me.lblproducto.TabIndex = 10
        Me.lblproducto.Text = "Producto Nuevo"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(445, 5)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(14, 20)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "|"
        '
        'FrmCatalogo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1209, 666)
        Me.Controls.Add(Me.chkverinactivos)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblproducto)
        Me.Controls.Add(Me.txtdato)
        Me.Controls.Add(Me.lblid)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.dgvDatos)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimizeBox = False
        Me.Name = "FrmCatalogo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmCatalogo"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.datareceta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.DGVPrecios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.dgvDatos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents Label8 As Label
    Friend WithEvents btnmodificar As Button
    Friend WithEvents btnguardar As Button
    Friend WithEvents btnnuevo As Button
    Friend WithEvents dgvDatos As DataGridView
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents labelunidad As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents txtprecio As TextBox
    Friend WithEvents cbounidad As ComboBox
    Friend WithEvents cbofamilia As ComboBox
    Friend WithEvents txtnombre As TextBox
    Friend WithEvents txtcodigo As TextBox
    Friend WithEvents cboarea As ComboBox
    Friend WithEvents txtdescto As TextBox
    Friend WithEvents cboestado As ComboBox
    Friend WithEvents txtdato As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents btncerrar As Button
    Friend WithEvents Label10 As Label
    Friend WithEvents lblid As Label
    Friend WithEvents lblproducto As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents btnquitar As Button
    Friend WithEvents btnagregar As Button
    Friend WithEvents DGVPrecios As DataGridView
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents txtprecioventa As TextBox
    Friend WithEvents cboLocal As ComboBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents lblprec_id As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents btnlimpiar As Button
    Friend WithEvents btnvertodos As Button
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents btnInsumos As Button
    Friend WithEvents cboproductos As ComboBox
    Friend WithEvents txtcantidad As TextBox
    Friend WithEvents lblrec_id As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents datareceta As DataGridView
    Friend WithEvents btnagregarinsumo As Button
    Friend WithEvents rec_id As DataGridViewTextBoxColumn
    Friend WithEvents NombreInsumo As DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As DataGridViewTextBoxColumn
    Friend WithEvents UnidadMed As DataGridViewTextBoxColumn
    Friend WithEvents btnnuevoinsumo As Button
    Friend WithEvents prec_id As DataGridViewTextBoxColumn
    Friend WithEvents NombreLoc As DataGridViewTextBoxColumn
    Friend WithEvents codigopre As DataGridViewTextBoxColumn
    Friend WithEvents Producto As DataGridViewTextBoxColumn
    Friend WithEvents precioprod As DataGridViewTextBoxColumn
    Friend WithEvents Txtdescripcion As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents catid As DataGridViewTextBoxColumn
    Friend WithEvents Codigo As DataGridViewTextBoxColumn
    Friend WithEvents Nomproducto As DataGridViewTextBoxColumn
    Friend WithEvents Descripcion As DataGridViewTextBoxColumn
    Friend WithEvents Familia As DataGridViewTextBoxColumn
    Friend WithEvents Unidad As DataGridViewTextBoxColumn
    Friend WithEvents Precio As DataGridViewTextBoxColumn
    Friend WithEvents Descto As DataGridViewTextBoxColumn
    Friend WithEvents Areap As DataGridViewTextBoxColumn
    Friend WithEvents Estado As DataGridViewTextBoxColumn
    Friend WithEvents chkverinactivos As CheckBox
    Friend WithEvents chkOmitirmesa As CheckBox
    Friend WithEvents BtnWeb As Button
End Class
