''' <summary>
''' Shows the tables of location 1 as draggable buttons inside GrpMesas and saves their positions
''' back to the Mesas table. The show button creates one button per row at its stored coordinates.
''' The mouse handlers share movi1, primovi1, posX and posY to drag whichever button is pressed. The
''' save button recovers each table number from its button text and writes that button's current
''' coordinates.
''' </summary>
Public Class frmMesas
    Dim ctrl As New clsBd
    Dim nroMesa As Integer
    Dim movi1 As Boolean
    ''' <summary>
    ''' Set on the first move of a drag, so the grab offset in posX and posY is taken only once per
    ''' press.
    ''' </summary>
    Dim primovi1 As Boolean = False
    Dim posX As Integer = 0
    Dim posY As Integer = 0

    Private Sub btnvermesas_Click(sender As Object, e As EventArgs) Handles btnvermesas.Click
        Dim sSql As String
        Dim i As Integer
        Dim a As Integer
        Dim b As Integer
        Dim c As Integer
        Dim dts As New DataTable

        sSql = "Select mesa_nro,Mesa_psx,mesa_psy,mesa_estado from Mesas Where mesa_loc_id=1"
        dts = ctrl.LlenarDT(sSql)
        ' Showing the tables again replaces the buttons instead of stacking a second set.
        Me.GrpMesas.Controls.Clear()

        For i = 0 To dts.Rows.Count - 1
            If dts.Rows.Count > 0 Then
                Dim nuevoboton As New Button
                Dim t As Type = nuevoboton.GetType
                Dim txt As String
                nroMesa = dts(i)(0)
                a = dts(i)(1)
                b = dts(i)(2)
                ' Name becomes "Button" plus the table number, for example Button7.
                nuevoboton.Name = t.Name + Convert.ToString(nroMesa)
                ' Saving parses the number back from this text starting at character 6, so this
                ' "Mesa " prefix format must stay.
                nuevoboton.Text = "Mesa " + Convert.ToString(nroMesa)
                nuevoboton.Width = 115
                nuevoboton.Height = 68
                nuevoboton.Font = New Font("Arial", 12, FontStyle.Bold)
                nuevoboton.ForeColor = Color.White
                nuevoboton.BackColor = Color.OrangeRed
                nuevoboton.Location = New Point(a, b)
                AddHandler nuevoboton.MouseDown, AddressOf MouseDowEvent
                AddHandler nuevoboton.MouseUp, AddressOf MouseUpEvent
                AddHandler nuevoboton.MouseMove, AddressOf MouseMoveEvent
                Me.GrpMesas.Controls.Add(nuevoboton)
            End If
        Next
    End Sub
    Private Sub ClickEvent(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MessageBox.Show(sender.name)
    End Sub
    Private Sub MouseDowEvent(ByVal sender As System.Object, ByVal e As System.EventArgs)
        movi1 = True
    End Sub
    Private Sub MouseUpEvent(ByVal sender As System.Object, ByVal e As System.EventArgs)
        movi1 = False
        ' Clearing primovi1 makes the next drag capture a fresh grab offset.
        primovi1 = False
    End Sub
    Private Sub MouseMoveEvent(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If movi1 Then
            ' e.X and e.Y are relative to the button, so keeping the press point stops the button
            ' from jumping to put its corner under the cursor.
            If primovi1 = False Then
                primovi1 = True
                posX = e.X
                posY = e.Y
            End If
            ' New position is the old one plus how far the cursor moved from the grab point:
            ' grabbed at (10,20), cursor now at (15,20) moves the button 5 pixels right.
            sender.Location = New System.Drawing.Point((e.X + sender.Location.X) - posX, (e.Y + sender.Location.Y) - posY)
        End If
    End Sub

    Private Sub btnguardarpos_Click(sender As Object, e As EventArgs) Handles btnguardarpos.Click
        Dim num As Integer
        Dim x As Integer
        Dim y As Integer
        Dim strupdate As String

        For Each btn As Control In GrpMesas.Controls
            ' "Mesa 12" gives Mid "12" and Val 12; only three digits are read, so 1234 would save
            ' as 123.
            num = Val(Mid(btn.Text, 6, 3))
            x = btn.Location.X
            y = btn.Location.Y
            strupdate = "Update Mesas Set mesa_psx=" & x & ",mesa_psy=" & y & " Where mesa_nro=" & num & " And mesa_loc_id=1"
            ctrl.actualizaDato(strupdate)
        Next
    End Sub

    Private Sub btnecerrar_Click(sender As Object, e As EventArgs) Handles btnecerrar.Click
        Me.Close()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
    End Sub
End Class
