Public NotInheritable Class Splash1


    Private Sub Splash1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Actualizar el texto de Copyright en tiempo de ejecución
        Copyright.Text = "Copyright : DrataVex"

    End Sub

    Private Sub Copyright_Click(sender As Object, e As EventArgs) Handles Copyright.Click

    End Sub

    Private Sub MainLayoutPanel_Click(sender As Object, e As EventArgs) Handles MainLayoutPanel.Click

    End Sub
    Private Sub btnlogin_Click(sender As Object, e As EventArgs) Handles btnlogin.Click
        ' Database and company are assigned before the login is shown, so it opens with this
        ' selection already in place.
        baseDatos = "BDSEBAS"
        empresa = "EVTALIN CHIKEN"
        FrmLogin.Text = "Login :: TURISMO OBTENIA"

        FrmLogin.Show()
    End Sub

    Private Sub cmdsalir_Click(sender As Object, e As EventArgs) Handles cmdsalir.Click
        ' Closes the main window as well, not just this start screen.
        MDIPrincipal.Close()
        Me.Close()
        ' Mono no cierra la ventana principal mientras este modal la deshabilita: End termina el programa.
        End
    End Sub

    Private Sub MainLayoutPanel_Paint(sender As Object, e As PaintEventArgs) Handles MainLayoutPanel.Paint

    End Sub
End Class
