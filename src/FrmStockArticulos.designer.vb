<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmStockArticulos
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtFecha1 = New System.Windows.Forms.DateTimePicker()
        Me.opttodos = New System.Windows.Forms.RadioButton()
        Me.btnSaldos = New System.Windows.Forms.Button()
        Me.btncerrar = New System.Windows.Forms.Button()
        Me.btnConsultar = New System.Windows.Forms.Button()
        Me.cboAlmacen = New System.Windows.Forms.ComboBox()
        Me.btnexportar = New System.Windows.Forms.Button()
        Me.optcritico = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkAlmacen = New System.Windows.Forms.CheckBox()
        Me.DgvDetalles = New System.Windows.Forms.DataGridView()
        Me.ins_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Almacen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombreins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Stock = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Condicion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grupoSaldos = New System.Windows.Forms.GroupBox()
        Me.dgvSaldos = New System.Windows.Forms.DataGridView()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DgvDetalles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grupoSaldos.SuspendLayout()
        CType(Me.dgvSaldos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.dtFecha1)
        Me.GroupBox1.Controls.Add(Me.opttodos)
        Me.GroupBox1.Controls.Add(Me.btnSaldos)
        Me.GroupBox1.Controls.Add(Me.btncerrar)
        Me.GroupBox1.Controls.Add(Me.btnConsultar)
        Me.GroupBox1.Controls.Add(Me.cboAlmacen)
        Me.GroupBox1.Controls.Add(Me.btnexportar)
        Me.GroupBox1.Controls.Add(Me.optcritico)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.chkAlmacen)
        Me.GroupBox1.Location = New System.Drawing.Point(-2, -8)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(1024, 76)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(498, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 18)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Fecha :"
        '
        'dtFecha1
        '
        Me.dtFecha1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFecha1.Location = New System.Drawing.Point(566, 30)
        Me.dtFecha1.Name = "dtFecha1"
        Me.dtFecha1.Size = New System.Drawing.Size(125, 24)
        Me.dtFecha1.TabIndex = 16
        '
        'opttodos
        '
        Me.opttodos.AutoSize = True
        Me.opttodos.Location = New System.Drawing.Point(158, 54)
        Me.opttodos.Name = "opttodos"
        Me.opttodos.Size = New System.Drawing.Size(159, 22)
        Me.opttodos.TabIndex = 15
        Me.opttodos.TabStop = True
        Me.opttodos.Text = "Todos x Almacen"
        Me.opttodos.UseVisualStyleBackColor = True
        '
        'btnSaldos
        '
        Me.btnSaldos.Location = New System.Drawing.Point(707, 28)
        Me.btnSaldos.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSaldos.Name = "btnSaldos"
        Me.btnSaldos.Size = New System.Drawing.Size(93, 33)
        Me.btnSaldos.TabIndex = 2
        Me.btnSaldos.Text = "Ver"
        Me.btnSaldos.UseVisualStyleBackColor = True
        '
        'btncerrar
        '
        Me.btncerrar.Location = New System.Drawing.Point(941, 25)
        Me.btncerrar.Margin = New System.Windows.Forms.Padding(4)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(79, 37)
        Me.btncerrar.TabIndex = 7
        Me.btncerrar.Text = "Cerrar"
        Me.btncerrar.UseVisualStyleBackColor = True
        '
        'btnConsultar
        '
        Me.btnConsultar.Location = New System.Drawing.Point(302, 27)
        Me.btnConsultar.Name = "btnConsultar"
        Me.btnConsultar.Size = New System.Drawing.Size(115, 31)
        Me.btnConsultar.TabIndex = 12
        Me.btnConsultar.Text = "Consultar"
        Me.btnConsultar.UseVisualStyleBackColor = True
        '
        'cboAlmacen
        '
        Me.cboAlmacen.FormattingEnabled = True
        Me.cboAlmacen.Location = New System.Drawing.Point(10, 28)
        Me.cboAlmacen.Name = "cboAlmacen"
        Me.cboAlmacen.Size = New System.Drawing.Size(279, 26)
        Me.cboAlmacen.TabIndex = 11
        '
        'btnexportar
        '
        Me.btnexportar.Location = New System.Drawing.Point(849, 28)
        Me.btnexportar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnexportar.Name = "btnexportar"
        Me.btnexportar.Size = New System.Drawing.Size(88, 35)
        Me.btnexportar.TabIndex = 6
        Me.btnexportar.Text = "Exportar"
        Me.btnexportar.UseVisualStyleBackColor = True
        '
        'optcritico
        '
        Me.optcritico.AutoSize = True
        Me.optcritico.Location = New System.Drawing.Point(10, 54)
        Me.optcritico.Margin = New System.Windows.Forms.Padding(4)
        Me.optcritico.Name = "optcritico"
        Me.optcritico.Size = New System.Drawing.Size(128, 22)
        Me.optcritico.TabIndex = 4
        Me.optcritico.TabStop = True
        Me.optcritico.Text = "Stock Critico"
        Me.optcritico.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(497, 11)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Salddos Finales"
        '
        'chkAlmacen
        '
        Me.chkAlmacen.AutoSize = True
        Me.chkAlmacen.Location = New System.Drawing.Point(10, 7)
        Me.chkAlmacen.Name = "chkAlmacen"
        Me.chkAlmacen.Size = New System.Drawing.Size(192, 22)
        Me.chkAlmacen.TabIndex = 13
        Me.chkAlmacen.Text = "Todos los almacenes"
        Me.chkAlmacen.UseVisualStyleBackColor = True
        '
        'DgvDetalles
        '
        Me.DgvDetalles.AllowUserToAddRows = False
        Me.DgvDetalles.AllowUserToDeleteRows = False
        Me.DgvDetalles.AllowUserToOrderColumns = True
        Me.DgvDetalles.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DgvDetalles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvDetalles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ins_id, Me.Almacen, Me.Codigo, Me.Nombreins, Me.Stock, Me.Condicion})
        Me.DgvDetalles.Location = New System.Drawing.Point(13, 79)
        Me.DgvDetalles.Margin = New System.Windows.Forms.Padding(4)
        Me.DgvDetalles.Name = "DgvDetalles"
        Me.DgvDetalles.ReadOnly = True
        Me.DgvDetalles.RowHeadersVisible = False
        Me.DgvDetalles.RowHeadersWidth = 51
        Me.DgvDetalles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvDetalles.Size = New System.Drawing.Size(1009, 587)
        Me.DgvDetalles.TabIndex = 1
        '
        'ins_id
        '
        Me.ins_id.DataPropertyName = "Prod_id"
        Me.ins_id.HeaderText = "Art_id"
        Me.ins_id.MinimumWidth = 2
        Me.ins_id.Name = "ins_id"
        Me.ins_id.ReadOnly = True
        Me.ins_id.Width = 2
        '
        'Almacen
        '
        Me.Almacen.DataPropertyName = "Almacen"
        Me.Almacen.HeaderText = "Almacen"
        Me.Almacen.MinimumWidth = 6
        Me.Almacen.Name = "Almacen"
        Me.Almacen.ReadOnly = True
        Me.Almacen.Width = 125
        '
        'Codigo
        '
        Me.Codigo.DataPropertyName = "Codigo"
        Me.Codigo.HeaderText = "Codigo"
        Me.Codigo.MinimumWidth = 6
        Me.Codigo.Name = "Codigo"
        Me.Codigo.ReadOnly = True
        Me.Codigo.Width = 80
        '
        'Nombreins
        '
        Me.Nombreins.DataPropertyName = "Producto"
        Me.Nombreins.HeaderText = "Nombre de Producto"
        Me.Nombreins.MinimumWidth = 6
        Me.Nombreins.Name = "Nombreins"
        Me.Nombreins.ReadOnly = True
        Me.Nombreins.Width = 300
        '
        'Stock
        '
        Me.Stock.DataPropertyName = "StockReal"
        DataGridViewCellStyle1.Format = "N3"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.Stock.DefaultCellStyle = DataGridViewCellStyle1
        Me.Stock.HeaderText = "StockReal"
        Me.Stock.MinimumWidth = 6
        Me.Stock.Name = "Stock"
        Me.Stock.ReadOnly = True
        Me.Stock.Width = 125
        '
        'Condicion
        '
        Me.Condicion.DataPropertyName = "Condicion"
        Me.Condicion.HeaderText = "Condicion"
        Me.Condicion.MinimumWidth = 6
        Me.Condicion.Name = "Condicion"
        Me.Condicion.ReadOnly = True
        Me.Condicion.Width = 200
        '
        'grupoSaldos
        '
        Me.grupoSaldos.BackColor = System.Drawing.Color.Black
        Me.grupoSaldos.Controls.Add(Me.dgvSaldos)
        Me.grupoSaldos.Controls.Add(Me.btnClose)
        Me.grupoSaldos.ForeColor = System.Drawing.Color.Yellow
        Me.grupoSaldos.Location = New System.Drawing.Point(143, 62)
        Me.grupoSaldos.Name = "grupoSaldos"
        Me.grupoSaldos.Size = New System.Drawing.Size(792, 604)
        Me.grupoSaldos.TabIndex = 2
        Me.grupoSaldos.TabStop = False
        Me.grupoSaldos.Text = "Ultimos Saldos x Fecha"
        Me.grupoSaldos.Visible = False
        '
        'dgvSaldos
        '
        Me.dgvSaldos.BackgroundColor = System.Drawing.Color.Black
        Me.dgvSaldos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSaldos.GridColor = System.Drawing.Color.Gainsboro
        Me.dgvSaldos.Location = New System.Drawing.Point(35, 23)
        Me.dgvSaldos.Name = "dgvSaldos"
        Me.dgvSaldos.RowHeadersVisible = False
        Me.dgvSaldos.RowHeadersWidth = 51
        Me.dgvSaldos.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.Green
        Me.dgvSaldos.RowTemplate.Height = 24
        Me.dgvSaldos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSaldos.Size = New System.Drawing.Size(684, 575)
        Me.dgvSaldos.TabIndex = 1
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.Location = New System.Drawing.Point(725, 17)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(61, 34)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "X"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'FrmStockArticulos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1056, 679)
        Me.Controls.Add(Me.grupoSaldos)
        Me.Controls.Add(Me.DgvDetalles)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmStockArticulos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CONTROL DE STOCK (INSUMOS)"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DgvDetalles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grupoSaldos.ResumeLayout(False)
        CType(Me.dgvSaldos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents DgvDetalles As DataGridView
    Friend WithEvents btncerrar As Button
    Friend WithEvents btnexportar As Button
    Friend WithEvents optcritico As RadioButton
    Friend WithEvents btnConsultar As Button
    Friend WithEvents cboAlmacen As ComboBox
    Friend WithEvents chkAlmacen As CheckBox
    Friend WithEvents btnSaldos As Button
    Friend WithEvents opttodos As RadioButton
    Friend WithEvents ins_id As DataGridViewTextBoxColumn
    Friend WithEvents Almacen As DataGridViewTextBoxColumn
    Friend WithEvents Codigo As DataGridViewTextBoxColumn
    Friend WithEvents Nombreins As DataGridViewTextBoxColumn
    Friend WithEvents Stock As DataGridViewTextBoxColumn
    Friend WithEvents Condicion As DataGridViewTextBoxColumn
    Friend WithEvents Label2 As Label
    Friend WithEvents dtFecha1 As DateTimePicker
    Friend WithEvents grupoSaldos As GroupBox
    Friend WithEvents dgvSaldos As DataGridView
    Friend WithEvents btnClose As Button
End Class
