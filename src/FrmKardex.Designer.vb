<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmKardex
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
        Me.dgvKardex = New System.Windows.Forms.DataGridView()
        Me.btnObtenr = New System.Windows.Forms.Button()
        Me.btnCerrar = New System.Windows.Forms.Button()
        Me.DTFecha1 = New System.Windows.Forms.DateTimePicker()
        Me.DTFecha2 = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cboAlmacen = New System.Windows.Forms.ComboBox()
        Me.LblSaldo = New System.Windows.Forms.Label()
        Me.txtProducto = New System.Windows.Forms.TextBox()
        Me.txtProd_id = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnverresumen = New System.Windows.Forms.Button()
        Me.btnCrearResumen = New System.Windows.Forms.Button()
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.btnRegconteo = New System.Windows.Forms.Button()
        Me.btnSaldos = New System.Windows.Forms.Button()
        CType(Me.dgvKardex, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvKardex
        '
        Me.dgvKardex.AllowUserToAddRows = False
        Me.dgvKardex.AllowUserToDeleteRows = False
        Me.dgvKardex.BackgroundColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dgvKardex.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvKardex.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvKardex.Location = New System.Drawing.Point(7, 11)
        Me.dgvKardex.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvKardex.Name = "dgvKardex"
        Me.dgvKardex.RowHeadersVisible = False
        Me.dgvKardex.RowHeadersWidth = 51
        Me.dgvKardex.Size = New System.Drawing.Size(1203, 468)
        Me.dgvKardex.TabIndex = 0
        '
        'btnObtenr
        '
        Me.btnObtenr.Location = New System.Drawing.Point(752, 22)
        Me.btnObtenr.Margin = New System.Windows.Forms.Padding(4)
        Me.btnObtenr.Name = "btnObtenr"
        Me.btnObtenr.Size = New System.Drawing.Size(106, 39)
        Me.btnObtenr.TabIndex = 1
        Me.btnObtenr.Text = "VerKardex"
        Me.btnObtenr.UseVisualStyleBackColor = True
        '
        'btnCerrar
        '
        Me.btnCerrar.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCerrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCerrar.ForeColor = System.Drawing.Color.White
        Me.btnCerrar.Location = New System.Drawing.Point(1152, 15)
        Me.btnCerrar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCerrar.Name = "btnCerrar"
        Me.btnCerrar.Size = New System.Drawing.Size(100, 48)
        Me.btnCerrar.TabIndex = 2
        Me.btnCerrar.Text = "Cerrar"
        Me.btnCerrar.UseVisualStyleBackColor = False
        '
        'DTFecha1
        '
        Me.DTFecha1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTFecha1.Location = New System.Drawing.Point(11, 33)
        Me.DTFecha1.Margin = New System.Windows.Forms.Padding(4)
        Me.DTFecha1.Name = "DTFecha1"
        Me.DTFecha1.Size = New System.Drawing.Size(114, 23)
        Me.DTFecha1.TabIndex = 4
        '
        'DTFecha2
        '
        Me.DTFecha2.Enabled = False
        Me.DTFecha2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTFecha2.Location = New System.Drawing.Point(133, 33)
        Me.DTFecha2.Margin = New System.Windows.Forms.Padding(4)
        Me.DTFecha2.Name = "DTFecha2"
        Me.DTFecha2.Size = New System.Drawing.Size(105, 23)
        Me.DTFecha2.TabIndex = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboAlmacen)
        Me.GroupBox1.Controls.Add(Me.LblSaldo)
        Me.GroupBox1.Controls.Add(Me.txtProducto)
        Me.GroupBox1.Controls.Add(Me.btnCerrar)
        Me.GroupBox1.Controls.Add(Me.txtProd_id)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.DTFecha2)
        Me.GroupBox1.Controls.Add(Me.btnObtenr)
        Me.GroupBox1.Controls.Add(Me.DTFecha1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(3, -4)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(1252, 71)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        '
        'cboAlmacen
        '
        Me.cboAlmacen.FormattingEnabled = True
        Me.cboAlmacen.Location = New System.Drawing.Point(245, 30)
        Me.cboAlmacen.Name = "cboAlmacen"
        Me.cboAlmacen.Size = New System.Drawing.Size(166, 25)
        Me.cboAlmacen.TabIndex = 12
        '
        'LblSaldo
        '
        Me.LblSaldo.BackColor = System.Drawing.Color.Black
        Me.LblSaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSaldo.ForeColor = System.Drawing.Color.Yellow
        Me.LblSaldo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblSaldo.Location = New System.Drawing.Point(882, 23)
        Me.LblSaldo.Name = "LblSaldo"
        Me.LblSaldo.Size = New System.Drawing.Size(263, 36)
        Me.LblSaldo.TabIndex = 12
        Me.LblSaldo.Text = "SALDO ACT: 00000"
        Me.LblSaldo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtProducto
        '
        Me.txtProducto.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtProducto.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtProducto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProducto.Location = New System.Drawing.Point(499, 32)
        Me.txtProducto.Margin = New System.Windows.Forms.Padding(4)
        Me.txtProducto.Name = "txtProducto"
        Me.txtProducto.Size = New System.Drawing.Size(245, 23)
        Me.txtProducto.TabIndex = 11
        '
        'txtProd_id
        '
        Me.txtProd_id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProd_id.Location = New System.Drawing.Point(449, 32)
        Me.txtProd_id.Margin = New System.Windows.Forms.Padding(4)
        Me.txtProd_id.Name = "txtProd_id"
        Me.txtProd_id.Size = New System.Drawing.Size(52, 23)
        Me.txtProd_id.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(445, 15)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 17)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Cod/ID"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(496, 12)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(124, 17)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Nombre Articulo"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(242, 10)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(153, 17)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Nombre de Almacen"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(130, 12)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 17)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Fecha Final"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 12)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 17)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Fecha Inicial"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnverresumen)
        Me.GroupBox2.Controls.Add(Me.btnCrearResumen)
        Me.GroupBox2.Controls.Add(Me.btnImprimir)
        Me.GroupBox2.Controls.Add(Me.btnRegconteo)
        Me.GroupBox2.Controls.Add(Me.btnSaldos)
        Me.GroupBox2.Controls.Add(Me.dgvKardex)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(6, 74)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1249, 535)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        '
        'btnverresumen
        '
        Me.btnverresumen.Location = New System.Drawing.Point(496, 487)
        Me.btnverresumen.Name = "btnverresumen"
        Me.btnverresumen.Size = New System.Drawing.Size(150, 42)
        Me.btnverresumen.TabIndex = 5
        Me.btnverresumen.Text = "Ver resumen F/S"
        Me.btnverresumen.UseVisualStyleBackColor = True
        '
        'btnCrearResumen
        '
        Me.btnCrearResumen.Location = New System.Drawing.Point(312, 486)
        Me.btnCrearResumen.Name = "btnCrearResumen"
        Me.btnCrearResumen.Size = New System.Drawing.Size(167, 43)
        Me.btnCrearResumen.TabIndex = 4
        Me.btnCrearResumen.Text = "Crear resumen F/S"
        Me.btnCrearResumen.UseVisualStyleBackColor = True
        '
        'btnImprimir
        '
        Me.btnImprimir.Location = New System.Drawing.Point(1055, 486)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(155, 42)
        Me.btnImprimir.TabIndex = 3
        Me.btnImprimir.Text = "Imprimir Kardex"
        Me.btnImprimir.UseVisualStyleBackColor = True
        '
        'btnRegconteo
        '
        Me.btnRegconteo.Location = New System.Drawing.Point(169, 486)
        Me.btnRegconteo.Name = "btnRegconteo"
        Me.btnRegconteo.Size = New System.Drawing.Size(127, 43)
        Me.btnRegconteo.TabIndex = 2
        Me.btnRegconteo.Text = "RegConteo"
        Me.btnRegconteo.UseVisualStyleBackColor = True
        '
        'btnSaldos
        '
        Me.btnSaldos.Location = New System.Drawing.Point(8, 486)
        Me.btnSaldos.Name = "btnSaldos"
        Me.btnSaldos.Size = New System.Drawing.Size(155, 43)
        Me.btnSaldos.TabIndex = 1
        Me.btnSaldos.Text = "Saldos Iniciales"
        Me.btnSaldos.UseVisualStyleBackColor = True
        '
        'FrmKardex
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1266, 606)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmKardex"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmKardex"
        CType(Me.dgvKardex, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvKardex As Windows.Forms.DataGridView
    Friend WithEvents btnObtenr As Windows.Forms.Button
    Friend WithEvents btnCerrar As Windows.Forms.Button
    Friend WithEvents DTFecha1 As Windows.Forms.DateTimePicker
    Friend WithEvents DTFecha2 As Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox1 As Windows.Forms.GroupBox
    Friend WithEvents txtProd_id As Windows.Forms.TextBox
    Friend WithEvents Label4 As Windows.Forms.Label
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents Label2 As Windows.Forms.Label
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents txtProducto As Windows.Forms.TextBox
    Friend WithEvents LblSaldo As Windows.Forms.Label
    Friend WithEvents GroupBox2 As Windows.Forms.GroupBox
    Friend WithEvents cboAlmacen As Windows.Forms.ComboBox
    Friend WithEvents Label5 As Windows.Forms.Label
    Friend WithEvents btnSaldos As Windows.Forms.Button
    Friend WithEvents btnRegconteo As Windows.Forms.Button
    Friend WithEvents btnImprimir As Windows.Forms.Button
    Friend WithEvents btnCrearResumen As Windows.Forms.Button
    Friend WithEvents btnverresumen As Windows.Forms.Button
End Class
