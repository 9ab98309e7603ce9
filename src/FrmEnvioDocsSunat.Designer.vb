<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEnvioDocsSunat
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtserie = New System.Windows.Forms.TextBox()
        Me.txtNumero = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtNroventa = New System.Windows.Forms.TextBox()
        Me.btntxt = New System.Windows.Forms.Button()
        Me.lblmensaje = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtrutaEnvio = New System.Windows.Forms.TextBox()
        Me.txtdocEnvio = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btncerrar = New System.Windows.Forms.Button()
        Me.btnenviar = New System.Windows.Forms.Button()
        Me.btnverificar = New System.Windows.Forms.Button()
        Me.dgsunat = New System.Windows.Forms.DataGridView()
        Me.dgsunatitems = New System.Windows.Forms.DataGridView()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgsunat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgsunatitems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Serie :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(91, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Numero Doc:"
        '
        'txtserie
        '
        Me.txtserie.Location = New System.Drawing.Point(9, 33)
        Me.txtserie.Name = "txtserie"
        Me.txtserie.Size = New System.Drawing.Size(75, 20)
        Me.txtserie.TabIndex = 2
        Me.txtserie.Text = "Serie"
        '
        'txtNumero
        '
        Me.txtNumero.Location = New System.Drawing.Point(94, 33)
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Size = New System.Drawing.Size(63, 20)
        Me.txtNumero.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtNroventa)
        Me.GroupBox1.Controls.Add(Me.btntxt)
        Me.GroupBox1.Controls.Add(Me.lblmensaje)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtrutaEnvio)
        Me.GroupBox1.Controls.Add(Me.txtdocEnvio)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.btncerrar)
        Me.GroupBox1.Controls.Add(Me.btnenviar)
        Me.GroupBox1.Controls.Add(Me.btnverificar)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtNumero)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtserie)
        Me.GroupBox1.Location = New System.Drawing.Point(490, 39)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(508, 246)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Reenvio  de documentos a OSE"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(314, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Nro venta"
        '
        'txtNroventa
        '
        Me.txtNroventa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNroventa.Location = New System.Drawing.Point(317, 34)
        Me.txtNroventa.Name = "txtNroventa"
        Me.txtNroventa.Size = New System.Drawing.Size(67, 21)
        Me.txtNroventa.TabIndex = 14
        '
        'btntxt
        '
        Me.btntxt.Location = New System.Drawing.Point(225, 33)
        Me.btntxt.Name = "btntxt"
        Me.btntxt.Size = New System.Drawing.Size(86, 23)
        Me.btntxt.TabIndex = 13
        Me.btntxt.Text = "GeneraTxt >>"
        Me.btntxt.UseVisualStyleBackColor = True
        '
        'lblmensaje
        '
        Me.lblmensaje.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblmensaje.Location = New System.Drawing.Point(94, 130)
        Me.lblmensaje.Multiline = True
        Me.lblmensaje.Name = "lblmensaje"
        Me.lblmensaje.Size = New System.Drawing.Size(290, 96)
        Me.lblmensaje.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 98)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Ruta de archivo :"
        '
        'txtrutaEnvio
        '
        Me.txtrutaEnvio.Location = New System.Drawing.Point(94, 94)
        Me.txtrutaEnvio.Name = "txtrutaEnvio"
        Me.txtrutaEnvio.Size = New System.Drawing.Size(290, 20)
        Me.txtrutaEnvio.TabIndex = 10
        '
        'txtdocEnvio
        '
        Me.txtdocEnvio.Location = New System.Drawing.Point(94, 67)
        Me.txtdocEnvio.Name = "txtdocEnvio"
        Me.txtdocEnvio.Size = New System.Drawing.Size(290, 20)
        Me.txtdocEnvio.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(26, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Documento :"
        '
        'btncerrar
        '
        Me.btncerrar.Location = New System.Drawing.Point(427, 217)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(75, 23)
        Me.btncerrar.TabIndex = 6
        Me.btncerrar.Text = "Cerrar"
        Me.btncerrar.UseVisualStyleBackColor = True
        '
        'btnenviar
        '
        Me.btnenviar.Location = New System.Drawing.Point(418, 31)
        Me.btnenviar.Name = "btnenviar"
        Me.btnenviar.Size = New System.Drawing.Size(75, 23)
        Me.btnenviar.TabIndex = 5
        Me.btnenviar.Text = "Enviar"
        Me.btnenviar.UseVisualStyleBackColor = True
        '
        'btnverificar
        '
        Me.btnverificar.Location = New System.Drawing.Point(163, 32)
        Me.btnverificar.Name = "btnverificar"
        Me.btnverificar.Size = New System.Drawing.Size(56, 23)
        Me.btnverificar.TabIndex = 4
        Me.btnverificar.Text = "Verificar"
        Me.btnverificar.UseVisualStyleBackColor = True
        '
        'dgsunat
        '
        Me.dgsunat.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgsunat.Location = New System.Drawing.Point(1004, 60)
        Me.dgsunat.Name = "dgsunat"
        Me.dgsunat.Size = New System.Drawing.Size(240, 94)
        Me.dgsunat.TabIndex = 16
        '
        'dgsunatitems
        '
        Me.dgsunatitems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgsunatitems.Location = New System.Drawing.Point(1004, 187)
        Me.dgsunatitems.Name = "dgsunatitems"
        Me.dgsunatitems.Size = New System.Drawing.Size(240, 150)
        Me.dgsunatitems.TabIndex = 17
        '
        'ListView1
        '
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(7, 39)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(482, 333)
        Me.ListView1.TabIndex = 18
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'FrmEnvioDocsSunat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(996, 480)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.dgsunatitems)
        Me.Controls.Add(Me.dgsunat)
        Me.Controls.Add(Me.GroupBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmEnvioDocsSunat"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmEnvioDocsSunat"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgsunat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgsunatitems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtserie As TextBox
    Friend WithEvents txtNumero As TextBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btncerrar As Button
    Friend WithEvents btnenviar As Button
    Friend WithEvents btnverificar As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents txtrutaEnvio As TextBox
    Friend WithEvents txtdocEnvio As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents lblmensaje As TextBox
    Friend WithEvents btntxt As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents txtNroventa As TextBox
    Friend WithEvents dgsunat As DataGridView
    Friend WithEvents dgsunatitems As DataGridView
    Friend WithEvents ListView1 As ListView
End Class
