<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmconsultaCobranza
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbl_ped_id = New System.Windows.Forms.Label()
        Me.txtNumero = New System.Windows.Forms.TextBox()
        Me.txtSerie = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btncerrar = New System.Windows.Forms.Button()
        Me.btnexportar = New System.Windows.Forms.Button()
        Me.btnimptiket = New System.Windows.Forms.Button()
        Me.btnconsultar = New System.Windows.Forms.Button()
        Me.cbolocal = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtfecha2 = New System.Windows.Forms.DateTimePicker()
        Me.dtFecha1 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DgvDatos = New System.Windows.Forms.DataGridView()
        Me.imgQR = New System.Windows.Forms.PictureBox()
        Me.lblhash = New System.Windows.Forms.Label()
        Me.lblserie = New System.Windows.Forms.Label()
        Me.lblcorrelativo = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DgvDatos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.txtNumero)
        Me.GroupBox1.Controls.Add(Me.txtSerie)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.btncerrar)
        Me.GroupBox1.Controls.Add(Me.btnexportar)
        Me.GroupBox1.Controls.Add(Me.btnimptiket)
        Me.GroupBox1.Controls.Add(Me.btnconsultar)
        Me.GroupBox1.Controls.Add(Me.cbolocal)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.dtfecha2)
        Me.GroupBox1.Controls.Add(Me.dtFecha1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(-1, -3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1146, 98)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'lbl_ped_id
        '
        Me.lbl_ped_id.AutoSize = True
        Me.lbl_ped_id.Location = New System.Drawing.Point(21, 670)
        Me.lbl_ped_id.Name = "lbl_ped_id"
        Me.lbl_ped_id.Size = New System.Drawing.Size(28, 16)
        Me.lbl_ped_id.TabIndex = 12
        Me.lbl_ped_id.Text = "000"
        '
        'txtNumero
        '
        Me.txtNumero.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNumero.Location = New System.Drawing.Point(429, 54)
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Size = New System.Drawing.Size(70, 24)
        Me.txtNumero.TabIndex = 11
        '
        'txtSerie
        '
        Me.txtSerie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSerie.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSerie.Location = New System.Drawing.Point(383, 54)
        Me.txtSerie.Name = "txtSerie"
        Me.txtSerie.Size = New System.Drawing.Size(46, 24)
        Me.txtSerie.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(512, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(174, 31)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "COBRANZA"
        '
        'btncerrar
        '
        Me.btncerrar.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btncerrar.ForeColor = System.Drawing.Color.White
        Me.btncerrar.Location = New System.Drawing.Point(1049, 26)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(88, 45)
        Me.btncerrar.TabIndex = 8
        Me.btncerrar.Text = "Cerrar"
        Me.btncerrar.UseVisualStyleBackColor = False
        '
        'btnexportar
        '
        Me.btnexportar.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnexportar.Location = New System.Drawing.Point(919, 26)
        Me.btnexportar.Name = "btnexportar"
        Me.btnexportar.Size = New System.Drawing.Size(108, 45)
        Me.btnexportar.TabIndex = 7
        Me.btnexportar.Text = "Exportar"
        Me.btnexportar.UseVisualStyleBackColor = False
        '
        'btnimptiket
        '
        Me.btnimptiket.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnimptiket.Location = New System.Drawing.Point(818, 26)
        Me.btnimptiket.Name = "btnimptiket"
        Me.btnimptiket.Size = New System.Drawing.Size(95, 45)
        Me.btnimptiket.TabIndex = 6
        Me.btnimptiket.Text = "Imp.Tiket"
        Me.btnimptiket.UseVisualStyleBackColor = False
        '
        'btnconsultar
        '
        Me.btnconsultar.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnconsultar.Location = New System.Drawing.Point(717, 26)
        Me.btnconsultar.Name = "btnconsultar"
        Me.btnconsultar.Size = New System.Drawing.Size(95, 45)
        Me.btnconsultar.TabIndex = 6
        Me.btnconsultar.Text = "Consultar"
        Me.btnconsultar.UseVisualStyleBackColor = False
        '
        'cbolocal
        '
        Me.cbolocal.FormattingEnabled = True
        Me.cbolocal.Location = New System.Drawing.Point(227, 51)
        Me.cbolocal.Name = "cbolocal"
        Me.cbolocal.Size = New System.Drawing.Size(149, 26)
        Me.cbolocal.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Yellow
        Me.Label5.Location = New System.Drawing.Point(380, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(123, 18)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Serie | Número"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Yellow
        Me.Label3.Location = New System.Drawing.Point(227, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(132, 18)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Nombre de local"
        '
        'dtfecha2
        '
        Me.dtfecha2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtfecha2.Location = New System.Drawing.Point(89, 53)
        Me.dtfecha2.Name = "dtfecha2"
        Me.dtfecha2.Size = New System.Drawing.Size(132, 24)
        Me.dtfecha2.TabIndex = 3
        '
        'dtFecha1
        '
        Me.dtFecha1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFecha1.Location = New System.Drawing.Point(89, 24)
        Me.dtFecha1.Name = "dtFecha1"
        Me.dtFecha1.Size = New System.Drawing.Size(132, 24)
        Me.dtFecha1.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Yellow
        Me.Label2.Location = New System.Drawing.Point(1, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Fecha Fin"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Yellow
        Me.Label1.Location = New System.Drawing.Point(1, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Fecha Ini"
        '
        'DgvDatos
        '
        Me.DgvDatos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvDatos.Location = New System.Drawing.Point(-1, 95)
        Me.DgvDatos.Name = "DgvDatos"
        Me.DgvDatos.RowHeadersVisible = False
        Me.DgvDatos.RowHeadersWidth = 51
        Me.DgvDatos.RowTemplate.Height = 24
        Me.DgvDatos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvDatos.Size = New System.Drawing.Size(1146, 564)
        Me.DgvDatos.TabIndex = 3
        '
        'imgQR
        '
        Me.imgQR.Location = New System.Drawing.Point(790, 708)
        Me.imgQR.Margin = New System.Windows.Forms.Padding(4)
        Me.imgQR.Name = "imgQR"
        Me.imgQR.Size = New System.Drawing.Size(227, 169)
        Me.imgQR.TabIndex = 88
        Me.imgQR.TabStop = False
        '
        'lblhash
        '
        Me.lblhash.AutoSize = True
        Me.lblhash.Location = New System.Drawing.Point(1045, 672)
        Me.lblhash.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblhash.Name = "lblhash"
        Me.lblhash.Size = New System.Drawing.Size(39, 16)
        Me.lblhash.TabIndex = 89
        Me.lblhash.Text = "Hash"
        '
        'lblserie
        '
        Me.lblserie.AutoSize = True
        Me.lblserie.Location = New System.Drawing.Point(85, 670)
        Me.lblserie.Name = "lblserie"
        Me.lblserie.Size = New System.Drawing.Size(28, 16)
        Me.lblserie.TabIndex = 12
        Me.lblserie.Text = "000"
        '
        'lblcorrelativo
        '
        Me.lblcorrelativo.AutoSize = True
        Me.lblcorrelativo.Location = New System.Drawing.Point(165, 672)
        Me.lblcorrelativo.Name = "lblcorrelativo"
        Me.lblcorrelativo.Size = New System.Drawing.Size(28, 16)
        Me.lblcorrelativo.TabIndex = 12
        Me.lblcorrelativo.Text = "000"
        '
        'FrmconsultaCobranza
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1148, 697)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblcorrelativo)
        Me.Controls.Add(Me.lblserie)
        Me.Controls.Add(Me.lbl_ped_id)
        Me.Controls.Add(Me.lblhash)
        Me.Controls.Add(Me.imgQR)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DgvDatos)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmconsultaCobranza"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DgvDatos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label4 As Label
    Friend WithEvents btncerrar As Button
    Friend WithEvents btnexportar As Button
    Friend WithEvents btnimptiket As Button
    Friend WithEvents btnconsultar As Button
    Friend WithEvents cbolocal As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents dtfecha2 As DateTimePicker
    Friend WithEvents dtFecha1 As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents DgvDatos As DataGridView
    Friend WithEvents txtNumero As TextBox
    Friend WithEvents txtSerie As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents lbl_ped_id As Label
    Friend WithEvents imgQR As PictureBox
    Friend WithEvents lblhash As Label
    Friend WithEvents lblserie As Label
    Friend WithEvents lblcorrelativo As Label
End Class
