<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmMovInventario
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnmistraslados = New System.Windows.Forms.Button()
        Me.btnTraslados = New System.Windows.Forms.Button()
        Me.BtnEliminar = New System.Windows.Forms.Button()
        Me.BtnRegSalidas = New System.Windows.Forms.Button()
        Me.btncerrar = New System.Windows.Forms.Button()
        Me.btnagregarinput = New System.Windows.Forms.Button()
        Me.btnVermovis = New System.Windows.Forms.Button()
        Me.cboAlmacen = New System.Windows.Forms.ComboBox()
        Me.chktodos = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtfecha = New System.Windows.Forms.DateTimePicker()
        Me.listMovis = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DgvGuiaSalida = New System.Windows.Forms.DataGridView()
        Me.MovInvId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Motivo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AlmacenOrigen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AlmacenDestino = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Observa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estadomov = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoInvId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Numdoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Agrupacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DgvGuiaSalida, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnmistraslados)
        Me.GroupBox1.Controls.Add(Me.btnTraslados)
        Me.GroupBox1.Controls.Add(Me.BtnEliminar)
        Me.GroupBox1.Controls.Add(Me.BtnRegSalidas)
        Me.GroupBox1.Controls.Add(Me.btncerrar)
        Me.GroupBox1.Controls.Add(Me.btnagregarinput)
        Me.GroupBox1.Controls.Add(Me.btnVermovis)
        Me.GroupBox1.Controls.Add(Me.cboAlmacen)
        Me.GroupBox1.Controls.Add(Me.chktodos)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.dtfecha)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 0)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(1113, 74)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'btnmistraslados
        '
        Me.btnmistraslados.Location = New System.Drawing.Point(447, 20)
        Me.btnmistraslados.Name = "btnmistraslados"
        Me.btnmistraslados.Size = New System.Drawing.Size(86, 42)
        Me.btnmistraslados.TabIndex = 11
        Me.btnmistraslados.Text = "Mis Traslados"
        Me.btnmistraslados.UseVisualStyleBackColor = True
        '
        'btnTraslados
        '
        Me.btnTraslados.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTraslados.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnTraslados.Location = New System.Drawing.Point(676, 20)
        Me.btnTraslados.Name = "btnTraslados"
        Me.btnTraslados.Size = New System.Drawing.Size(117, 42)
        Me.btnTraslados.TabIndex = 10
        Me.btnTraslados.Text = "TRASLADOS"
        Me.btnTraslados.UseVisualStyleBackColor = True
        '
        'BtnEliminar
        '
        Me.BtnEliminar.Location = New System.Drawing.Point(915, 20)
        Me.BtnEliminar.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnEliminar.Name = "BtnEliminar"
        Me.BtnEliminar.Size = New System.Drawing.Size(107, 43)
        Me.BtnEliminar.TabIndex = 8
        Me.BtnEliminar.Text = "Eliminar Registro"
        Me.BtnEliminar.UseVisualStyleBackColor = True
        '
        'BtnRegSalidas
        '
        Me.BtnRegSalidas.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRegSalidas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnRegSalidas.Location = New System.Drawing.Point(800, 21)
        Me.BtnRegSalidas.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnRegSalidas.Name = "BtnRegSalidas"
        Me.BtnRegSalidas.Size = New System.Drawing.Size(107, 43)
        Me.BtnRegSalidas.TabIndex = 7
        Me.BtnRegSalidas.Text = "SALIDAS"
        Me.BtnRegSalidas.UseVisualStyleBackColor = True
        '
        'btncerrar
        '
        Me.btncerrar.BackColor = System.Drawing.Color.Red
        Me.btncerrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btncerrar.ForeColor = System.Drawing.Color.White
        Me.btncerrar.Location = New System.Drawing.Point(1030, 20)
        Me.btncerrar.Margin = New System.Windows.Forms.Padding(4)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(74, 43)
        Me.btncerrar.TabIndex = 6
        Me.btncerrar.Text = "Cerrar"
        Me.btncerrar.UseVisualStyleBackColor = False
        '
        'btnagregarinput
        '
        Me.btnagregarinput.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnagregarinput.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnagregarinput.Location = New System.Drawing.Point(562, 20)
        Me.btnagregarinput.Margin = New System.Windows.Forms.Padding(4)
        Me.btnagregarinput.Name = "btnagregarinput"
        Me.btnagregarinput.Size = New System.Drawing.Size(107, 43)
        Me.btnagregarinput.TabIndex = 5
        Me.btnagregarinput.Text = "INGRESOS"
        Me.btnagregarinput.UseVisualStyleBackColor = True
        '
        'btnVermovis
        '
        Me.btnVermovis.Location = New System.Drawing.Point(342, 20)
        Me.btnVermovis.Margin = New System.Windows.Forms.Padding(4)
        Me.btnVermovis.Name = "btnVermovis"
        Me.btnVermovis.Size = New System.Drawing.Size(98, 43)
        Me.btnVermovis.TabIndex = 4
        Me.btnVermovis.Text = "Mis Movimientos"
        Me.btnVermovis.UseVisualStyleBackColor = True
        '
        'cboAlmacen
        '
        Me.cboAlmacen.FormattingEnabled = True
        Me.cboAlmacen.Location = New System.Drawing.Point(138, 30)
        Me.cboAlmacen.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAlmacen.Name = "cboAlmacen"
        Me.cboAlmacen.Size = New System.Drawing.Size(177, 24)
        Me.cboAlmacen.TabIndex = 2
        '
        'chktodos
        '
        Me.chktodos.AutoSize = True
        Me.chktodos.Location = New System.Drawing.Point(139, 10)
        Me.chktodos.Margin = New System.Windows.Forms.Padding(4)
        Me.chktodos.Name = "chktodos"
        Me.chktodos.Size = New System.Drawing.Size(161, 20)
        Me.chktodos.TabIndex = 3
        Me.chktodos.Text = "Todos los Almacenes"
        Me.chktodos.UseVisualStyleBackColor = True
        Me.chktodos.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 11)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Fecha Mov"
        '
        'dtfecha
        '
        Me.dtfecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtfecha.Location = New System.Drawing.Point(8, 31)
        Me.dtfecha.Margin = New System.Windows.Forms.Padding(4)
        Me.dtfecha.Name = "dtfecha"
        Me.dtfecha.Size = New System.Drawing.Size(125, 22)
        Me.dtfecha.TabIndex = 0
        '
        'listMovis
        '
        Me.listMovis.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader8})
        Me.listMovis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listMovis.FullRowSelect = True
        Me.listMovis.HideSelection = False
        Me.listMovis.Location = New System.Drawing.Point(11, 503)
        Me.listMovis.Margin = New System.Windows.Forms.Padding(4)
        Me.listMovis.Name = "listMovis"
        Me.listMovis.Size = New System.Drawing.Size(1025, 32)
        Me.listMovis.TabIndex = 1
        Me.listMovis.UseCompatibleStateImageBehavior = False
        Me.listMovis.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Mov_id"
        Me.ColumnHeader1.Width = 54
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Fecha"
        Me.ColumnHeader2.Width = 88
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Motivo de Mov"
        Me.ColumnHeader3.Width = 169
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "NroDoc"
        Me.ColumnHeader4.Width = 68
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Almacen"
        Me.ColumnHeader5.Width = 113
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "CCostos"
        Me.ColumnHeader6.Width = 88
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Observacion"
        Me.ColumnHeader8.Width = 127
        '
        'DgvGuiaSalida
        '
        Me.DgvGuiaSalida.AllowUserToAddRows = False
        Me.DgvGuiaSalida.AllowUserToDeleteRows = False
        Me.DgvGuiaSalida.AllowUserToOrderColumns = True
        Me.DgvGuiaSalida.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvGuiaSalida.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.MovInvId, Me.Fecha, Me.Motivo, Me.AlmacenOrigen, Me.AlmacenDestino, Me.Observa, Me.Estadomov, Me.TipoInvId, Me.TM, Me.Numdoc, Me.Agrupacion})
        Me.DgvGuiaSalida.Location = New System.Drawing.Point(3, 81)
        Me.DgvGuiaSalida.Margin = New System.Windows.Forms.Padding(4)
        Me.DgvGuiaSalida.Name = "DgvGuiaSalida"
        Me.DgvGuiaSalida.ReadOnly = True
        Me.DgvGuiaSalida.RowHeadersVisible = False
        Me.DgvGuiaSalida.RowHeadersWidth = 51
        Me.DgvGuiaSalida.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvGuiaSalida.Size = New System.Drawing.Size(1113, 403)
        Me.DgvGuiaSalida.TabIndex = 2
        '
        'MovInvId
        '
        Me.MovInvId.DataPropertyName = "movinv_id"
        Me.MovInvId.HeaderText = "Codigo"
        Me.MovInvId.MinimumWidth = 2
        Me.MovInvId.Name = "MovInvId"
        Me.MovInvId.ReadOnly = True
        Me.MovInvId.Width = 2
        '
        'Fecha
        '
        Me.Fecha.DataPropertyName = "Fecha"
        Me.Fecha.HeaderText = "Fecha"
        Me.Fecha.MinimumWidth = 6
        Me.Fecha.Name = "Fecha"
        Me.Fecha.ReadOnly = True
        Me.Fecha.Width = 125
        '
        'Motivo
        '
        Me.Motivo.DataPropertyName = "Motivo"
        Me.Motivo.HeaderText = "Motivo"
        Me.Motivo.MinimumWidth = 6
        Me.Motivo.Name = "Motivo"
        Me.Motivo.ReadOnly = True
        Me.Motivo.Width = 125
        '
        'AlmacenOrigen
        '
        Me.AlmacenOrigen.DataPropertyName = "Origen"
        Me.AlmacenOrigen.HeaderText = "AlmacenOrigen"
        Me.AlmacenOrigen.MinimumWidth = 6
        Me.AlmacenOrigen.Name = "AlmacenOrigen"
        Me.AlmacenOrigen.ReadOnly = True
        Me.AlmacenOrigen.Width = 120
        '
        'AlmacenDestino
        '
        Me.AlmacenDestino.DataPropertyName = "destino"
        Me.AlmacenDestino.HeaderText = "AlmacenDestino"
        Me.AlmacenDestino.MinimumWidth = 6
        Me.AlmacenDestino.Name = "AlmacenDestino"
        Me.AlmacenDestino.ReadOnly = True
        Me.AlmacenDestino.Width = 125
        '
        'Observa
        '
        Me.Observa.DataPropertyName = "Observa"
        Me.Observa.HeaderText = "Observa"
        Me.Observa.MinimumWidth = 6
        Me.Observa.Name = "Observa"
        Me.Observa.ReadOnly = True
        Me.Observa.Width = 200
        '
        'Estadomov
        '
        Me.Estadomov.DataPropertyName = "estado"
        Me.Estadomov.HeaderText = "Estado"
        Me.Estadomov.MinimumWidth = 6
        Me.Estadomov.Name = "Estadomov"
        Me.Estadomov.ReadOnly = True
        Me.Estadomov.Width = 125
        '
        'TipoInvId
        '
        Me.TipoInvId.DataPropertyName = "TipoInvId"
        Me.TipoInvId.HeaderText = "TipoInvId"
        Me.TipoInvId.MinimumWidth = 2
        Me.TipoInvId.Name = "TipoInvId"
        Me.TipoInvId.ReadOnly = True
        Me.TipoInvId.Width = 2
        '
        'TM
        '
        Me.TM.DataPropertyName = "NroMov"
        Me.TM.HeaderText = "TM"
        Me.TM.MinimumWidth = 2
        Me.TM.Name = "TM"
        Me.TM.ReadOnly = True
        Me.TM.Width = 2
        '
        'Numdoc
        '
        Me.Numdoc.DataPropertyName = "Numdoc"
        Me.Numdoc.HeaderText = "Numdoc"
        Me.Numdoc.MinimumWidth = 2
        Me.Numdoc.Name = "Numdoc"
        Me.Numdoc.ReadOnly = True
        Me.Numdoc.Width = 2
        '
        'Agrupacion
        '
        Me.Agrupacion.DataPropertyName = "Agrupacion"
        Me.Agrupacion.HeaderText = "Agrupacion"
        Me.Agrupacion.MinimumWidth = 2
        Me.Agrupacion.Name = "Agrupacion"
        Me.Agrupacion.ReadOnly = True
        Me.Agrupacion.Width = 2
        '
        'FrmMovInventario
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1120, 511)
        Me.Controls.Add(Me.DgvGuiaSalida)
        Me.Controls.Add(Me.listMovis)
        Me.Controls.Add(Me.GroupBox1)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmMovInventario"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MOVIMIENTO DE INVENTARIO (Entradas y Salidas de existencias)"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DgvGuiaSalida, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents dtfecha As DateTimePicker
    Friend WithEvents btncerrar As Button
    Friend WithEvents btnagregarinput As Button
    Friend WithEvents btnVermovis As Button
    Friend WithEvents cboAlmacen As ComboBox
    Friend WithEvents chktodos As CheckBox
    Friend WithEvents listMovis As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents BtnRegSalidas As Button
    Friend WithEvents DgvGuiaSalida As DataGridView
    Friend WithEvents BtnEliminar As Button
    Friend WithEvents btnTraslados As Button
    Friend WithEvents btnmistraslados As Button
    Friend WithEvents MovInvId As DataGridViewTextBoxColumn
    Friend WithEvents Fecha As DataGridViewTextBoxColumn
    Friend WithEvents Motivo As DataGridViewTextBoxColumn
    Friend WithEvents AlmacenOrigen As DataGridViewTextBoxColumn
    Friend WithEvents AlmacenDestino As DataGridViewTextBoxColumn
    Friend WithEvents Observa As DataGridViewTextBoxColumn
    Friend WithEvents Estadomov As DataGridViewTextBoxColumn
    Friend WithEvents TipoInvId As DataGridViewTextBoxColumn
    Friend WithEvents TM As DataGridViewTextBoxColumn
    Friend WithEvents Numdoc As DataGridViewTextBoxColumn
    Friend WithEvents Agrupacion As DataGridViewTextBoxColumn
End Class
