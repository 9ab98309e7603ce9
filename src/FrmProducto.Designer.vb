<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmProducto
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmProducto))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GrupoProducto = New System.Windows.Forms.GroupBox()
        Me.GrupoMarca = New System.Windows.Forms.GroupBox()
        Me.BtnEliminarMarca = New FontAwesome.Sharp.IconButton()
        Me.BtnEditarMarca = New FontAwesome.Sharp.IconButton()
        Me.BtnAgregarMarca = New FontAwesome.Sharp.IconButton()
        Me.DgvMarcas = New System.Windows.Forms.DataGridView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.OptMarcaNo = New System.Windows.Forms.RadioButton()
        Me.optMarcaSI = New System.Windows.Forms.RadioButton()
        Me.CboClase = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.OptNo = New System.Windows.Forms.RadioButton()
        Me.optSi = New System.Windows.Forms.RadioButton()
        Me.btncerrar = New System.Windows.Forms.Button()
        Me.btnguardar = New System.Windows.Forms.Button()
        Me.cboestado = New System.Windows.Forms.ComboBox()
        Me.cboUMedida = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbotipo = New System.Windows.Forms.ComboBox()
        Me.txtnombre = New System.Windows.Forms.TextBox()
        Me.txtcodigo = New System.Windows.Forms.TextBox()
        Me.txtid = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dataproducto = New System.Windows.Forms.DataGridView()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreArt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoProducto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Marca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClaseProducto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnidMedida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CtrlStock = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CtrlMarca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Grupolista = New System.Windows.Forms.GroupBox()
        Me.btnvertodos = New System.Windows.Forms.Button()
        Me.txtdato1 = New System.Windows.Forms.TextBox()
        Me.BtnNuevo = New FontAwesome.Sharp.IconButton()
        Me.BtnEditar = New FontAwesome.Sharp.IconButton()
        Me.BtnSalir = New FontAwesome.Sharp.IconButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.IconButton1 = New FontAwesome.Sharp.IconButton()
        Me.IconButton2 = New FontAwesome.Sharp.IconButton()
        Me.IconButton3 = New FontAwesome.Sharp.IconButton()
        Me.GrupoProducto.SuspendLayout()
        Me.GrupoMarca.SuspendLayout()
        CType(Me.DgvMarcas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dataproducto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Grupolista.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GrupoProducto
        '
        Me.GrupoProducto.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GrupoProducto.Controls.Add(Me.GroupBox2)
        Me.GrupoProducto.Controls.Add(Me.GrupoMarca)
        Me.GrupoProducto.Controls.Add(Me.GroupBox3)
        Me.GrupoProducto.Controls.Add(Me.CboClase)
        Me.GrupoProducto.Controls.Add(Me.GroupBox1)
        Me.GrupoProducto.Controls.Add(Me.btncerrar)
        Me.GrupoProducto.Controls.Add(Me.btnguardar)
        Me.GrupoProducto.Controls.Add(Me.cboestado)
        Me.GrupoProducto.Controls.Add(Me.cboUMedida)
        Me.GrupoProducto.Controls.Add(Me.Label21)
        Me.GrupoProducto.Controls.Add(Me.Label5)
        Me.GrupoProducto.Controls.Add(Me.cbotipo)
        Me.GrupoProducto.Controls.Add(Me.txtnombre)
        Me.GrupoProducto.Controls.Add(Me.txtcodigo)
        Me.GrupoProducto.Controls.Add(Me.txtid)
        Me.GrupoProducto.Controls.Add(Me.Label6)
        Me.GrupoProducto.Controls.Add(Me.Label4)
        Me.GrupoProducto.Controls.Add(Me.Label3)
        Me.GrupoProducto.Controls.Add(Me.Label2)
        Me.GrupoProducto.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrupoProducto.Location = New System.Drawing.Point(10, 110)
        Me.GrupoProducto.Margin = New System.Windows.Forms.Padding(4)
        Me.GrupoProducto.Name = "GrupoProducto"
        Me.GrupoProducto.Padding = New System.Windows.Forms.Padding(4)
        Me.GrupoProducto.Size = New System.Drawing.Size(1101, 374)
        Me.GrupoProducto.TabIndex = 0
        Me.GrupoProducto.TabStop = False
        Me.GrupoProducto.Visible = False
        '
        'GrupoMarca
        '
        Me.GrupoMarca.Controls.Add(Me.BtnEliminarMarca)
        Me.GrupoMarca.Controls.Add(Me.BtnEditarMarca)
        Me.GrupoMarca.Controls.Add(Me.BtnAgregarMarca)
        Me.GrupoMarca.Controls.Add(Me.DgvMarcas)
        Me.GrupoMarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrupoMarca.ForeColor = System.Drawing.Color.White
        Me.GrupoMarca.Location = New System.Drawing.Point(23, 171)
        Me.GrupoMarca.Name = "GrupoMarca"
        Me.GrupoMarca.Size = New System.Drawing.Size(411, 176)
        Me.GrupoMarca.TabIndex = 14
        Me.GrupoMarca.TabStop = False
        Me.GrupoMarca.Text = "Registro Producto con Marcas"
        Me.GrupoMarca.Visible = False
        '
        'BtnEliminarMarca
        '
        Me.BtnEliminarMarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEliminarMarca.IconChar = FontAwesome.Sharp.IconChar.X
        Me.BtnEliminarMarca.IconColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnEliminarMarca.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.BtnEliminarMarca.IconSize = 32
        Me.BtnEliminarMarca.Location = New System.Drawing.Point(337, 112)
        Me.BtnEliminarMarca.Name = "BtnEliminarMarca"
        Me.BtnEliminarMarca.Size = New System.Drawing.Size(50, 40)
        Me.BtnEliminarMarca.TabIndex = 3
        Me.BtnEliminarMarca.UseVisualStyleBackColor = True
        '
        'BtnEditarMarca
        '
        Me.BtnEditarMarca.IconChar = FontAwesome.Sharp.IconChar.E
        Me.BtnEditarMarca.IconColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnEditarMarca.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.BtnEditarMarca.IconSize = 32
        Me.BtnEditarMarca.Location = New System.Drawing.Point(337, 66)
        Me.BtnEditarMarca.Name = "BtnEditarMarca"
        Me.BtnEditarMarca.Size = New System.Drawing.Size(50, 40)
        Me.BtnEditarMarca.TabIndex = 2
        Me.BtnEditarMarca.UseVisualStyleBackColor = True
        '
        'BtnAgregarMarca
        '
        Me.BtnAgregarMarca.IconChar = FontAwesome.Sharp.IconChar.Plus
        Me.BtnAgregarMarca.IconColor = System.Drawing.Color.Green
        Me.BtnAgregarMarca.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.BtnAgregarMarca.Location = New System.Drawing.Point(337, 20)
        Me.BtnAgregarMarca.Name = "BtnAgregarMarca"
        Me.BtnAgregarMarca.Size = New System.Drawing.Size(50, 40)
        Me.BtnAgregarMarca.TabIndex = 1
        Me.BtnAgregarMarca.UseVisualStyleBackColor = True
        '
        'DgvMarcas
        '
        Me.DgvMarcas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMarcas.Location = New System.Drawing.Point(6, 20)
        Me.DgvMarcas.Name = "DgvMarcas"
        Me.DgvMarcas.RowHeadersVisible = False
        Me.DgvMarcas.RowHeadersWidth = 51
        Me.DgvMarcas.RowTemplate.Height = 24
        Me.DgvMarcas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvMarcas.Size = New System.Drawing.Size(325, 150)
        Me.DgvMarcas.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.OptMarcaNo)
        Me.GroupBox3.Controls.Add(Me.optMarcaSI)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox3.Location = New System.Drawing.Point(634, 85)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(165, 55)
        Me.GroupBox3.TabIndex = 13
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Control Marca"
        '
        'OptMarcaNo
        '
        Me.OptMarcaNo.AutoSize = True
        Me.OptMarcaNo.Location = New System.Drawing.Point(74, 24)
        Me.OptMarcaNo.Name = "OptMarcaNo"
        Me.OptMarcaNo.Size = New System.Drawing.Size(41, 19)
        Me.OptMarcaNo.TabIndex = 1
        Me.OptMarcaNo.TabStop = True
        Me.OptMarcaNo.Text = "No"
        Me.OptMarcaNo.UseVisualStyleBackColor = True
        '
        'optMarcaSI
        '
        Me.optMarcaSI.AutoSize = True
        Me.optMarcaSI.Location = New System.Drawing.Point(7, 25)
        Me.optMarcaSI.Name = "optMarcaSI"
        Me.optMarcaSI.Size = New System.Drawing.Size(36, 19)
        Me.optMarcaSI.TabIndex = 0
        Me.optMarcaSI.TabStop = True
        Me.optMarcaSI.Text = "Si"
        Me.optMarcaSI.UseVisualStyleBackColor = True
        '
        'CboClase
        '
        Me.CboClase.FormattingEnabled = True
        Me.CboClase.Location = New System.Drawing.Point(12, 107)
        Me.CboClase.Name = "CboClase"
        Me.CboClase.Size = New System.Drawing.Size(252, 28)
        Me.CboClase.TabIndex = 12
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.OptNo)
        Me.GroupBox1.Controls.Add(Me.optSi)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox1.Location = New System.Drawing.Point(447, 85)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(141, 55)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Control de Stock ?"
        '
        'OptNo
        '
        Me.OptNo.AutoSize = True
        Me.OptNo.Location = New System.Drawing.Point(64, 23)
        Me.OptNo.Name = "OptNo"
        Me.OptNo.Size = New System.Drawing.Size(39, 17)
        Me.OptNo.TabIndex = 1
        Me.OptNo.Text = "No"
        Me.OptNo.UseVisualStyleBackColor = True
        '
        'optSi
        '
        Me.optSi.AutoSize = True
        Me.optSi.Checked = True
        Me.optSi.Location = New System.Drawing.Point(6, 22)
        Me.optSi.Name = "optSi"
        Me.optSi.Size = New System.Drawing.Size(34, 17)
        Me.optSi.TabIndex = 0
        Me.optSi.TabStop = True
        Me.optSi.Text = "Si"
        Me.optSi.UseVisualStyleBackColor = True
        '
        'btncerrar
        '
        Me.btncerrar.BackgroundImage = CType(resources.GetObject("btncerrar.BackgroundImage"), System.Drawing.Image)
        Me.btncerrar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btncerrar.FlatAppearance.BorderSize = 0
        Me.btncerrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btncerrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btncerrar.ForeColor = System.Drawing.Color.White
        Me.btncerrar.Location = New System.Drawing.Point(1033, 85)
        Me.btncerrar.Margin = New System.Windows.Forms.Padding(4)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(60, 60)
        Me.btncerrar.TabIndex = 11
        Me.btncerrar.Text = "X"
        Me.btncerrar.UseVisualStyleBackColor = True
        '
        'btnguardar
        '
        Me.btnguardar.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnguardar.BackgroundImage = CType(resources.GetObject("btnguardar.BackgroundImage"), System.Drawing.Image)
        Me.btnguardar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnguardar.FlatAppearance.BorderSize = 0
        Me.btnguardar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnguardar.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnguardar.ForeColor = System.Drawing.Color.Yellow
        Me.btnguardar.Location = New System.Drawing.Point(1033, 19)
        Me.btnguardar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnguardar.Name = "btnguardar"
        Me.btnguardar.Size = New System.Drawing.Size(60, 60)
        Me.btnguardar.TabIndex = 10
        Me.btnguardar.Text = "OK"
        Me.btnguardar.UseVisualStyleBackColor = True
        '
        'cboestado
        '
        Me.cboestado.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboestado.FormattingEnabled = True
        Me.cboestado.Items.AddRange(New Object() {"Activo", "Inactivo", "Otro"})
        Me.cboestado.Location = New System.Drawing.Point(810, 101)
        Me.cboestado.Margin = New System.Windows.Forms.Padding(4)
        Me.cboestado.Name = "cboestado"
        Me.cboestado.Size = New System.Drawing.Size(215, 28)
        Me.cboestado.TabIndex = 11
        '
        'cboUMedida
        '
        Me.cboUMedida.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboUMedida.FormattingEnabled = True
        Me.cboUMedida.Items.AddRange(New Object() {"Unid", "Caja", "Pqte", "Kilo", "Saco"})
        Me.cboUMedida.Location = New System.Drawing.Point(271, 107)
        Me.cboUMedida.Margin = New System.Windows.Forms.Padding(4)
        Me.cboUMedida.Name = "cboUMedida"
        Me.cboUMedida.Size = New System.Drawing.Size(163, 28)
        Me.cboUMedida.TabIndex = 9
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(267, 85)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(87, 17)
        Me.Label21.TabIndex = 8
        Me.Label21.Text = "Unid Medida"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(806, 79)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 17)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Estado"
        '
        'cbotipo
        '
        Me.cbotipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbotipo.FormattingEnabled = True
        Me.cbotipo.Location = New System.Drawing.Point(808, 38)
        Me.cbotipo.Margin = New System.Windows.Forms.Padding(4)
        Me.cbotipo.Name = "cbotipo"
        Me.cbotipo.Size = New System.Drawing.Size(217, 28)
        Me.cbotipo.TabIndex = 7
        '
        'txtnombre
        '
        Me.txtnombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtnombre.Location = New System.Drawing.Point(97, 41)
        Me.txtnombre.Margin = New System.Windows.Forms.Padding(4)
        Me.txtnombre.Name = "txtnombre"
        Me.txtnombre.Size = New System.Drawing.Size(703, 29)
        Me.txtnombre.TabIndex = 6
        '
        'txtcodigo
        '
        Me.txtcodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcodigo.Location = New System.Drawing.Point(12, 41)
        Me.txtcodigo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtcodigo.Name = "txtcodigo"
        Me.txtcodigo.Size = New System.Drawing.Size(84, 29)
        Me.txtcodigo.TabIndex = 5
        '
        'txtid
        '
        Me.txtid.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtid.Location = New System.Drawing.Point(34, 43)
        Me.txtid.Margin = New System.Windows.Forms.Padding(4)
        Me.txtid.Name = "txtid"
        Me.txtid.Size = New System.Drawing.Size(26, 23)
        Me.txtid.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 85)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(124, 17)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Clase de Producto"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(806, 14)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(117, 17)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Tipo de Producto"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(100, 19)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(138, 17)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Nombre de producto"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 19)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "CodigoCtrl"
        '
        'dataproducto
        '
        Me.dataproducto.AllowUserToAddRows = False
        Me.dataproducto.AllowUserToDeleteRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Green
        DataGridViewCellStyle7.NullValue = Nothing
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.ForestGreen
        Me.dataproducto.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dataproducto.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dataproducto.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dataproducto.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataproducto.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id, Me.Codigo, Me.NombreArt, Me.TipoProducto, Me.Marca, Me.ClaseProducto, Me.UnidMedida, Me.CtrlStock, Me.CtrlMarca, Me.Estado})
        Me.dataproducto.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dataproducto.Location = New System.Drawing.Point(1, 49)
        Me.dataproducto.Margin = New System.Windows.Forms.Padding(4)
        Me.dataproducto.Name = "dataproducto"
        Me.dataproducto.ReadOnly = True
        Me.dataproducto.RowHeadersVisible = False
        Me.dataproducto.RowHeadersWidth = 51
        Me.dataproducto.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.dataproducto.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dataproducto.Size = New System.Drawing.Size(1182, 438)
        Me.dataproducto.TabIndex = 1
        '
        'id
        '
        Me.id.DataPropertyName = "Prod_id"
        Me.id.HeaderText = "ID"
        Me.id.MinimumWidth = 2
        Me.id.Name = "id"
        Me.id.ReadOnly = True
        Me.id.Width = 50
        '
        'Codigo
        '
        Me.Codigo.DataPropertyName = "Codigo"
        Me.Codigo.HeaderText = "Codigo"
        Me.Codigo.MinimumWidth = 2
        Me.Codigo.Name = "Codigo"
        Me.Codigo.ReadOnly = True
        Me.Codigo.Width = 2
        '
        'NombreArt
        '
        Me.NombreArt.DataPropertyName = "Producto"
        Me.NombreArt.HeaderText = "Nombre de Artículo"
        Me.NombreArt.MinimumWidth = 6
        Me.NombreArt.Name = "NombreArt"
        Me.NombreArt.ReadOnly = True
        Me.NombreArt.Width = 300
        '
        'TipoProducto
        '
        Me.TipoProducto.DataPropertyName = "TipoProducto"
        Me.TipoProducto.HeaderText = "TipoProducto"
        Me.TipoProducto.MinimumWidth = 2
        Me.TipoProducto.Name = "TipoProducto"
        Me.TipoProducto.ReadOnly = True
        Me.TipoProducto.Width = 125
        '
        'Marca
        '
        Me.Marca.DataPropertyName = "Marca"
        Me.Marca.HeaderText = "Marca"
        Me.Marca.MinimumWidth = 6
        Me.Marca.Name = "Marca"
        Me.Marca.ReadOnly = True
        Me.Marca.Width = 125
        '
        'ClaseProducto
        '
        Me.ClaseProducto.DataPropertyName = "NombreClase"
        Me.ClaseProducto.HeaderText = "ClaseProducto"
        Me.ClaseProducto.MinimumWidth = 6
        Me.ClaseProducto.Name = "ClaseProducto"
        Me.ClaseProducto.ReadOnly = True
        Me.ClaseProducto.Width = 125
        '
        'UnidMedida
        '
        Me.UnidMedida.DataPropertyName = "UnidadMedida"
        Me.UnidMedida.HeaderText = "UnidMedida"
        Me.UnidMedida.MinimumWidth = 2
        Me.UnidMedida.Name = "UnidMedida"
        Me.UnidMedida.ReadOnly = True
        Me.UnidMedida.Width = 125
        '
        'CtrlStock
        '
        Me.CtrlStock.DataPropertyName = "CtrlStock"
        Me.CtrlStock.HeaderText = "CtrlStock"
        Me.CtrlStock.MinimumWidth = 6
        Me.CtrlStock.Name = "CtrlStock"
        Me.CtrlStock.ReadOnly = True
        Me.CtrlStock.Width = 82
        '
        'CtrlMarca
        '
        Me.CtrlMarca.DataPropertyName = "CtrlMarca"
        Me.CtrlMarca.HeaderText = "CtrlMarca"
        Me.CtrlMarca.MinimumWidth = 6
        Me.CtrlMarca.Name = "CtrlMarca"
        Me.CtrlMarca.ReadOnly = True
        Me.CtrlMarca.Width = 85
        '
        'Estado
        '
        Me.Estado.DataPropertyName = "Estado"
        Me.Estado.HeaderText = "Estado"
        Me.Estado.MinimumWidth = 6
        Me.Estado.Name = "Estado"
        Me.Estado.ReadOnly = True
        Me.Estado.Width = 120
        '
        'Grupolista
        '
        Me.Grupolista.BackColor = System.Drawing.Color.Maroon
        Me.Grupolista.Controls.Add(Me.btnvertodos)
        Me.Grupolista.Controls.Add(Me.GrupoProducto)
        Me.Grupolista.Controls.Add(Me.txtdato1)
        Me.Grupolista.Controls.Add(Me.dataproducto)
        Me.Grupolista.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grupolista.ForeColor = System.Drawing.Color.Yellow
        Me.Grupolista.Location = New System.Drawing.Point(3, 55)
        Me.Grupolista.Margin = New System.Windows.Forms.Padding(4)
        Me.Grupolista.Name = "Grupolista"
        Me.Grupolista.Padding = New System.Windows.Forms.Padding(4)
        Me.Grupolista.Size = New System.Drawing.Size(1191, 496)
        Me.Grupolista.TabIndex = 3
        Me.Grupolista.TabStop = False
        Me.Grupolista.Text = "Listado de Productos"
        '
        'btnvertodos
        '
        Me.btnvertodos.BackColor = System.Drawing.Color.Maroon
        Me.btnvertodos.Location = New System.Drawing.Point(1076, 11)
        Me.btnvertodos.Name = "btnvertodos"
        Me.btnvertodos.Size = New System.Drawing.Size(108, 34)
        Me.btnvertodos.TabIndex = 4
        Me.btnvertodos.Text = "Ver todos"
        Me.btnvertodos.UseVisualStyleBackColor = False
        '
        'txtdato1
        '
        Me.txtdato1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtdato1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdato1.Location = New System.Drawing.Point(1, 19)
        Me.txtdato1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtdato1.Name = "txtdato1"
        Me.txtdato1.Size = New System.Drawing.Size(494, 23)
        Me.txtdato1.TabIndex = 2
        '
        'BtnNuevo
        '
        Me.BtnNuevo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNuevo.ForeColor = System.Drawing.Color.Green
        Me.BtnNuevo.IconChar = FontAwesome.Sharp.IconChar.Plus
        Me.BtnNuevo.IconColor = System.Drawing.Color.Green
        Me.BtnNuevo.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.BtnNuevo.Location = New System.Drawing.Point(3, 4)
        Me.BtnNuevo.Name = "BtnNuevo"
        Me.BtnNuevo.Size = New System.Drawing.Size(134, 45)
        Me.BtnNuevo.TabIndex = 4
        Me.BtnNuevo.Text = "Nuevo"
        Me.BtnNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnNuevo.UseVisualStyleBackColor = True
        '
        'BtnEditar
        '
        Me.BtnEditar.IconChar = FontAwesome.Sharp.IconChar.PenToSquare
        Me.BtnEditar.IconColor = System.Drawing.Color.Green
        Me.BtnEditar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.BtnEditar.IconSize = 40
        Me.BtnEditar.Location = New System.Drawing.Point(314, 6)
        Me.BtnEditar.Name = "BtnEditar"
        Me.BtnEditar.Size = New System.Drawing.Size(184, 43)
        Me.BtnEditar.TabIndex = 5
        Me.BtnEditar.Text = "Editar"
        Me.BtnEditar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnEditar.UseVisualStyleBackColor = True
        '
        'BtnSalir
        '
        Me.BtnSalir.IconChar = FontAwesome.Sharp.IconChar.X
        Me.BtnSalir.IconColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnSalir.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.BtnSalir.IconSize = 38
        Me.BtnSalir.Location = New System.Drawing.Point(965, 13)
        Me.BtnSalir.Name = "BtnSalir"
        Me.BtnSalir.Size = New System.Drawing.Size(142, 38)
        Me.BtnSalir.TabIndex = 6
        Me.BtnSalir.Text = "Cerrar"
        Me.BtnSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnSalir.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.IconButton3)
        Me.GroupBox2.Controls.Add(Me.IconButton2)
        Me.GroupBox2.Controls.Add(Me.IconButton1)
        Me.GroupBox2.Controls.Add(Me.DataGridView1)
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Location = New System.Drawing.Point(453, 166)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(623, 181)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Presentaciones"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(6, 25)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowTemplate.Height = 24
        Me.DataGridView1.Size = New System.Drawing.Size(495, 150)
        Me.DataGridView1.TabIndex = 0
        '
        'IconButton1
        '
        Me.IconButton1.IconChar = FontAwesome.Sharp.IconChar.None
        Me.IconButton1.IconColor = System.Drawing.Color.Black
        Me.IconButton1.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.IconButton1.Location = New System.Drawing.Point(525, 26)
        Me.IconButton1.Name = "IconButton1"
        Me.IconButton1.Size = New System.Drawing.Size(75, 23)
        Me.IconButton1.TabIndex = 1
        Me.IconButton1.Text = "IconButton1"
        Me.IconButton1.UseVisualStyleBackColor = True
        '
        'IconButton2
        '
        Me.IconButton2.IconChar = FontAwesome.Sharp.IconChar.None
        Me.IconButton2.IconColor = System.Drawing.Color.Black
        Me.IconButton2.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.IconButton2.Location = New System.Drawing.Point(525, 71)
        Me.IconButton2.Name = "IconButton2"
        Me.IconButton2.Size = New System.Drawing.Size(57, 40)
        Me.IconButton2.TabIndex = 2
        Me.IconButton2.UseVisualStyleBackColor = True
        '
        'IconButton3
        '
        Me.IconButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IconButton3.IconChar = FontAwesome.Sharp.IconChar.X
        Me.IconButton3.IconColor = System.Drawing.Color.Red
        Me.IconButton3.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.IconButton3.IconSize = 32
        Me.IconButton3.Location = New System.Drawing.Point(525, 117)
        Me.IconButton3.Name = "IconButton3"
        Me.IconButton3.Size = New System.Drawing.Size(57, 40)
        Me.IconButton3.TabIndex = 3
        Me.IconButton3.UseVisualStyleBackColor = True
        '
        'FrmProducto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1207, 552)
        Me.Controls.Add(Me.BtnSalir)
        Me.Controls.Add(Me.BtnEditar)
        Me.Controls.Add(Me.BtnNuevo)
        Me.Controls.Add(Me.Grupolista)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmProducto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "REGISTRO DE INSUMOS - ARTICULOS - PRODUCTOS"
        Me.GrupoProducto.ResumeLayout(False)
        Me.GrupoProducto.PerformLayout()
        Me.GrupoMarca.ResumeLayout(False)
        CType(Me.DgvMarcas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dataproducto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Grupolista.ResumeLayout(False)
        Me.Grupolista.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GrupoProducto As GroupBox
    Friend WithEvents dataproducto As DataGridView
    Friend WithEvents btncerrar As Button
    Friend WithEvents btnguardar As Button
    Friend WithEvents cboUMedida As ComboBox
    Friend WithEvents cbotipo As ComboBox
    Friend WithEvents txtnombre As TextBox
    Friend WithEvents txtcodigo As TextBox
    Friend WithEvents txtid As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Grupolista As GroupBox
    Friend WithEvents txtdato1 As TextBox
    Friend WithEvents cboestado As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents btnTarifas As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents OptNo As RadioButton
    Friend WithEvents optSi As RadioButton
    Friend WithEvents btnvertodos As Button
    Friend WithEvents CboClase As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents OptMarcaNo As RadioButton
    Friend WithEvents optMarcaSI As RadioButton
    Friend WithEvents id As DataGridViewTextBoxColumn
    Friend WithEvents Codigo As DataGridViewTextBoxColumn
    Friend WithEvents NombreArt As DataGridViewTextBoxColumn
    Friend WithEvents TipoProducto As DataGridViewTextBoxColumn
    Friend WithEvents Marca As DataGridViewTextBoxColumn
    Friend WithEvents ClaseProducto As DataGridViewTextBoxColumn
    Friend WithEvents UnidMedida As DataGridViewTextBoxColumn
    Friend WithEvents CtrlStock As DataGridViewTextBoxColumn
    Friend WithEvents CtrlMarca As DataGridViewTextBoxColumn
    Friend WithEvents Estado As DataGridViewTextBoxColumn
    Friend WithEvents GrupoMarca As GroupBox
    Friend WithEvents BtnNuevo As FontAwesome.Sharp.IconButton
    Friend WithEvents BtnEditar As FontAwesome.Sharp.IconButton
    Friend WithEvents BtnSalir As FontAwesome.Sharp.IconButton
    Friend WithEvents DgvMarcas As DataGridView
    Friend WithEvents BtnEliminarMarca As FontAwesome.Sharp.IconButton
    Friend WithEvents BtnAgregarMarca As FontAwesome.Sharp.IconButton
    Friend WithEvents BtnEditarMarca As FontAwesome.Sharp.IconButton
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents IconButton3 As FontAwesome.Sharp.IconButton
    Friend WithEvents IconButton2 As FontAwesome.Sharp.IconButton
    Friend WithEvents IconButton1 As FontAwesome.Sharp.IconButton
    Friend WithEvents DataGridView1 As DataGridView
End Class
