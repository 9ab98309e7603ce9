<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPedidosyTraslados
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnAtenderpedido = New System.Windows.Forms.Button()
        Me.btnTraslados = New System.Windows.Forms.Button()
        Me.btnPedidos = New System.Windows.Forms.Button()
        Me.btnVermovis = New System.Windows.Forms.Button()
        Me.cboAlmacen = New System.Windows.Forms.ComboBox()
        Me.chktodos = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtfecha = New System.Windows.Forms.DateTimePicker()
        Me.DgvGuiaSalida = New System.Windows.Forms.DataGridView()
        Me.MovID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Motivo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AlmacenOrigen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AlmacenDestino = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Observacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoInvId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnCerrar = New System.Windows.Forms.Button()
        Me.btnNuevoPedido = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DgvGuiaSalida, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1028, 51)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "PEDIDOS Y TRASLADOS"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnNuevoPedido)
        Me.GroupBox1.Controls.Add(Me.btnAtenderpedido)
        Me.GroupBox1.Controls.Add(Me.btnTraslados)
        Me.GroupBox1.Controls.Add(Me.btnPedidos)
        Me.GroupBox1.Controls.Add(Me.btnVermovis)
        Me.GroupBox1.Controls.Add(Me.cboAlmacen)
        Me.GroupBox1.Controls.Add(Me.chktodos)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.dtfecha)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 54)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1022, 64)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'btnAtenderpedido
        '
        Me.btnAtenderpedido.Location = New System.Drawing.Point(848, 18)
        Me.btnAtenderpedido.Name = "btnAtenderpedido"
        Me.btnAtenderpedido.Size = New System.Drawing.Size(151, 39)
        Me.btnAtenderpedido.TabIndex = 12
        Me.btnAtenderpedido.Text = "Atender Pedidos"
        Me.btnAtenderpedido.UseVisualStyleBackColor = True
        '
        'btnTraslados
        '
        Me.btnTraslados.Location = New System.Drawing.Point(723, 20)
        Me.btnTraslados.Name = "btnTraslados"
        Me.btnTraslados.Size = New System.Drawing.Size(98, 39)
        Me.btnTraslados.TabIndex = 11
        Me.btnTraslados.Text = "Traslados"
        Me.btnTraslados.UseVisualStyleBackColor = True
        '
        'btnPedidos
        '
        Me.btnPedidos.Location = New System.Drawing.Point(556, 20)
        Me.btnPedidos.Name = "btnPedidos"
        Me.btnPedidos.Size = New System.Drawing.Size(138, 39)
        Me.btnPedidos.TabIndex = 10
        Me.btnPedidos.Text = "Editar Pedido"
        Me.btnPedidos.UseVisualStyleBackColor = True
        '
        'btnVermovis
        '
        Me.btnVermovis.Location = New System.Drawing.Point(336, 20)
        Me.btnVermovis.Margin = New System.Windows.Forms.Padding(4)
        Me.btnVermovis.Name = "btnVermovis"
        Me.btnVermovis.Size = New System.Drawing.Size(94, 39)
        Me.btnVermovis.TabIndex = 9
        Me.btnVermovis.Text = "Consultar"
        Me.btnVermovis.UseVisualStyleBackColor = True
        '
        'cboAlmacen
        '
        Me.cboAlmacen.FormattingEnabled = True
        Me.cboAlmacen.Location = New System.Drawing.Point(151, 32)
        Me.cboAlmacen.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAlmacen.Name = "cboAlmacen"
        Me.cboAlmacen.Size = New System.Drawing.Size(177, 24)
        Me.cboAlmacen.TabIndex = 7
        '
        'chktodos
        '
        Me.chktodos.AutoSize = True
        Me.chktodos.Location = New System.Drawing.Point(151, 12)
        Me.chktodos.Margin = New System.Windows.Forms.Padding(4)
        Me.chktodos.Name = "chktodos"
        Me.chktodos.Size = New System.Drawing.Size(161, 20)
        Me.chktodos.TabIndex = 8
        Me.chktodos.Text = "Todos los Almacenes"
        Me.chktodos.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 14)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Fecha Mov"
        '
        'dtfecha
        '
        Me.dtfecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtfecha.Location = New System.Drawing.Point(7, 34)
        Me.dtfecha.Margin = New System.Windows.Forms.Padding(4)
        Me.dtfecha.Name = "dtfecha"
        Me.dtfecha.Size = New System.Drawing.Size(125, 22)
        Me.dtfecha.TabIndex = 5
        '
        'DgvGuiaSalida
        '
        Me.DgvGuiaSalida.AllowUserToAddRows = False
        Me.DgvGuiaSalida.AllowUserToDeleteRows = False
        Me.DgvGuiaSalida.AllowUserToOrderColumns = True
        Me.DgvGuiaSalida.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvGuiaSalida.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.MovID, Me.Fecha, Me.Motivo, Me.AlmacenOrigen, Me.AlmacenDestino, Me.Estado, Me.Observacion, Me.TipoInvId, Me.TM})
        Me.DgvGuiaSalida.Location = New System.Drawing.Point(6, 125)
        Me.DgvGuiaSalida.Margin = New System.Windows.Forms.Padding(4)
        Me.DgvGuiaSalida.Name = "DgvGuiaSalida"
        Me.DgvGuiaSalida.ReadOnly = True
        Me.DgvGuiaSalida.RowHeadersVisible = False
        Me.DgvGuiaSalida.RowHeadersWidth = 51
        Me.DgvGuiaSalida.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvGuiaSalida.Size = New System.Drawing.Size(1015, 506)
        Me.DgvGuiaSalida.TabIndex = 3
        '
        'MovID
        '
        Me.MovID.DataPropertyName = "movinv_id"
        Me.MovID.HeaderText = "Codigo"
        Me.MovID.MinimumWidth = 2
        Me.MovID.Name = "MovID"
        Me.MovID.ReadOnly = True
        Me.MovID.Width = 2
        '
        'Fecha
        '
        Me.Fecha.DataPropertyName = "Fecha"
        Me.Fecha.HeaderText = "Fecha"
        Me.Fecha.MinimumWidth = 2
        Me.Fecha.Name = "Fecha"
        Me.Fecha.ReadOnly = True
        Me.Fecha.Width = 2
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
        Me.AlmacenOrigen.Width = 180
        '
        'AlmacenDestino
        '
        Me.AlmacenDestino.DataPropertyName = "Destino"
        Me.AlmacenDestino.HeaderText = "AlmacenDestino"
        Me.AlmacenDestino.MinimumWidth = 6
        Me.AlmacenDestino.Name = "AlmacenDestino"
        Me.AlmacenDestino.ReadOnly = True
        Me.AlmacenDestino.Width = 180
        '
        'Estado
        '
        Me.Estado.DataPropertyName = "Estado"
        Me.Estado.HeaderText = "Estado"
        Me.Estado.MinimumWidth = 6
        Me.Estado.Name = "Estado"
        Me.Estado.ReadOnly = True
        Me.Estado.Width = 60
        '
        'Observacion
        '
        Me.Observacion.DataPropertyName = "Observa"
        Me.Observacion.HeaderText = "Observacion"
        Me.Observacion.MinimumWidth = 6
        Me.Observacion.Name = "Observacion"
        Me.Observacion.ReadOnly = True
        Me.Observacion.Width = 200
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
        'btnCerrar
        '
        Me.btnCerrar.Location = New System.Drawing.Point(896, 3)
        Me.btnCerrar.Name = "btnCerrar"
        Me.btnCerrar.Size = New System.Drawing.Size(125, 38)
        Me.btnCerrar.TabIndex = 4
        Me.btnCerrar.Text = "Cerrar"
        Me.btnCerrar.UseVisualStyleBackColor = True
        '
        'btnNuevoPedido
        '
        Me.btnNuevoPedido.Location = New System.Drawing.Point(437, 20)
        Me.btnNuevoPedido.Name = "btnNuevoPedido"
        Me.btnNuevoPedido.Size = New System.Drawing.Size(113, 39)
        Me.btnNuevoPedido.TabIndex = 13
        Me.btnNuevoPedido.Text = "Nueva pedido"
        Me.btnNuevoPedido.UseVisualStyleBackColor = True
        '
        'frmPedidosyTraslados
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.ClientSize = New System.Drawing.Size(1028, 655)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCerrar)
        Me.Controls.Add(Me.DgvGuiaSalida)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmPedidosyTraslados"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmPedidosyTraslados"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DgvGuiaSalida, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btnVermovis As Button
    Friend WithEvents cboAlmacen As ComboBox
    Friend WithEvents chktodos As CheckBox
    Friend WithEvents Label2 As Label
    Friend WithEvents dtfecha As DateTimePicker
    Friend WithEvents DgvGuiaSalida As DataGridView
    Friend WithEvents btnTraslados As Button
    Friend WithEvents btnPedidos As Button
    Friend WithEvents btnCerrar As Button
    Friend WithEvents btnAtenderpedido As Button
    Friend WithEvents MovID As DataGridViewTextBoxColumn
    Friend WithEvents Fecha As DataGridViewTextBoxColumn
    Friend WithEvents Motivo As DataGridViewTextBoxColumn
    Friend WithEvents AlmacenOrigen As DataGridViewTextBoxColumn
    Friend WithEvents AlmacenDestino As DataGridViewTextBoxColumn
    Friend WithEvents Estado As DataGridViewTextBoxColumn
    Friend WithEvents Observacion As DataGridViewTextBoxColumn
    Friend WithEvents TipoInvId As DataGridViewTextBoxColumn
    Friend WithEvents TM As DataGridViewTextBoxColumn
    Friend WithEvents btnNuevoPedido As Button
End Class
