''' <summary>
''' Runs a backup while the form is shown, reading the backup and MySQL paths from the clsExportar
''' given to the constructor and advancing a progress bar around the call.
''' </summary>
Public Class frmBarraRespaldos

    Dim objRespaldos As clsExportar
    Dim strRutaRespaldo As String
    Dim strRutaMysql As String
    Public Sub New(ByVal Respaldos As clsExportar)
        InitializeComponent()

        objRespaldos = Respaldos

    End Sub

    Private Sub frmBarraRespaldos_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        strRutaRespaldo = objRespaldos.ObtenerRutaRespaldo()

        prBarra.ForeColor = Color.LightBlue

        strRutaMysql = objRespaldos.ObtenerRutaMySQL()

        prBarra.Value = 66

        prBarra.Refresh()

        ' A failure is only reported to the user, so the bar still reaches 100 and the form closes
        ' either way.
        Try
            objRespaldos.RealizarRespaldos(strRutaRespaldo, strRutaMysql)
        Catch ex As Exception
            MessageBox.Show("Error " + ex.Message, "Mensaje - CarService Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        prBarra.Value = 100

        prBarra.Refresh()

        Me.Close()

    End Sub

End Class
