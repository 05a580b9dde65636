' Shows one report in a new frmReporteador. The form receives the report and its ID, has its field
' list, filter list and text boxes cleared, starts on its first tab, then gets the report name and
' query, is shown modally and is disposed.
Imports CrystalDecisions.CrystalReports.Engine
Module modReportes
    Dim objSql As New clsConexionABaseDeDatos
    Public Sub MostrarReporte(ByVal strReporte As ReportDocument, strtitulo As String, strQuery As String, strNombreReporte As String, strReporteID As String)
        Dim objReporteador As New frmReporteador
        objReporteador.ReporteIDActual = strReporteID
        objReporteador.ReporteActual = strReporte
        objReporteador.lvCamposDeTablas.Items.Clear()
        objReporteador.lvFiltro.Items.Clear()
        objReporteador.txtNombreDePlatilla.Text = ""
        objReporteador.txtCriterio.Text = ""
        objReporteador.txtString.Text = ""
        objReporteador.TabControl1.SelectedTab = objReporteador.TabControl1.TabPages(0)
        ' Trim strips outer spaces, so "  Ventas " gives the caption "Reporte - Ventas".
        objReporteador.Text = "Reporte - " & Trim(strtitulo)
        objReporteador.SetNombreReporte(strNombreReporte)
        objReporteador.SetQueryReporte(strQuery)
        objReporteador.ShowDialog()
        objReporteador.Dispose()
        objReporteador = Nothing
    End Sub
End Module
