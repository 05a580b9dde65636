' Shows accounts receivable invoices in the dgvFacturas grid and opens the related invoice,
' payment, advance, client and other-income forms. Each filter control's change handler calls
' MostrarFacturasSegunFiltro. That method asks FiltroDeBusquedaDeFacturas for a Where clause built
' from the status combo, the filter mode, the two date boxes and the search concept and value. It
' then runs the query through objSql and refills the grid and the three totals. The form-opening
' buttons share one pattern: build the form, check its permission, show it modally, dispose it,
' and for invoice-changing forms reload the grid afterward.
Imports MySql.Data.MySqlClient
Public Class uctlCuentasPorCobrar
    ''' <summary>
    ''' Connection helper used by every query in this control; MostrarFacturasSegunFiltro opens it
    ''' right before fetching and closes it right after, so no connection stays open between
    ''' refreshes.
    ''' </summary>
    Dim objSql As New clsConexionABaseDeDatos()
    Dim objDataView As New DataView()


    Private Sub cmdNuevaFactura_Click(sender As Object, e As EventArgs) Handles cmdNuevaFactura.Click
        ' The permission check runs on the same instance that is later shown; when it is denied,
        ' the instance is disposed without ever being displayed.
        Dim Factura As New frmFactura()

        If Not Factura.blnTienePermiso() Then
            Factura.Dispose() 'Nos deshacemos de la instancia del formulario
            Exit Sub
        End If

        Factura.ShowDialog()
        ' Once the dialog closes, the grid is reloaded so that new or changed invoices appear
        ' under the current filters.
        Factura.Dispose()

        'Mostramos las facturas segun filtro
        MostrarFacturasSegunFiltro()


    End Sub

    Private Sub cmdAplicarAnticipoPago_Click(sender As Object, e As EventArgs) Handles cmdAplicarAnticipoPago.Click
        Dim AplicarPago As New frmPagos()

        If Not AplicarPago.blnTienePermiso() Then
            AplicarPago.Dispose() 'Nos deshacemos de la instancia del formulario
            Exit Sub
        End If

        ' Applying a payment changes balances, so the grid, the balance total and the pending
        ' percentage are refreshed after the dialog closes.
        AplicarPago.ShowDialog()
        AplicarPago.Dispose()

        'Mostramos las facturas segun filtro
        MostrarFacturasSegunFiltro()

    End Sub

    Private Sub cmdRegistrarAnticipo_Click(sender As Object, e As EventArgs) Handles cmdRegistrarAnticipo.Click
        Dim RegAnticipos As New frmRegAnticipos()

        If Not RegAnticipos.blnTienePermiso() Then
            RegAnticipos.Dispose() 'Nos deshacemos de la instancia del formulario
            Exit Sub
        End If

        ' Unlike the invoice and payment buttons, no reload follows this dialog or the clients
        ' dialog below.
        RegAnticipos.ShowDialog()
        RegAnticipos.Dispose()
    End Sub

    Private Sub cmdClientes_Click(sender As Object, e As EventArgs) Handles cmdClientes.Click
        Dim Clientes As New frmCLientes()

        If Not Clientes.blnTienePermiso() Then
            Clientes.Dispose() 'Nos deshacemos de la instancia del formulario
            Exit Sub
        End If

        Clientes.ShowDialog()
        Clientes.Dispose()

    End Sub

    Private Sub cmdBuscarFacturasDeCte_Click(sender As Object, e As EventArgs)
        Dim frmSeleccionarCte As New frmListaDePV()

        ' Lists every client ordered by ClienteID for selection; nothing is read back from the
        ' form here after it closes.
        frmSeleccionarCte.ConsultaDeSeleccion = "Select  ClienteID, Nombre from Clientes " &
                                                " Order by ClienteID"

        frmSeleccionarCte.NombreDeConsulta = "Todos los Clientes"

        frmSeleccionarCte.ShowDialog()
    End Sub


    Private Sub cboFiltrarPor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFiltrarPor.SelectedIndexChanged

        ' The grid is reloaded before the controls are switched, using whatever field values are
        ' still present.
        MostrarFacturasSegunFiltro()

        ' "Filtrar" enables the date range and search controls; any other mode disables and clears
        ' them, so switching back to Filtrar starts from empty fields.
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
            ' Clearing a box that held text fires its TextChanged handler, which reloads the grid
            ' again, so this branch can run several extra queries.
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

    Private Sub cmdDeFecha_Click(sender As Object, e As EventArgs) Handles cmdDeFecha.Click
        Dim frmFechaAux As New frmFecha

        ' Places the calendar beside the start-date controls; the end-date picker uses the same
        ' top but a left of 500.
        frmFechaAux.Left = 330
        frmFechaAux.Top = 125

        frmFechaAux.ShowDialog()
        ' Any outcome other than the "Fecha Seleccionada" marker clears the box, which removes
        ' that bound from the filter. The short date uses the current culture, and CDate later
        ' parses it back the same way.
        If frmFechaAux.strAccion = "Fecha Seleccionada" Then
            txtDeFecha.Text = frmFechaAux.MonthCalendar1.SelectionStart.ToShortDateString

        Else
            txtDeFecha.Text = ""

        End If

    End Sub

    Private Sub cmdAFecha_Click(sender As Object, e As EventArgs) Handles cmdAFecha.Click
        Dim frmFechaAux As New frmFecha

        frmFechaAux.Left = 500
        frmFechaAux.Top = 125

        frmFechaAux.ShowDialog()
        If frmFechaAux.strAccion = "Fecha Seleccionada" Then
            txtAFecha.Text = frmFechaAux.MonthCalendar1.SelectionStart.ToShortDateString

        Else
            txtAFecha.Text = ""

        End If
    End Sub

    Private Sub uctlCuentasPorCobrar_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' "Con Saldo" makes the control open on invoices whose balance is at least 0.01.
        cboStatusDeFacturas.Text = "Con Saldo"
        cboFiltrarPor.Text = "Todas"
        ' A run of spaces trims to empty in FiltroDeBusquedaDeFacturas, so no start date is
        ' applied; the assignment also fires txtDeFecha_TextChanged.
        txtDeFecha.Text = "           "
        MostrarFacturasSegunFiltro()

        ' Reassigning identical text does not raise TextChanged, so this line keeps the box blank
        ' without another reload.
        txtDeFecha.Text = "           "

    End Sub

    Public Sub MostrarFacturasSegunFiltro()
        Dim NoFactura As String
        Dim FechaFactura As Date
        Dim NoDiasTranscurridos As Integer
        Dim Status As String
        Dim ClienteID As String
        Dim NombreCliente As String
        Dim Importe As Double
        Dim Saldo As Double
        Dim Referencia As String
        Dim Comentarios As String

        Dim ConsultaSQL As String
        Dim FiltroDeBusqueda As String
        Dim dtDatos As New DataTable()

        Dim rowDato As DataRow

        Dim TotalDeFacturas As Double = 0
        Dim TotalDeSaldos As Double = 0

        FiltroDeBusqueda = ""

        ' The date arguments are passed empty because the function reads the date boxes itself.
        FiltroDeBusqueda = FiltroDeBusquedaDeFacturas(cboStatusDeFacturas.Text,
                                                      cboFiltrarPor.Text,
                                                      "",
                                                      "",
                                                      cboConceptoDeFiltro.Text,
                                                      txtValorABuscar.Text)

        ' In MySQL, DATEDIFF(Now(), FechaFactura) gives the days elapsed since the invoice date;
        ' its alias DiasTtranscurridos must match the name read in the loop. The left outer join
        ' keeps invoices whose ClienteID has no client row, with a null Nombre, and the filter
        ' text sits between the join and the Order by.
        ConsultaSQL = "Select F.NoFactura, " &
                                 "F.FechaFactura, " &
                                 "DATEDIFF(Now(),F.FechaFactura) as DiasTtranscurridos, " &
                                 "F.Status, " &
                                 "F.ClienteID, " &
                                 "C.Nombre, " &
                                 "F.Total, " &
                                 "F.Saldo, " &
                                 "F.Referencia, " &
                                 "F.Comentarios " &
                              "  from datosenfacturahdr F " &
                                   "       Left Outer Join Clientes C On F.ClienteID = C.ClienteID " _
                               & FiltroDeBusqueda & " Order by F.NoFactura;"

        ' The grid is cleared before the query, so an empty result leaves an empty grid and totals
        ' of 0.00.
        dgvFacturas.Rows.Clear() 'Limpiamos el Grid

        objSql.ConectarBD()
        ' ObtenerDatos returns the whole result as a DataTable, so the connection can be closed
        ' before the rows are walked.
        dtDatos = objSql.ObtenerDatos(ConsultaSQL)
        objSql.CerrarBD()

        'Insertamos registros en el grid
        For Each rowDato In dtDatos.Rows

            NoFactura = rowDato.Item("NoFactura")
            ' These columns are converted implicitly from the row, so they are expected to be
            ' non-null. Nombre, Referencia and Comentarios go through ToString, which turns a null
            ' into an empty string.
            FechaFactura = rowDato.Item("FechaFactura")
            NoDiasTranscurridos = rowDato.Item("DiasTtranscurridos")
            Status = rowDato.Item("Status")
            ClienteID = rowDato.Item("ClienteID")
            NombreCliente = rowDato.Item("Nombre").ToString()
            Importe = rowDato.Item("Total")
            Saldo = rowDato.Item("Saldo")
            ' Balances under 0.01, including negatives, are shown and summed as zero, matching the
            ' threshold that the "Pagadas" and "Con Saldo" filters use; for example, a saldo of
            ' 0.004 displays as 0 and the invoice counts as paid.
            If Saldo < 0.01 Then Saldo = 0
            Referencia = rowDato.Item("Referencia").ToString()
            Comentarios = rowDato.Item("Comentarios").ToString()
            ' The argument order must follow the grid's column order; VerFacturaSeleccionada reads
            ' NoFactura from the first cell.
            dgvFacturas.Rows.Add(NoFactura, FechaFactura, NoDiasTranscurridos,
                                 Status, ClienteID, NombreCliente,
                                 Importe, Saldo, Referencia, Comentarios)

            TotalDeFacturas = TotalDeFacturas + Importe
            TotalDeSaldos = TotalDeSaldos + Saldo

        Next

        ' "#######0.00" keeps at least one integer digit and two decimals, without group
        ' separators.
        numTotal.Text = Format(TotalDeFacturas, "#######0.00")
        numSaldo.Text = Format(TotalDeSaldos, "#######0.00")
        ' The pending percentage is balance divided by total, times 100: a Total of 1000 with a
        ' Saldo of 250 shows 25.00. With no invoices the total is zero, and 0 is shown instead.
        numPctjePendDeCobro.Text = Format(IIf(TotalDeFacturas = 0, 0, TotalDeSaldos / TotalDeFacturas * 100), "#######0.00")

    End Sub

    Function FiltroDeBusquedaDeFacturas(strOpcionSeleccionada As String,
                                    strFiltrarPor As String,
                                    strDeFecha As String,
                                    strAFecha As String,
                                    strBuscarPor As String,
                                    strValorABuscar As String) As String

        Dim strOpcionAMostrar As String
        Dim FiltroRegreso As String


        strOpcionAMostrar = ""

        Select Case strOpcionSeleccionada

            Case "En Captura"
                strOpcionAMostrar = " Where F.Status = " &
                                    "'En Captura'"
            Case "Registradas"
                strOpcionAMostrar = " Where F.Status = " &
                                    "'Registrada'"
            Case "Pagadas"
                strOpcionAMostrar = " Where F.Saldo < 0.01 "

            Case "Con Saldo"
                strOpcionAMostrar = " Where F.Saldo >= 0.01 "
            ' "Todas" still emits a Where clause that every non-null NoFactura matches, giving
            ' later " And" conditions a clause to attach to.
            Case "Todas"
                strOpcionAMostrar = " Where F.NoFactura Like '%%' "
        End Select

        ' Only the "Filtrar" mode adds date bounds and a search condition; any other mode returns
        ' the status clause alone.
        Select Case strFiltrarPor
            Case "Todas"
                FiltroRegreso = strOpcionAMostrar
            Case "Filtrar"

                'Si se declaró fecha de inicio para el filtrado se procede así
                If Trim(txtDeFecha.Text) <> "" Then

                    ' CDate parses the box using the current culture, and the result is rewritten
                    ' as yyyy-MM-dd for MySQL to compare against FechaFactura; both bounds are
                    ' inclusive.
                    strOpcionAMostrar = strOpcionAMostrar & " And f.FechaFactura >= '" & Format(CDate(txtDeFecha.Text), "yyyy-MM-dd") & "'"

                End If

                'si se declaró una fecha final para el reporte, se procede así
                If Trim(txtAFecha.Text) <> "" Then

                    strOpcionAMostrar = strOpcionAMostrar & " And f.FechaFactura <= '" & Format(CDate(txtAFecha.Text), "yyyy-MM-dd") & "'"

                End If

                'Escapamos el valor a buscar antes de insertarlo en la consulta
                strValorABuscar = Replace(Replace(strValorABuscar, "\", "\\"), "'", "''")

                'Evaluamos si quiere buscar por Indice o por Concepto
                Select Case strBuscarPor

                    Case "Folio de Factura"

                        ' The trimmed value may match anywhere in the field. An empty value gives
                        ' '%%', which matches every non-null field, so picking a concept with no
                        ' text removes only rows where that field is null.
                        strOpcionAMostrar = strOpcionAMostrar & " And F.NoFactura Like '%" & Trim(strValorABuscar) & "%'"
                    Case "Clave de Cliente"

                        strOpcionAMostrar = strOpcionAMostrar & " And F.ClienteID Like '%" & Trim(strValorABuscar) & "%'"

                    Case "Nombre de Cliente"

                        ' C.Nombre comes from the joined client table, so invoices without a
                        ' client row have a null Nombre and never match this condition.
                        strOpcionAMostrar = strOpcionAMostrar & " And C.Nombre Like '%" & Trim(strValorABuscar) & "%'"

                    Case "Referencia"

                        strOpcionAMostrar = strOpcionAMostrar & " And F.Referencia Like '%" & Trim(strValorABuscar) & "%'"
                    Case "Comentarios"

                        strOpcionAMostrar = strOpcionAMostrar & " And F.Comentarios Like '%" & Trim(strValorABuscar) & "%'"

                End Select

                FiltroRegreso = strOpcionAMostrar
            Case Else
                FiltroRegreso = strOpcionAMostrar
        End Select

        Return FiltroRegreso
    End Function

    ''' <summary>
    ''' Each change to a date box reloads at once, including when a picker clears the box.
    ''' </summary>
    Private Sub txtAFecha_TextChanged(sender As Object, e As EventArgs) Handles txtAFecha.TextChanged
        MostrarFacturasSegunFiltro()
    End Sub

    Private Sub txtDeFecha_TextChanged(sender As Object, e As EventArgs) Handles txtDeFecha.TextChanged
        MostrarFacturasSegunFiltro()
    End Sub

    Private Sub cboConceptoDeFiltro_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboConceptoDeFiltro.SelectedIndexChanged
        'Si se eligió un indice para buscar, entonces buscamos al momento
        MostrarFacturasSegunFiltro()

    End Sub

    ''' <summary>
    ''' Every keystroke runs a new query, so each character typed refines the grid immediately.
    ''' </summary>
    Private Sub txtValorABuscar_TextChanged(sender As Object, e As EventArgs) Handles txtValorABuscar.TextChanged
        'Si se eligió un indice para buscar, entonces buscamos al momento
        MostrarFacturasSegunFiltro()

    End Sub

    Private Sub cboStatusDeFacturas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboStatusDeFacturas.SelectedIndexChanged
        MostrarFacturasSegunFiltro()
    End Sub

    Private Sub cmdVerFacturaSeleccionada_Click(sender As Object, e As EventArgs) Handles cmdVerFacturaSeleccionada.Click
        ' This instance exists only for the permission check and is disposed at once;
        ' VerFacturaSeleccionada builds its own instance to show.
        Dim Factura As New frmFactura()

        If Not Factura.blnTienePermiso() Then
            Factura.Dispose() 'Nos deshacemos de la instancia del formulario
            Exit Sub
        End If
        Factura.Dispose()

        VerFacturaSeleccionada()

        'Mostramos las facturas segun filtro
        MostrarFacturasSegunFiltro()
    End Sub

    Sub VerFacturaSeleccionada()
        If dgvFacturas.RowCount <> 0 Then
            ' Cell 0 holds NoFactura; a blank value exits without opening anything.
            If Trim(dgvFacturas.CurrentRow.Cells(0).Value) = "" Then Exit Sub

            Dim Factura As New frmFactura()

            ' Passes the selected invoice number to the form before it is shown.
            Factura.RegistroAConsultar = dgvFacturas.CurrentRow.Cells(0).Value

            Factura.ShowDialog()
            Factura.Dispose()
        End If

    End Sub

    Private Sub dgvFacturas_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvFacturas.CellContentClick
    End Sub

    Private Sub dgvFacturas_DoubleClick(sender As Object, e As EventArgs) Handles dgvFacturas.DoubleClick
        ' Applies the same permission check, view and refresh as the view button, but is reached
        ' by double-clicking the grid.
        Dim Factura As New frmFactura()

        If Not Factura.blnTienePermiso() Then
            Factura.Dispose() 'Nos deshacemos de la instancia del formulario
            Exit Sub
        End If
        Factura.Dispose()

        VerFacturaSeleccionada()

        'Mostramos las facturas segun filtro
        MostrarFacturasSegunFiltro()
    End Sub

    Private Sub cboStatusDeFacturas_Click(sender As Object, e As EventArgs) Handles cboStatusDeFacturas.Click

    End Sub

    Private Sub cmdRegistrarOtrosGastos_Click(sender As Object, e As EventArgs) Handles cmdRegistrarOtrosGastos.Click
        Dim RegOtrosIngresos As New frmRegOtrosIngresos()

        If Not RegOtrosIngresos.blnTienePermiso() Then
            RegOtrosIngresos.Dispose() 'Nos deshacemos de la instancia del formulario
            Exit Sub
        End If

        ' Follows the same modal pattern, and the grid is reloaded once the dialog closes.
        RegOtrosIngresos.ShowDialog()
        RegOtrosIngresos.Dispose()

        'Mostramos las facturas segun filtro
        MostrarFacturasSegunFiltro()
    End Sub

    Private Sub tlsOrdenesDeServicio_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles tlsOrdenesDeServicio.ItemClicked

    End Sub
End Class
