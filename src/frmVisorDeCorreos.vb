' Shows one scheduled email, picked by the numeric record id given before the form opens. On load
' it reads that row from the database, fills the form fields, then fills the subject and body with
' placeholders replaced according to the batch origin.
Imports MySql.Data.MySqlClient

Public Class frmVisorDeCorreos
    Dim objSql As New clsConexionABaseDeDatos
    Dim strRegistroAConsultar As String
    ''' <summary>
    ''' Set this before showing the form, since the Load handler reads it once.
    ''' </summary>
    Public Property RegistroAConsultar As String
        Get
            RegistroAConsultar = strRegistroAConsultar
        End Get
        Set(value As String)
            strRegistroAConsultar = value
        End Set
    End Property

    Private Sub frmVisorDeCorreos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim txtAux As New TextBox
        ' Val returns 0 for non-numeric text ("abc" gives 0), so nothing is queried; "12x" gives
        ' 12.
        If 0 < Val(strRegistroAConsultar) Then
            Dim dtDatosCorreo As New Data.DataTable
            If objSql.ConectarBD = True Then
                ' Str puts a leading space before positive numbers, which Trim removes, so "12x"
                ' becomes "12".
                dtDatosCorreo = objSql.ObtenerDatos("Select * From vwCorreosProgamados Where LineID = " & Trim(Str(Val(strRegistroAConsultar))))
                objSql.CerrarBD()
            End If
            ' If no row comes back, or the connection failed, the fields stay empty.
            If dtDatosCorreo.Rows.Count > 0 Then
                With dtDatosCorreo.Rows(0)
                    txtTituloDeCorreo.Text = .Item("TituloCorreo")
                    txtNDias.Text = .Item("EnviarNDias")
                    cboStatus.Text = .Item("StatusDeEnvio")
                    txtInidicacionesDeEnvio.Text = .Item("DescripcionDeReferencia")
                    dtpProgParaEnviar.Value = .Item("FechaEnvio")
                    ' An "OS" origin substitutes using the batch value and "PRG" uses the client
                    ' id; any other prefix leaves the subject and body empty.
                    If Microsoft.VisualBasic.Left(Trim(.Item("LoteOrigen")), 2) = "OS" Then
                        txtAsunto.Text = SustituirCamposDeOrdDeServYClientes(.Item("AsuntoCorreo"), .Item("LoteOrigen"))
                        lblStatus.Text = SustituirCamposDeOrdDeServYClientes(.Item("CuerpoCorreo"), .Item("LoteOrigen"))
                    End If
                    If Microsoft.VisualBasic.Left(Trim(.Item("LoteOrigen")), 3) = "PRG" Then
                        txtAsunto.Text = SustituirCamposDeEnvioDirectoAClientes(.Item("AsuntoCorreo"), .Item("ClienteID"))
                        lblStatus.Text = SustituirCamposDeEnvioDirectoAClientes(.Item("CuerpoCorreo"), .Item("ClienteID"))
                    End If
                End With
            End If
        End If
    End Sub
End Class
