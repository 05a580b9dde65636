''' <summary>
''' Shown by Main while the program starts. Main sets the two status labels and the progress bar
''' directly, before any message loop runs.
''' </summary>
Public Class frmSplashScreen

    Private Sub frmSplashScreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lblNombreDeAplicacion.Text = My.Application.Info.Title

        lblVersion.Text = "Versión " + My.Application.Info.Version.Major.ToString + "." + My.Application.Info.Version.Minor.ToString

    End Sub

    ''' <summary>
    ''' Forces a repaint now, because no paint happens while Main runs the start-up steps. Main
    ''' changes a text at each step, so the bar is repainted with it.
    ''' </summary>
    Private Sub lblInformacionDeRegistro_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblInformacionDeRegistro.TextChanged, lblInformacionDeRegistro2.TextChanged

        Me.Refresh()

    End Sub

End Class
