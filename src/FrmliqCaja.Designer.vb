<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmliqCaja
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboLocal = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtFecha = New System.Windows.Forms.DateTimePicker()
        Me.btnConsultar = New System.Windows.Forms.Button()
        Me.btnCerrar = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dgvCobros = New System.Windows.Forms.DataGridView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dgvEgresos = New System.Windows.Forms.DataGridView()
        Me.lblCobrado = New System.Windows.Forms.Label()
        Me.lblEgresos = New System.Windows.Forms.Label()
        Me.lblCaja = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvCobros, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvEgresos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnCerrar)
        Me.GroupBox1.Controls.Add(Me.btnConsultar)
        Me.GroupBox1.Controls.Add(Me.dtFecha)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cboLocal)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(784, 66)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Local"
        '
        'cboLocal
        '
        Me.cboLocal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLocal.FormattingEnabled = True
        Me.cboLocal.Location = New System.Drawing.Point(12, 34)
        Me.cboLocal.Name = "cboLocal"
        Me.cboLocal.Size = New System.Drawing.Size(180, 21)
        Me.cboLocal.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(204, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Fecha"
        '
        'dtFecha
        '
        Me.dtFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFecha.Location = New System.Drawing.Point(204, 34)
        Me.dtFecha.Name = "dtFecha"
        Me.dtFecha.Size = New System.Drawing.Size(110, 20)
        Me.dtFecha.TabIndex = 4
        '
        'btnConsultar
        '
        Me.btnConsultar.Location = New System.Drawing.Point(560, 22)
        Me.btnConsultar.Name = "btnConsultar"
        Me.btnConsultar.Size = New System.Drawing.Size(100, 34)
        Me.btnConsultar.TabIndex = 5
        Me.btnConsultar.Text = "Liquidar"
        Me.btnConsultar.UseVisualStyleBackColor = True
        '
        'btnCerrar
        '
        Me.btnCerrar.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCerrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCerrar.ForeColor = System.Drawing.Color.White
        Me.btnCerrar.Location = New System.Drawing.Point(672, 22)
        Me.btnCerrar.Name = "btnCerrar"
        Me.btnCerrar.Size = New System.Drawing.Size(100, 34)
        Me.btnCerrar.TabIndex = 6
        Me.btnCerrar.Text = "Cerrar"
        Me.btnCerrar.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Cobros por forma de pago"
        '
        'dgvCobros
        '
        Me.dgvCobros.AllowUserToAddRows = False
        Me.dgvCobros.AllowUserToDeleteRows = False
        Me.dgvCobros.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvCobros.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvCobros.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCobros.Location = New System.Drawing.Point(8, 96)
        Me.dgvCobros.Name = "dgvCobros"
        Me.dgvCobros.ReadOnly = True
        Me.dgvCobros.RowHeadersVisible = False
        Me.dgvCobros.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvCobros.Size = New System.Drawing.Size(300, 300)
        Me.dgvCobros.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(320, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Egresos del dia"
        '
        'dgvEgresos
        '
        Me.dgvEgresos.AllowUserToAddRows = False
        Me.dgvEgresos.AllowUserToDeleteRows = False
        Me.dgvEgresos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvEgresos.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvEgresos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEgresos.Location = New System.Drawing.Point(320, 96)
        Me.dgvEgresos.Name = "dgvEgresos"
        Me.dgvEgresos.ReadOnly = True
        Me.dgvEgresos.RowHeadersVisible = False
        Me.dgvEgresos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEgresos.Size = New System.Drawing.Size(472, 300)
        Me.dgvEgresos.TabIndex = 10
        '
        'lblCobrado
        '
        Me.lblCobrado.BackColor = System.Drawing.Color.Black
        Me.lblCobrado.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCobrado.ForeColor = System.Drawing.Color.Yellow
        Me.lblCobrado.Location = New System.Drawing.Point(8, 404)
        Me.lblCobrado.Name = "lblCobrado"
        Me.lblCobrado.Size = New System.Drawing.Size(300, 28)
        Me.lblCobrado.TabIndex = 11
        Me.lblCobrado.Text = "COBRADO: 0.00"
        Me.lblCobrado.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEgresos
        '
        Me.lblEgresos.BackColor = System.Drawing.Color.Black
        Me.lblEgresos.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEgresos.ForeColor = System.Drawing.Color.Yellow
        Me.lblEgresos.Location = New System.Drawing.Point(492, 404)
        Me.lblEgresos.Name = "lblEgresos"
        Me.lblEgresos.Size = New System.Drawing.Size(300, 28)
        Me.lblEgresos.TabIndex = 12
        Me.lblEgresos.Text = "EGRESOS: 0.00"
        Me.lblEgresos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCaja
        '
        Me.lblCaja.BackColor = System.Drawing.Color.Black
        Me.lblCaja.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaja.ForeColor = System.Drawing.Color.Yellow
        Me.lblCaja.Location = New System.Drawing.Point(492, 440)
        Me.lblCaja.Name = "lblCaja"
        Me.lblCaja.Size = New System.Drawing.Size(300, 28)
        Me.lblCaja.TabIndex = 13
        Me.lblCaja.Text = "EFECTIVO EN CAJA: 0.00"
        Me.lblCaja.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmliqCaja
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 480)
        Me.Controls.Add(Me.lblCaja)
        Me.Controls.Add(Me.lblEgresos)
        Me.Controls.Add(Me.lblCobrado)
        Me.Controls.Add(Me.dgvEgresos)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dgvCobros)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "FrmliqCaja"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Liquidación de terminales"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgvCobros, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvEgresos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As Windows.Forms.GroupBox
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents cboLocal As Windows.Forms.ComboBox
    Friend WithEvents Label2 As Windows.Forms.Label
    Friend WithEvents dtFecha As Windows.Forms.DateTimePicker
    Friend WithEvents btnConsultar As Windows.Forms.Button
    Friend WithEvents btnCerrar As Windows.Forms.Button
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents dgvCobros As Windows.Forms.DataGridView
    Friend WithEvents Label4 As Windows.Forms.Label
    Friend WithEvents dgvEgresos As Windows.Forms.DataGridView
    Friend WithEvents lblCobrado As Windows.Forms.Label
    Friend WithEvents lblEgresos As Windows.Forms.Label
    Friend WithEvents lblCaja As Windows.Forms.Label
End Class
