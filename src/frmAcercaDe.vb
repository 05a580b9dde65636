''' <summary>
''' Fills the about dialog on load with license data from Licencia, the database version and the
''' user count. It also shows the last recorded system date on a button click and opens the product
''' site from the link label.
''' </summary>
Public Class frmAcercaDe
    Private Sub frmAcercaDe_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtPruebaDeCompra.Text = Licencia.NoCompra
        txtNombreDeProducto.Text = "CarService Manager"
        txtVersion.Text = VersionDeBaseDeDatos()
        txtClaseDeLicencia.Text = Licencia.LicClas
        txtPeriodoDeLicencia.Text = Licencia.LicType

        ' Only the exact text "Permanente" hides the expiry date; any other license type shows it.
        If Licencia.LicType = "Permanente" Then
            dtpFechaFinLicencia.Visible = False
            lblFechaDeExpiracion.Visible = False
        Else
            dtpFechaFinLicencia.Visible = True
            lblFechaDeExpiracion.Visible = True
        End If

        txtNoDeUsuarios.Text = USersNum()
        dtpFechaIniLicencia.Value = Licencia.FechaActivacion
        ' The end date is set even when its picker is hidden.
        dtpFechaFinLicencia.Value = Licencia.FechaTermino

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        MsgBox(UltimaFechaDeSistemaRegistrada())
    End Sub

    Private Sub LinkLabel1_Click(sender As Object, e As EventArgs) Handles LinkLabel1.Click
        Process.Start("http://www.producto-taller.example")
    End Sub
End Class
