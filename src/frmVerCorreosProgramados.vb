' Windows form that lists scheduled e-mails from the vwcorreosprogamados view in a grid. The user
' can narrow the list by send status, a date range and one text column, open related viewer forms,
' or delete a queued mail. The change event of every filter control calls
' MostrarCorreosProgramados, which gets a WHERE clause from FiltroDeBusquedaDeCorreosProgramdos,
' runs it through the shared clsConexionABaseDeDatos object and refills the grid. The button
' handlers read grid cells by index, so they depend on the column order set by the Rows.Add calls.
' Access is decided once in the constructor and exposed through blnTienePermiso.
Imports MySql.Data.MySqlClient

Public Class frmVerCorreosProgramados
#Region "Declaraciones"
    ''' <summary>
    ''' A single connection helper is reused by every query, and each method wraps its one call
    ''' between ConectarBD and CerrarBD.
    ''' </summary>
    Private objSql As New clsConexionABaseDeDatos
    Private blnpermiso As Boolean = True 'True cuando el usuario tenga permiso para correr esta rutina
    ''' <summary>
    ''' Set on each KeyDown in txtValorABuscar and read by the KeyPress that follows for the same
    ''' key.
    ''' </summary>
    Private blnEsCaracterPermitido As Boolean
#End Region

#Region "Inicio de Rutinas"
    Public Sub New()

        ' Esta llamada es exigida por el diseñador.
        InitializeComponent()

        ' Permission code "603" is checked for the session user. When access is denied the form is
        ' still built, so callers must read blnTienePermiso before showing it, as the handlers
        ' below do for frmCLientes and frmOrdenDeServicio.
        If UsuarioTieneAccesoA(strUsuarioDeSesion, "603") = False Then
            blnpermiso = False
        End If

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    ''' <summary>
    ''' Returns the result of the constructor's check and does not query access again.
    ''' </summary>
    Function blnTienePermiso() As Boolean
        Return blnpermiso
    End Function
#End Region

#Region "Conexión con base de datos"
    ''' <summary>
    ''' Loads every row of the view, unfiltered and ordered by FechaEnvio, in the same
    ''' fourteen-column order as MostrarCorreosProgramados. The grid is cleared first, so it stays
    ''' empty when ConectarBD returns False.
    ''' </summary>
    Private Sub LlenarGridDeCorreosProgramados()
        Dim dtConsulta As New DataTable
        dgvCorreosDeSeguimiento.Rows.Clear()

        If objSql.ConectarBD Then
            dtConsulta = objSql.ObtenerDatos("Select * From vwcorreosprogamados " & _
                                            "Order by FechaEnvio")

            ' The connection is closed before the loop because the rows are already held in the
            ' returned DataTable.
            objSql.CerrarBD()

            For Each rowA As DataRow In dtConsulta.Rows
                With rowA
                    dgvCorreosDeSeguimiento.Rows.Add(.Item("LineID"), _
                                                   .Item("FechaEnvio"), _
                                                   .Item("StatusDeEnvio"), _
                                                   .Item("ClienteID"), _
                                                   .Item("Nombre"), _
                                                   .Item("TipoDeCorreo"), _
                                                   .Item("EnviarNDias"), _
                                                   .Item("DescripcionDeReferencia"), _
                                                   .Item("LoteOrigen"), _
                                                   .Item("DescripcionDeSecuencia"), _
                                                   .Item("TituloCorreo"), _
                                                   .Item("CuentaDeCorreo"), _
                                                   .Item("AsuntoCorreo"), _
                                                   .Item("CuerpoCorreo"))
                End With
            Next
        End If
    End Sub

    ''' <summary>
    ''' Deletes from CorreosPorEnviar by LineID, the value in grid column 0. Str puts a leading
    ''' space before positive numbers, so Str(15) gives " 15", and the SQL text accepts that.
    ''' Nothing happens when ConectarBD fails.
    ''' </summary>
    Private Sub BorrarCorreoSeleccionado(ByVal CorreoID As Integer)
        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos("Delete From CorreosPorEnviar " & _
                                        "Where LineID = " & Str(CorreoID))
            objSql.CerrarBD()

        End If
    End Sub

#End Region

#Region "Mis rutinas"
    ''' <summary>
    ''' Central refresh, called by Load, by deletion and by every filter-control change event. The
    ''' two date arguments are passed empty because the filter builder reads txtDeFecha and
    ''' txtAFecha directly.
    ''' </summary>
    Private Sub MostrarCorreosProgramados()
        Dim strQuery As String = FiltroDeBusquedaDeCorreosProgramdos(cboStatusDeCorreos.Text, _
                                                             cboFiltrarPor.Text, _
                                                             "", "", _
                                                             cboConceptoDeFiltro.Text, _
                                                             txtValorABuscar.Text)
        Dim dtConsulta As New DataTable
        ' The grid is cleared before connecting, so a failed connection leaves an empty grid
        ' instead of stale rows.
        dgvCorreosDeSeguimiento.Rows.Clear()

        ' The alias O is needed because every condition from the filter builder is written as
        ' O.column.
        Dim strSqlParaFiltro As String = "Select * From vwCorreosProgamados O  " & _
                                            "Where " & Trim(strQuery) & " " & _
                                            "ORder by FechaEnvio"

        If objSql.ConectarBD Then
            dtConsulta = objSql.ObtenerDatos(strSqlParaFiltro)
            objSql.CerrarBD()
            For Each rowA As DataRow In dtConsulta.Rows
                With rowA
                    ' This column order fixes the indexes the handlers read: 0 LineID, 3
                    ' ClienteID, 8 LoteOrigen, 10 TituloCorreo.
                    dgvCorreosDeSeguimiento.Rows.Add(.Item("LineID"), _
                                                  .Item("FechaEnvio"), _
                                                  .Item("StatusDeEnvio"), _
                                                  .Item("ClienteID"), _
                                                  .Item("Nombre"), _
                                                  .Item("TipoDeCorreo"), _
                                                  .Item("EnviarNDias"), _
                                                  .Item("DescripcionDeReferencia"), _
                                                  .Item("LoteOrigen"), _
                                                  .Item("DescripcionDeSecuencia"), _
                                                  .Item("TituloCorreo"), _
                                                  .Item("CuentaDeCorreo"), _
                                                  .Item("AsuntoCorreo"), _
                                                  .Item("CuerpoCorreo"))
                End With
            Next
        End If
    End Sub
    Private Function FiltroDeBusquedaDeCorreosProgramdos(ByVal strStatus As String, ByVal strFiltrarPor As String, _
                                                         ByVal strDeFecha As String, ByVal strAFecha As String, _
                                                         ByVal strBuscarPor As String, _
                                                         ByVal strValorABuscar As String) As String

        Dim strFiltro As String = ""

        Select Case strStatus
            Case "Pendientes"
                strFiltro = " O.StatusDeEnvio Like 'Pendiente' "
            Case "Enviados"
                strFiltro = " O.StatusDeEnvio Like 'Enviado' "
            Case "Todos"
                strFiltro = " O.StatusDeEnvio Like '%%' "
        End Select

        If strFiltrarPor = "Todas" Then
            Return strFiltro
        End If
        If strFiltrarPor = "Filtrar" Then
            ' A bound is added only for text that IsDate accepts; an empty or unparseable field
            ' adds nothing. CDate reads the local short date written by the calendar buttons, and
            ' Format rewrites it as yyyy-MM-dd for the comparison. Both bounds are inclusive.
            If Trim(txtDeFecha.Text) <> "" AndAlso IsDate(txtDeFecha.Text) Then
                strFiltro = strFiltro & " And O.FechaEnvio >= '" & Format(CDate(txtDeFecha.Text), "yyyy-MM-dd") & "'"
            End If
            If Trim(txtAFecha.Text) <> "" AndAlso IsDate(txtAFecha.Text) Then
                strFiltro = strFiltro & " And O.FechaEnvio <= '" & Format(CDate(txtAFecha.Text), "yyyy-MM-dd") & "'"
            End If
            ' Backslashes are doubled first and single quotes second, so the value stays inside
            ' the quoted literal. For example, a\b becomes a\\b and O'Brien becomes O''Brien.
            ' Percent and underscore are not escaped, so they still act as LIKE wildcards.
            Dim strValor As String = Replace(Replace(Trim(strValorABuscar), "\", "\\"), "'", "''")
            ' Each option wraps the value in % on both sides, giving a contains match. An empty
            ' value yields '%%', which keeps every row whose column is not null. An unrecognised
            ' option adds no condition.
            Select Case strBuscarPor
                Case "Lote de Origen"
                    strFiltro = strFiltro & " And O.LoteOrigen Like '%" & strValor & "%'"
                Case "Clave de Cliente"
                    strFiltro = strFiltro & " And O.ClienteID Like '%" & strValor & "%'"
                Case "Nombre de Cliente"
                    strFiltro = strFiltro & " And O.Nombre Like '%" & strValor & "%'"
                Case "Titulo de Correo"
                    strFiltro = strFiltro & " And O.TituloCorreo Like '%" & strValor & "%'"
                Case "Asunto"
                    strFiltro = strFiltro & " And O.AsuntoCorreo Like '%" & strValor & "%'"
                Case "Cuerpo de Correo"
                    strFiltro = strFiltro & " And O.CuerpoCorreo Like '%" & strValor & "%'"

            End Select
        End If

        Return strFiltro
    End Function

#End Region

#Region "Eventos de los controles"
    Private Sub frmVerCorreosProgramados_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cboStatusDeCorreos.Text = "Pendientes"
        cboFiltrarPor.Text = "Todos"

        MostrarCorreosProgramados()
    End Sub

    Private Sub cmdVerCorreoSeleccionado_Click(sender As System.Object, e As System.EventArgs) Handles cmdVerCorreoSeleccionado.Click
        Dim frmA As New frmVisorDeCorreos

        If dgvCorreosDeSeguimiento.RowCount > 0 Then
            ' RegistroAConsultar gets LineID from column 0, and the title box gets TituloCorreo
            ' from column 10. The viewer is disposed even when the grid is empty and it was never
            ' shown.
            frmA.RegistroAConsultar = dgvCorreosDeSeguimiento.CurrentRow.Cells(0).Value
            frmA.txtTituloDeCorreo.Text = dgvCorreosDeSeguimiento.CurrentRow.Cells(10).Value
            frmA.ShowDialog()

        End If
        frmA.Dispose()
    End Sub

    Private Sub dgvCorreosDeSeguimiento_DoubleClick(sender As Object, e As System.EventArgs) Handles dgvCorreosDeSeguimiento.DoubleClick
        ' A double click reuses the button's handler only while the button is enabled.
        If cmdVerCorreoSeleccionado.Enabled Then
            cmdVerCorreoSeleccionado_Click(sender, e)
        End If

    End Sub
    Private Sub cmdEliminarCorreoSeleccionado_Click(sender As System.Object, e As System.EventArgs) Handles cmdEliminarCorreoSeleccionado.Click
        If dgvCorreosDeSeguimiento.RowCount > 0 Then
            ' Deletion needs confirmation; Cancel leaves both the row and the grid untouched.
            If MsgBox("Se eliminará el correo definitivamente, ¿desea continuar?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, _
                      "Pregunta") = MsgBoxResult.Ok Then
                ' The reload keeps the current status and search filters.
                BorrarCorreoSeleccionado(dgvCorreosDeSeguimiento.CurrentRow.Cells(0).Value)
                MostrarCorreosProgramados()
            End If
        End If
    End Sub

    Private Sub cmdDeFecha_Click(sender As System.Object, e As System.EventArgs) Handles cmdDeFecha.Click
        Dim frmA As New frmFecha

        ' Left and Top position the calendar dialog; the to-date button uses 535 instead of 362.
        frmA.Left = 362
        frmA.Top = 78
        frmA.ShowDialog()
        ' Any other strAccion clears the field. Writing the text raises TextChanged, which reloads
        ' the grid.
        If frmA.strAccion = "Fecha Seleccionada" Then
            txtDeFecha.Text = frmA.MonthCalendar1.SelectionStart.ToShortDateString
        Else
            txtDeFecha.Text = ""
        End If
    End Sub

    Private Sub cmdAFecha_Click(sender As System.Object, e As System.EventArgs) Handles cmdAFecha.Click
        Dim frmA As New frmFecha

        frmA.Left = 535
        frmA.Top = 78
        frmA.ShowDialog()
        If frmA.strAccion = "Fecha Seleccionada" Then
            txtAFecha.Text = frmA.MonthCalendar1.SelectionStart.ToShortDateString
        Else
            txtAFecha.Text = ""
        End If
    End Sub

    Private Sub cboFiltrarPor_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboFiltrarPor.SelectedIndexChanged
        ' Only "Filtrar" enables the date and search controls. Otherwise, clearing txtDeFecha,
        ' txtAFecha and txtValorABuscar raises their TextChanged handlers when they held text, and
        ' the grid reloads with the status condition alone. This handler never calls
        ' MostrarCorreosProgramados itself.
        If cboFiltrarPor.Text = "Filtrar" Then
            cmdDeFecha.Enabled = True
            txtDeFecha.Enabled = True
            cmdAFecha.Enabled = True
            txtAFecha.Enabled = True
            lblValorABuscar.Enabled = True
            cboConceptoDeFiltro.Enabled = True
            lblBuscarPor.Enabled = True
            txtValorABuscar.Enabled = True

        Else
            cmdDeFecha.Enabled = False
            txtDeFecha.Text = ""
            txtDeFecha.Enabled = False
            cmdAFecha.Enabled = False
            txtAFecha.Text = ""
            txtAFecha.Enabled = False
            lblValorABuscar.Enabled = False
            cboConceptoDeFiltro.Enabled = False
            cboConceptoDeFiltro.Text = ""
            lblBuscarPor.Enabled = False
            txtValorABuscar.Text = ""
            txtValorABuscar.Enabled = False
        End If
    End Sub

    Private Sub cboStatusDeCorreos_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboStatusDeCorreos.SelectedIndexChanged
        MostrarCorreosProgramados()
    End Sub

    Private Sub cboConceptoDeFiltro_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboConceptoDeFiltro.SelectedIndexChanged
        MostrarCorreosProgramados()
    End Sub

    ''' <summary>
    ''' Every keystroke runs a new database query and refills the grid.
    ''' </summary>
    Private Sub txtValorABuscar_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtValorABuscar.TextChanged
        MostrarCorreosProgramados()
    End Sub

    Private Sub txtDeFecha_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtDeFecha.TextChanged
        MostrarCorreosProgramados()
    End Sub

    Private Sub txtAFecha_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtAFecha.TextChanged
        MostrarCorreosProgramados()
    End Sub

    Private Sub cmdVerDatosDelCliente_Click(sender As System.Object, e As System.EventArgs) Handles cmdVerDatosDelCliente.Click
        Dim frmA As New frmCLientes

        ' The target form sets this flag in its own constructor. When access is denied, the form
        ' is disposed without being shown.
        If Not frmA.blnTienePermiso Then
            frmA.Dispose()
            Exit Sub
        End If

        If dgvCorreosDeSeguimiento.RowCount > 0 Then
            ' ClienteID comes from column 3.
            frmA.RegistroAConsultar = dgvCorreosDeSeguimiento.CurrentRow.Cells(3).Value
            frmA.ShowDialog()

        End If
        frmA.Dispose()
    End Sub

    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles cmdVerOrdenDeServicio.Click
        Dim frmA As New frmOrdenDeServicio

        If Not frmA.blnTienePermiso Then
            frmA.Dispose()
            Exit Sub
        End If

        If dgvCorreosDeSeguimiento.RowCount > 0 Then
            ' LoteOrigen comes from column 8. The grid click handler enables this button only for
            ' lots that begin with "OS".
            frmA.RegistroAConsultar = dgvCorreosDeSeguimiento.CurrentRow.Cells(8).Value
            frmA.ShowDialog()

        End If
        frmA.Dispose()
    End Sub

    Private Sub dgvCorreosDeSeguimiento_Click(sender As Object, e As System.EventArgs) Handles dgvCorreosDeSeguimiento.Click
        ' Trim removes surrounding spaces before the first two characters are compared, so a value
        ' such as "  OS12" also enables the button. With an empty grid, the button keeps its
        ' previous state.
        If dgvCorreosDeSeguimiento.RowCount > 0 Then
            'si no es un lote de origen, no activa el comando para ver la orden
            If Strings.Left(Trim(dgvCorreosDeSeguimiento.CurrentRow.Cells(8).Value), 2) = "OS" Then
                cmdVerOrdenDeServicio.Enabled = True
            Else
                cmdVerOrdenDeServicio.Enabled = False
            End If
        End If
    End Sub

    Private Sub txtValorABuscar_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtValorABuscar.KeyDown
        ' The flag is reset on every key, so only the current key is judged.
        blnEsCaracterPermitido = True

        If CaracterEsComillaSencilla(sender, e) Then
            blnEsCaracterPermitido = False
        End If


    End Sub

    Private Sub txtValorABuscar_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtValorABuscar.KeyPress
        ' KeyDown runs before KeyPress for the same key, so the flag reflects this key, and
        ' setting Handled discards the character. Pasted text does not pass through KeyPress, so
        ' the escaping in the filter builder still applies to it.
        If Not blnEsCaracterPermitido Then
            e.Handled = True
            Exit Sub
        End If
    End Sub

#End Region
End Class
