<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmConteo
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
        Me.dtFecha = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgvConteo = New System.Windows.Forms.DataGridView()
        Me.Conteo_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Producto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Conteo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lstalmacen = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbRegistroid = New System.Windows.Forms.Label()
        Me.txtProducto = New System.Windows.Forms.TextBox()
        Me.txtProd_id = New System.Windows.Forms.TextBox()
        Me.txtConteo = New System.Windows.Forms.TextBox()
        Me.btnagregaritem = New System.Windows.Forms.Button()
        Me.btnExportar = New System.Windows.Forms.Button()
        CType(Me.dgvConteo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dtFecha
        '
        Me.dtFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFecha.Location = New System.Drawing.Point(13, 37)
        Me.dtFecha.Name = "dtFecha"
        Me.dtFecha.Size = New System.Drawing.Size(180, 22)
        Me.dtFecha.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Fecha :"
        '
        'dgvConteo
        '
        Me.dgvConteo.AllowUserToAddRows = False
        Me.dgvConteo.AllowUserToDeleteRows = False
        Me.dgvConteo.AllowUserToOrderColumns = True
        Me.dgvConteo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvConteo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Conteo_id, Me.Producto, Me.Conteo})
        Me.dgvConteo.Location = New System.Drawing.Point(212, 90)
        Me.dgvConteo.Name = "dgvConteo"
        Me.dgvConteo.RowHeadersVisible = False
        Me.dgvConteo.RowHeadersWidth = 51
        Me.dgvConteo.RowTemplate.Height = 24
        Me.dgvConteo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvConteo.Size = New System.Drawing.Size(541, 543)
        Me.dgvConteo.TabIndex = 2
        '
        'Conteo_id
        '
        Me.Conteo_id.DataPropertyName = "cont_id"
        Me.Conteo_id.HeaderText = "Cont_id"
        Me.Conteo_id.MinimumWidth = 2
        Me.Conteo_id.Name = "Conteo_id"
        Me.Conteo_id.Width = 2
        '
        'Producto
        '
        Me.Producto.DataPropertyName = "Producto"
        Me.Producto.HeaderText = "Producto"
        Me.Producto.MinimumWidth = 6
        Me.Producto.Name = "Producto"
        Me.Producto.Width = 300
        '
        'Conteo
        '
        Me.Conteo.DataPropertyName = "Conteo"
        Me.Conteo.HeaderText = "Conteo"
        Me.Conteo.MinimumWidth = 6
        Me.Conteo.Name = "Conteo"
        Me.Conteo.Width = 80
        '
        'lstalmacen
        '
        Me.lstalmacen.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstalmacen.FormattingEnabled = True
        Me.lstalmacen.ItemHeight = 20
        Me.lstalmacen.Location = New System.Drawing.Point(12, 62)
        Me.lstalmacen.Name = "lstalmacen"
        Me.lstalmacen.Size = New System.Drawing.Size(181, 124)
        Me.lstalmacen.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(213, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Producto :"
        '
        'lbRegistroid
        '
        Me.lbRegistroid.AutoSize = True
        Me.lbRegistroid.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRegistroid.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbRegistroid.Location = New System.Drawing.Point(460, 39)
        Me.lbRegistroid.Name = "lbRegistroid"
        Me.lbRegistroid.Size = New System.Drawing.Size(68, 20)
        Me.lbRegistroid.TabIndex = 5
        Me.lbRegistroid.Text = "Conteo"
        Me.lbRegistroid.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtProducto
        '
        Me.txtProducto.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtProducto.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtProducto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProducto.Location = New System.Drawing.Point(211, 63)
        Me.txtProducto.Margin = New System.Windows.Forms.Padding(4)
        Me.txtProducto.Name = "txtProducto"
        Me.txtProducto.Size = New System.Drawing.Size(245, 22)
        Me.txtProducto.TabIndex = 13
        '
        'txtProd_id
        '
        Me.txtProd_id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProd_id.Location = New System.Drawing.Point(211, 63)
        Me.txtProd_id.Margin = New System.Windows.Forms.Padding(4)
        Me.txtProd_id.Name = "txtProd_id"
        Me.txtProd_id.Size = New System.Drawing.Size(52, 22)
        Me.txtProd_id.TabIndex = 12
        '
        'txtConteo
        '
        Me.txtConteo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtConteo.Location = New System.Drawing.Point(464, 62)
        Me.txtConteo.Name = "txtConteo"
        Me.txtConteo.Size = New System.Drawing.Size(64, 22)
        Me.txtConteo.TabIndex = 14
        '
        'btnagregaritem
        '
        Me.btnagregaritem.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnagregaritem.Location = New System.Drawing.Point(669, 52)
        Me.btnagregaritem.Name = "btnagregaritem"
        Me.btnagregaritem.Size = New System.Drawing.Size(84, 33)
        Me.btnagregaritem.TabIndex = 15
        Me.btnagregaritem.Text = "Agregar"
        Me.btnagregaritem.UseVisualStyleBackColor = True
        '
        'btnExportar
        '
        Me.btnExportar.Location = New System.Drawing.Point(12, 192)
        Me.btnExportar.Name = "btnExportar"
        Me.btnExportar.Size = New System.Drawing.Size(181, 46)
        Me.btnExportar.TabIndex = 16
        Me.btnExportar.Text = "Exportar"
        Me.btnExportar.UseVisualStyleBackColor = True
        '
        'FrmConteo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(765, 657)
        Me.Controls.Add(Me.btnExportar)
        Me.Controls.Add(Me.btnagregaritem)
        Me.Controls.Add(Me.txtConteo)
        Me.Controls.Add(Me.txtProducto)
        Me.Controls.Add(Me.txtProd_id)
        Me.Controls.Add(Me.lbRegistroid)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lstalmacen)
        Me.Controls.Add(Me.dgvConteo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtFecha)
        Me.MaximizeBox = False
        Me.Name = "FrmConteo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Formulario Conteo de productos"
        CType(Me.dgvConteo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dtFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgvConteo As System.Windows.Forms.DataGridView
    Friend WithEvents lstalmacen As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbRegistroid As System.Windows.Forms.Label
    Friend WithEvents txtProducto As System.Windows.Forms.TextBox
    Friend WithEvents txtProd_id As System.Windows.Forms.TextBox
    Friend WithEvents txtConteo As System.Windows.Forms.TextBox
    Friend WithEvents btnagregaritem As System.Windows.Forms.Button
    Friend WithEvents btnExportar As System.Windows.Forms.Button
    Friend WithEvents Conteo_id As DataGridViewTextBoxColumn
    Friend WithEvents Producto As DataGridViewTextBoxColumn
    Friend WithEvents Conteo As DataGridViewTextBoxColumn
End Class
