<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ValeSorteo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ValeSorteo))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ListVale = New System.Windows.Forms.ListBox()
        Me.Lblestado = New System.Windows.Forms.Label()
        Me.BtnEmitir = New System.Windows.Forms.Button()
        Me.Btncerrar = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(207, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Seleccione tipo de Vale"
        '
        'ListVale
        '
        Me.ListVale.FormattingEnabled = True
        Me.ListVale.ItemHeight = 16
        Me.ListVale.Items.AddRange(New Object() {"Sorteo Dia de la madre", "", "Escanea el codigo y participa", "", "1er  Premio: BICIMOTO", "2do Premio: PARRILLA FAMILIAR", "3ER Premio: 1 Pollo a la brasa", "", "Valido hasta el 17 Mayo "})
        Me.ListVale.Location = New System.Drawing.Point(15, 32)
        Me.ListVale.Name = "ListVale"
        Me.ListVale.Size = New System.Drawing.Size(490, 196)
        Me.ListVale.TabIndex = 1
        '
        'Lblestado
        '
        Me.Lblestado.AutoSize = True
        Me.Lblestado.ForeColor = System.Drawing.Color.Red
        Me.Lblestado.Location = New System.Drawing.Point(18, 252)
        Me.Lblestado.Name = "Lblestado"
        Me.Lblestado.Size = New System.Drawing.Size(21, 16)
        Me.Lblestado.TabIndex = 2
        Me.Lblestado.Text = "xx"
        '
        'BtnEmitir
        '
        Me.BtnEmitir.Location = New System.Drawing.Point(12, 282)
        Me.BtnEmitir.Name = "BtnEmitir"
        Me.BtnEmitir.Size = New System.Drawing.Size(171, 53)
        Me.BtnEmitir.TabIndex = 3
        Me.BtnEmitir.Text = "Emitir/Imprimir"
        Me.BtnEmitir.UseVisualStyleBackColor = True
        '
        'Btncerrar
        '
        Me.Btncerrar.Location = New System.Drawing.Point(306, 282)
        Me.Btncerrar.Name = "Btncerrar"
        Me.Btncerrar.Size = New System.Drawing.Size(174, 53)
        Me.Btncerrar.TabIndex = 4
        Me.Btncerrar.Text = "Cerrar/Cancelar"
        Me.Btncerrar.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(268, 33)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(233, 198)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'ValeSorteo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(517, 372)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Btncerrar)
        Me.Controls.Add(Me.BtnEmitir)
        Me.Controls.Add(Me.Lblestado)
        Me.Controls.Add(Me.ListVale)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ValeSorteo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vale de Sorteo"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents ListVale As ListBox
    Friend WithEvents Lblestado As Label
    Friend WithEvents BtnEmitir As Button
    Friend WithEvents Btncerrar As Button
    Friend WithEvents PictureBox1 As PictureBox
End Class
