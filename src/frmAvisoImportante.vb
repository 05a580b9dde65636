' Handles the buttons of a license notice form. One opens the activation dialog, prefilled with
' the current license's customer and email. The other two open web pages for license renewal and
' video training in the default browser.
Option Strict Off
Option Explicit On

Public Class frmAvisoImportante

    Private Sub cmdReactivarLicencia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReactivarLicencia.Click

        Dim frmNuevaVersion As New frmActivarAplicacion
        frmNuevaVersion.txtUsuario.Text = Licencia.Cliente
        frmNuevaVersion.txtCorreo.Text = Licencia.Email
        ' ShowDialog blocks until the activation form is closed.
        frmNuevaVersion.ShowDialog()

        Exit Sub

    End Sub

    Private Sub cmdRenovarLicencia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRenovarLicencia.Click

        Process.Start("http://licencias.example/renovacion-de-licencia/")

    End Sub

    Private Sub cmdAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAyuda.Click
        Process.Start("http://licencias.example/capacitacion-en-video/")
    End Sub
End Class
