' Lists supplier liabilities (pasivos) in a grid, filtered by status, date range and a search
' concept, and shows the grand total, the balance and the percent still pending below it. Each
' filter control's change handler calls MostrarPasivosSegunFiltro. That method asks
' FiltroDeBusquedaDePasivos for a WHERE clause built from the control values, runs one MySQL
' select joining pasivoshdr with Proveedores, and refills dgvPasivos. The action buttons open
' modal forms after checking each form's blnTienePermiso, and most of them reload the grid once
' the form closes. The grid's first column holds NoPasivo, which VerPasivoSeleccionada hands to
' frmPasivos.
Imports MySql.Data.MySqlClient

Public Class uctlCuentasPorPagar

#Region "Declaraciones"
    ''' <summary>
    ''' Connection helper shared by every reload, which opens it, runs one query and closes it, in
    ''' that order.
    ''' </summary>
    Dim objSql As New clsConexionABaseDeDatos
    Dim objDataView As New DataView
#End Region

#Region "Mostrar Datos"
    ''' <summary>
    ''' Clears and rebuilds the grid from scratch on every call. Rows.Add fills the cells by
    ''' position, so the select's column order must match the grid's column order. The first column
    ''' must stay NoPasivo, because VerPasivoSeleccionada reads it.
    ''' </summary>
    Public Sub MostrarPasivosSegunFiltro()
        Dim strPasivoIDActual As String
        Dim strFechaActual As Date
        Dim intDiasTranscurridos As Integer
        Dim strStatusIDActual As String
        Dim strIDActual As String
        Dim strNombreActual As String
        Dim strImporteActual As Double
        Dim strSaldoActual As Double
        Dim strReferenciaActual As String
        Dim strComentariosActual As String
        ' Running sums of Total and Saldo, shown with two decimals after the loop. The percent
        ' pending is balance divided by total, times 100, and a zero total shows 0 instead of
        ' dividing. For example, a total of 2000 with a balance of 500 shows 25.00.
        Dim dblGranTotal As Double = 0
        Dim dblGranSaldo As Double = 0
        Dim strFiltroDeBusqueda As String = ""
        Dim strOrdenDeSelect As String

        'Default el filtro
        strFiltroDeBusqueda = FiltroDeBusquedaDePasivos(cboStatusDePasivos.Text, cboFiltrarPor.Text, "", "", cboConceptoDeFiltro.Text, txtValorABuscar.Text)

        'Construye el string del Select
        strOrdenDeSelect = "Select F.NoPasivo, F.FechaPasivo, DATEDIFF(Now(),F.FechaPasivo) as DiasTtranscurridos, F.Status, " & _
                                              "F.ProveedorID, C.Nombre, F.Total, F.Saldo, F.Referencia, F.Comentarios " & _
                            "  from pasivoshdr F " & _
                           "       Left Outer Join Proveedores C On F.ProveedorID = C.ProveedorID " & _
                                   strFiltroDeBusqueda & " Order by F.NoPasivo;"

        Dim objDataTable As New DataTable
        Dim objCurrentRow As DataRow

        'Limpia el dgv
        dgvPasivos.Rows.Clear()

        ' The connection is closed right after ObtenerDatos returns a DataTable, so the loop below
        ' works only on rows held in memory.
        objSql.ConectarBD()
        objDataTable = objSql.ObtenerDatos(strOrdenDeSelect)
        objSql.CerrarBD()

        For Each objCurrentRow In objDataTable.Rows
            strPasivoIDActual = objCurrentRow.Item("NoPasivo")
            strFechaActual = objCurrentRow.Item("FechaPasivo")
            ' DATEDIFF(Now(), FechaPasivo) gives whole days elapsed, so a liability dated ten days
            ' ago shows 10.
            intDiasTranscurridos = objCurrentRow.Item("DiasTtranscurridos")
            strStatusIDActual = objCurrentRow.Item("Status")
            strIDActual = objCurrentRow.Item("ProveedorID")
            ' Nombre comes from the left-joined Proveedores table and is NULL when no supplier
            ' matches. ToString turns that NULL into an empty string.
            strNombreActual = objCurrentRow.Item("Nombre").ToString()
            strImporteActual = objCurrentRow.Item("Total")
            ' The next step shows and sums any balance below 0.01 as zero, negatives included.
            ' This matches the 0.01 threshold that FiltroDeBusquedaDePasivos uses to split Pagadas
            ' from Con Saldo. For example, a saldo of 0.004 shows 0 and adds nothing to the grand
            ' balance.
            strSaldoActual = objCurrentRow.Item("Saldo")

            'Avoid small value amount to show on the screen
            If strSaldoActual < 0.01 Then strSaldoActual = 0

            strReferenciaActual = objCurrentRow.Item("Referencia").ToString()
            strComentariosActual = objCurrentRow.Item("Comentarios").ToString()

            'Ahora visualizarlo
            dgvPasivos.Rows.Add(strPasivoIDActual, strFechaActual, intDiasTranscurridos, strStatusIDActual, strIDActual, strNombreActual, strImporteActual, strSaldoActual, strReferenciaActual, strComentariosActual)

            'Save grand total and grand balance 
            dblGranTotal = dblGranTotal + strImporteActual
            ' The balance sum uses the clamped value while the total uses Total unchanged, so the
            ' two sums can differ slightly from a plain database sum.
            dblGranSaldo = dblGranSaldo + strSaldoActual
        Next

        'Show grand total
        numTotal.Text = Format(dblGranTotal, "#######0.00")

        'Show grand balance
        numSaldo.Text = Format(dblGranSaldo, "#######0.00")

        'Show porcentaje pendiente de cobro
        numPctjePendDeCobro.Text = Format(IIf(dblGranTotal = 0, 0, (dblGranSaldo / dblGranTotal) * 100), "#######0.00")

    End Sub

    ''' <summary>
    ''' Returns a WHERE clause that is appended to the select in MostrarPasivosSegunFiltro and uses
    ''' its aliases F and C. The date bounds are read from txtDeFecha and txtAFecha on this control.
    ''' A box that trims to empty is skipped; otherwise CDate parses its text in the current culture
    ''' and it is written as yyyy-MM-dd text for MySQL.
    ''' </summary>
    Public Function FiltroDeBusquedaDePasivos(ByVal strOpcionSeleccionada As String,
                                              ByVal strFiltrarPor As String, ByVal strDeFecha As String, ByVal strAFecha As String, ByVal strBuscarPor As String, ByVal strValorABuscar As String) As String
        Dim strWhereClause As String = ""

        'Filtro principal
        Select Case strOpcionSeleccionada
            Case "En Captura"
                strWhereClause = " Where F.Status = 'En Captura'"
            Case "Registradas"
                strWhereClause = " Where F.Status = 'Registrada'"
            Case "Pagadas"
                ' Paid and pending are split at 0.01, so a saldo of exactly 0.01 counts as Con
                ' Saldo.
                strWhereClause = " Where F.Saldo < 0.01 "
            Case "Con Saldo"
                strWhereClause = " Where F.Saldo >= 0.01 "
            Case "Todas"
                ' LIKE '%%' matches every non-null folio, so "Todas" still yields a Where that
                ' later " And" conditions can attach to.
                strWhereClause = " Where F.NoPasivo Like '%%' "
        End Select

        'Si FiltraPor = Todas, entonces solo retornar el where principal. 
        If strFiltrarPor = "Todas" Then
            ' With FiltrarPor set to Todas, the dates and the search value are ignored even if
            ' their boxes hold text.
            Return strWhereClause
        Else
            'Agregar condiciones según valores a buscar
            'Fecha del Pasivo
            If strFiltrarPor = "Filtrar" Then
                'Solo si hay un valor definido para FechaInicialBuscar, se valida, de lo contrario, se omite 
                If Trim(Me.txtDeFecha.Text) <> "" Then strWhereClause = strWhereClause & " And f.FechaPasivo >= '" & Format(CDate(Me.txtDeFecha.Text), "yyyy-MM-dd") & "'"

                'Solo si hay un valor definido para FechaFinalBuscar, se valida, de lo contrario, se omite
                If Trim(Me.txtAFecha.Text) <> "" Then strWhereClause = strWhereClause & " And f.FechaPasivo <= '" & Format(CDate(Me.txtAFecha.Text), "yyyy-MM-dd") & "'"

                'Concepto de búsqueda
                Select Case strBuscarPor
                    ' Each concept adds LIKE '%value%' on one column, with the value trimmed and
                    ' passed through MySqlHelper.EscapeString. An empty value gives '%%', which
                    ' matches any non-null value in that column.
                    Case "Folio de Pasivo"
                        strWhereClause = strWhereClause & " And F.NoPasivo Like '%" & MySqlHelper.EscapeString(Trim(strValorABuscar)) & "%'"
                    Case "Clave de Proveedor"
                        strWhereClause = strWhereClause & " And F.ProveedorID Like '%" & MySqlHelper.EscapeString(Trim(strValorABuscar)) & "%'"
                    Case "Nombre de Proveedor"
                        ' Relies on the Proveedores alias C from the join in
                        ' MostrarPasivosSegunFiltro, so this clause only works inside that query.
                        strWhereClause = strWhereClause & " And C.Nombre Like '%" & MySqlHelper.EscapeString(Trim(strValorABuscar)) & "%'"
                    Case "Referencia"
                        strWhereClause = strWhereClause & " And F.Referencia Like '%" & MySqlHelper.EscapeString(Trim(strValorABuscar)) & "%'"
                    Case "Comentarios"
                        strWhereClause = strWhereClause & " And F.Comentarios Like '%" & MySqlHelper.EscapeString(Trim(strValorABuscar)) & "%'"
                End Select

            End If

            Return strWhereClause
        End If

    End Function

#End Region

#Region "Mostrar Pasivo"
    ''' <summary>
    ''' Exits quietly if the grid is empty or the current row's first cell is blank. Otherwise it
    ''' passes that cell's NoPasivo to frmPasivos as RegistroAConsultar. The permission check runs
    ''' on the new form, which is disposed if permission is denied.
    ''' </summary>
    Public Sub VerPasivoSeleccionada()

        'Validar que haya registros en el grid
        If Me.dgvPasivos.RowCount = 0 Then Exit Sub

        'Si la clave en blanco o el primer registro no tiene clave, entonces salir
        If Trim(Me.dgvPasivos.CurrentRow.Cells(0).Value) = "" Then Exit Sub

        'Muestra el form
        Dim frmABC As New frmPasivos()

        'Validar que el usuario tenga permisos
        If frmABC.blnTienePermiso = False Then
            frmABC.Dispose()
            Exit Sub
        End If

        'Dar valor al único parámetro necesario que se requiere para mostrarlo
        frmABC.RegistroAConsultar = dgvPasivos.CurrentRow.Cells(0).Value

        ' ShowDialog blocks until the user closes the form, so Dispose and the callers' grid
        ' reload run only afterwards.
        frmABC.ShowDialog()
        frmABC.Dispose()

    End Sub

#End Region

#Region "Otros Botones"

    ''' <summary>
    ''' Opens the supplier form modally. The grid is not reloaded after it closes.
    ''' </summary>
    Private Sub cmdProveedores_Click(sender As System.Object, e As System.EventArgs) Handles cmdProveedores.Click
        Dim objProveedores As New frmProveedores()
        'Validar que el usuario tenga permisos
        If objProveedores.blnTienePermiso = False Then
            objProveedores.Dispose()
            Exit Sub
        End If
        objProveedores.ShowDialog()
        objProveedores.Dispose()
    End Sub

    ''' <summary>
    ''' Reloads the grid after the modal form closes, so a newly captured liability appears under
    ''' the current filters.
    ''' </summary>
    Private Sub cmdNuevaPasivo_Click(sender As System.Object, e As System.EventArgs) Handles cmdNuevoPasivo.Click
        Dim objNuevaPasivo As New frmPasivos()

        'Validar que el usuario tenga permisos
        If objNuevaPasivo.blnTienePermiso = False Then
            objNuevaPasivo.Dispose()
            Exit Sub
        End If
        objNuevaPasivo.ShowDialog()
        objNuevaPasivo.Dispose()
        MostrarPasivosSegunFiltro()

    End Sub

    ''' <summary>
    ''' Reloads after the form closes, so balances changed by a registered advance show in the grid.
    ''' </summary>
    Private Sub cmdRegistrarAnticipo_Click(sender As System.Object, e As System.EventArgs) Handles cmdRegistrarAnticipo.Click
        Dim objABC As New frmRegistrarAnticiposProveedores()

        'Validar que el usuario tenga permisos
        If objABC.blnTienePermiso = False Then
            objABC.Dispose()
            Exit Sub
        End If

        objABC.ShowDialog()
        objABC.Dispose()
        MostrarPasivosSegunFiltro()
    End Sub

    ''' <summary>
    ''' Reloads after the form closes, so applied payments lower the shown saldo and can move rows
    ''' between Pagadas and Con Saldo.
    ''' </summary>
    Private Sub cmdAplicarAnticipoPago_Click(sender As System.Object, e As System.EventArgs) Handles cmdAplicarAnticipoPago.Click
        Dim objABC As New frmPagosAProveedores()

        'Validar que el usuario tenga permisos
        If objABC.blnTienePermiso = False Then
            objABC.Dispose()
            Exit Sub
        End If

        objABC.ShowDialog()
        objABC.Dispose()
        MostrarPasivosSegunFiltro()
    End Sub

    ''' <summary>
    ''' Unlike the other action buttons, this one does not reload the grid after its form closes.
    ''' </summary>
    Private Sub cmdRegistrarOtrosGastos_Click(sender As System.Object, e As System.EventArgs) Handles cmdRegistrarOtrosGastos.Click
        Dim objABC As New frmRegOtrosEgresos()

        'Validar que el usuario tenga permisos
        If objABC.blnTienePermiso = False Then
            objABC.Dispose()
            Exit Sub
        End If

        objABC.ShowDialog()
        objABC.Dispose()
    End Sub

#End Region

#Region "Cambio en filtros"

    ''' <summary>
    ''' Reloads the grid first, then enables or disables the date and search controls. When leaving
    ''' Filtrar, clearing txtDeFecha, txtAFecha and txtValorABuscar raises their TextChanged
    ''' handlers, and each of those queries the database again.
    ''' </summary>
    Private Sub cboFiltrarPor_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboFiltrarPor.SelectedIndexChanged
        MostrarPasivosSegunFiltro()

        If Me.cboFiltrarPor.Text = "Filtrar" Then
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

    ''' <summary>
    ''' Only the strAccion value "Fecha Seleccionada" takes the calendar's SelectionStart as a
    ''' culture short date; any other outcome blanks the box. Setting the text raises
    ''' txtDeFecha_TextChanged, which reloads the grid, and CDate later parses that same short date
    ''' format.
    ''' </summary>
    Private Sub cmdDeFecha_Click(sender As System.Object, e As System.EventArgs) Handles cmdDeFecha.Click
        Dim objselectorDeFecha As New frmFecha

        objselectorDeFecha.Left = 330
        objselectorDeFecha.Top = 125
        objselectorDeFecha.ShowDialog()

        If objselectorDeFecha.strAccion = "Fecha Seleccionada" Then
            txtDeFecha.Text = objselectorDeFecha.MonthCalendar1.SelectionStart.ToShortDateString
        Else
            txtDeFecha.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Same flow as the lower bound, but it fills txtAFecha with the dialog placed further right.
    ''' </summary>
    Private Sub cmdAFecha_Click(sender As System.Object, e As System.EventArgs) Handles cmdAFecha.Click
        Dim objselectorDeFecha As New frmFecha

        objselectorDeFecha.Left = 500
        objselectorDeFecha.Top = 125
        objselectorDeFecha.ShowDialog()

        If objselectorDeFecha.strAccion = "Fecha Seleccionada" Then
            txtAFecha.Text = objselectorDeFecha.MonthCalendar1.SelectionStart.ToShortDateString
        Else
            txtAFecha.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Sets the defaults Con Saldo and Todas before the first load. The all-spaces date text trims
    ''' to empty in FiltroDeBusquedaDePasivos, so it never adds a date condition.
    ''' </summary>
    Private Sub uctlCuentasPorPagar_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        cboStatusDePasivos.Text = "Con Saldo"
        cboFiltrarPor.Text = "Todas"
        txtDeFecha.Text = "           "
        MostrarPasivosSegunFiltro()
        txtDeFecha.Text = "           "
    End Sub

    ''' <summary>
    ''' Every change to the upper date reruns the full query.
    ''' </summary>
    Private Sub txtAFecha_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtAFecha.TextChanged
        MostrarPasivosSegunFiltro()
    End Sub

    Private Sub txtDeFecha_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtDeFecha.TextChanged
        MostrarPasivosSegunFiltro()
    End Sub
    Private Sub cboConceptoDeFiltro_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboConceptoDeFiltro.SelectedIndexChanged
        MostrarPasivosSegunFiltro()
    End Sub
    ''' <summary>
    ''' Each keystroke in the search box sends a new query to the database.
    ''' </summary>
    Private Sub txtValorABuscar_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtValorABuscar.TextChanged
        MostrarPasivosSegunFiltro()
    End Sub
    Private Sub cboStatusDePasivos_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboStatusDePasivos.SelectedIndexChanged
        MostrarPasivosSegunFiltro()
    End Sub
#End Region

    ''' <summary>
    ''' Reloads after the dialog so edits made in frmPasivos show. The reload also runs when
    ''' VerPasivoSeleccionada exits early.
    ''' </summary>
    Private Sub dgvPasivos_DoubleClick(sender As System.Object, e As System.EventArgs) Handles dgvPasivos.DoubleClick
        VerPasivoSeleccionada()
        MostrarPasivosSegunFiltro()
    End Sub

    ''' <summary>
    ''' Builds a frmPasivos only to read blnTienePermiso and disposes it either way.
    ''' VerPasivoSeleccionada then creates and checks its own instance before the grid is reloaded.
    ''' </summary>
    Private Sub cmdVerPasivoSeleccionado_Click(sender As System.Object, e As System.EventArgs) Handles cmdVerPasivoSeleccionado.Click
        Dim frmABC As New frmPasivos()

        'Validar que el usuario tenga permisos
        If frmABC.blnTienePermiso = False Then
            frmABC.Dispose()
            Exit Sub
        End If
        frmABC.Dispose()

        VerPasivoSeleccionada()
        MostrarPasivosSegunFiltro()
    End Sub

    Private Sub dgvPasivos_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPasivos.CellContentClick

    End Sub

    Private Sub txtValorABuscar_Click(sender As System.Object, e As System.EventArgs) Handles txtValorABuscar.Click

    End Sub

    Private Sub cboStatusDePasivos_Click(sender As System.Object, e As System.EventArgs) Handles cboStatusDePasivos.Click

    End Sub
End Class
