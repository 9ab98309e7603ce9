<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMesas
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnecerrar = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.btnguardarpos = New System.Windows.Forms.Button()
        Me.btnvermesas = New System.Windows.Forms.Button()
        Me.GrpMesas = New System.Windows.Forms.GroupBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel1.Controls.Add(Me.btnecerrar)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.btnguardarpos)
        Me.Panel1.Controls.Add(Me.btnvermesas)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1348, 68)
        Me.Panel1.TabIndex = 0
        '
        'btnecerrar
        '
        Me.btnecerrar.BackColor = System.Drawing.Color.Red
        Me.btnecerrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnecerrar.ForeColor = System.Drawing.Color.White
        Me.btnecerrar.Location = New System.Drawing.Point(1221, 15)
        Me.btnecerrar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnecerrar.Name = "btnecerrar"
        Me.btnecerrar.Size = New System.Drawing.Size(111, 43)
        Me.btnecerrar.TabIndex = 4
        Me.btnecerrar.Text = "Cerrar"
        Me.btnecerrar.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(667, 11)
        Me.Button4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(116, 47)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "Eliminar Mesa"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(185, 11)
        Me.Button3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(116, 47)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "Agregar Mesa"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'btnguardarpos
        '
        Me.btnguardarpos.Location = New System.Drawing.Point(384, 11)
        Me.btnguardarpos.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnguardarpos.Name = "btnguardarpos"
        Me.btnguardarpos.Size = New System.Drawing.Size(123, 47)
        Me.btnguardarpos.TabIndex = 1
        Me.btnguardarpos.Text = "Guardar Posición"
        Me.btnguardarpos.UseVisualStyleBackColor = True
        '
        'btnvermesas
        '
        Me.btnvermesas.Location = New System.Drawing.Point(16, 11)
        Me.btnvermesas.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnvermesas.Name = "btnvermesas"
        Me.btnvermesas.Size = New System.Drawing.Size(100, 48)
        Me.btnvermesas.TabIndex = 0
        Me.btnvermesas.Text = "Ver Mesas"
        Me.btnvermesas.UseVisualStyleBackColor = True
        '
        'GrpMesas
        '
        Me.GrpMesas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GrpMesas.Location = New System.Drawing.Point(0, 75)
        Me.GrpMesas.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GrpMesas.Name = "GrpMesas"
        Me.GrpMesas.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GrpMesas.Size = New System.Drawing.Size(1348, 454)
        Me.GrpMesas.TabIndex = 1
        Me.GrpMesas.TabStop = False
        Me.GrpMesas.Text = "Mis Mesas (Salon)"
        '
        'frmMesas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSalmon
        Me.ClientSize = New System.Drawing.Size(1348, 529)
        Me.ControlBox = False
        Me.Controls.Add(Me.GrpMesas)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMesas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Button4 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents btnguardarpos As Button
    Friend WithEvents btnvermesas As Button
    Friend WithEvents GrpMesas As GroupBox
    Friend WithEvents btnecerrar As Button
End Class
