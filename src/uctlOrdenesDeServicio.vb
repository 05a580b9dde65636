' Lists service orders in a grid and reloads them from the database whenever a filter control
' changes. The filter controls feed FiltroDeBusquedaDeOrdenes, which turns the status, date range
' and search column/value into a SQL WHERE fragment. MostrarOrdenesDeServicio_NuevaVersion wraps
' that fragment in a joined query and refills the grid row by row. Buttons open modal forms only
' after each form's blnTienePermiso check passes, and creating or opening an order reloads the
' grid afterward. A toolbar button compresses an image folder into a zip archive.
Imports System.IO.Compression

Public Class uctlOrdenesDeServicio
    ''' <summary>
    ''' Shared connection helper: ConectarBD must return True before ObtenerDatos is called, and
    ''' CerrarBD follows each fetch.
    ''' </summary>
    Dim objSql As New clsConexionABaseDeDatos
    Dim objDataView As New DataView

    ''' <summary>
    ''' Rebuilds the grid from scratch on every call; every filter event handler below funnels into
    ''' this method.
    ''' </summary>
    Private Sub MostrarOrdenesDeServicio_NuevaVersion()
        Dim strFiltroDeBusqueda As String
        Dim dt As DataTable
        Dim strSql As String
        Dim dr As DataRow
        Dim strOrdenDeServicioID As String
        Dim strFechaDeIngreso As String
        Dim strStatus As String
        Dim strNombre As String
        Dim strPlacas As String
        Dim strMarca As String
        Dim strModelo As String
        Dim strAno As String
        Dim strColor As String
        Dim strDescripDeServicio As String

        ' Empty strings go in for the date arguments because the filter function reads the date
        ' text boxes itself.
        strFiltroDeBusqueda = FiltroDeBusquedaDeOrdenes(cboStatusDeOrdenes.Text, cboFiltrarPor.Text, "", "",
                                                        cboConceptoDeFiltro.Text, txtValorABuscar.Text)

        dt = New DataTable
        ' The grid is cleared before the query runs, so if the connection fails the grid stays
        ' empty rather than showing stale rows.
        dgvOrdenesDeServicio.Rows.Clear()

        ' The aliases O, C, MA and MO must stay as they are, because the filter fragment refers to
        ' them. The left joins keep orders that have no matching client, make or model; those
        ' columns come back as DBNull and show as blanks.
        strSql = "Select O.OrdenDeServicioID , " &
        "       O.FechaDeIngreso, " &
        "       O.Status, " &
        "       C.Nombre, " &
        "       O.Placas, " &
        "       MA.Marca, " &
        "       MO.Modelo, " &
        "       O.Ano, " &
        "       O.Color, " &
        "       O.DescripDeServicio " &
        " From ordenesdeserviciohdr O " &
        "       Left Outer join Clientes C On O.ClienteID = C.ClienteID " &
        "       Left Outer Join Marcas MA On O.MarcaID = MA.MarcaID " &
        "       Left Outer Join Modelos MO On O.ModeloID = MO.ModeloID " &
        " Where " & Trim(strFiltroDeBusqueda) & " ORder by OrdenDeServicioID"

        If objSql.ConectarBD = True Then
            dt = objSql.ObtenerDatos(strSql)
            ' The connection is closed right after the fetch, and the loop reads from the detached
            ' DataTable.
            objSql.CerrarBD()

            For Each dr In dt.Rows
                ' DBNull becomes an empty string, and any other value is implicitly converted to
                ' String, so a date shows in the current culture's format.
                strOrdenDeServicioID = If(IsDBNull(dr("OrdenDeServicioID")), "", dr("OrdenDeServicioID"))
                strFechaDeIngreso = If(IsDBNull(dr("FechaDeIngreso")), "", dr("FechaDeIngreso"))
                strStatus = If(IsDBNull(dr("Status")), "", dr("Status"))
                strDescripDeServicio = If(IsDBNull(dr("DescripDeServicio")), "", dr("DescripDeServicio"))
                strNombre = If(IsDBNull(dr("Nombre")), "", dr("Nombre"))
                strPlacas = If(IsDBNull(dr("Placas")), "", dr("Placas"))
                strMarca = If(IsDBNull(dr("Marca")), "", dr("Marca"))
                strModelo = If(IsDBNull(dr("Modelo")), "", dr("Modelo"))
                strAno = If(IsDBNull(dr("Ano")), "", dr("Ano"))
                strColor = If(IsDBNull(dr("Color")), "", dr("Color"))

                ' The argument order must match the grid's column order (ID, date, status, plates,
                ' make, model, year, color, client, description), which differs from the SELECT
                ' order.
                dgvOrdenesDeServicio.Rows.Add(strOrdenDeServicioID, strFechaDeIngreso, strStatus, strPlacas, strMarca, strModelo, strAno, strColor, strNombre, strDescripDeServicio)
            Next

        End If

    End Sub

    ''' <summary>
    ''' Returns a WHERE fragment built from the status clause plus optional AND clauses. Column and
    ''' alias names must match the query in MostrarOrdenesDeServicio_NuevaVersion.
    ''' </summary>
    Private Function FiltroDeBusquedaDeOrdenes(ByVal strStatus As String, ByVal strFiltrarPor As String,
                                           ByVal strDeFecha As String, ByVal strAFecha As String,
                                           ByVal strBuscarPor As String, ByVal strValorABuscar As String) As String
        Dim strFiltroDeBusqueda As String
        strFiltroDeBusqueda = ""

        ' The combo shows plural labels but the stored status is singular, e.g. "Cerradas" maps to
        ' 'Cerrada'. "Todas" uses '%%', which matches any non-null status. Any other text leaves
        ' the fragment empty.
        Select Case strStatus
            Case "En Proceso"
                strFiltroDeBusqueda = " O.Status Like 'En Proceso' "
            Case "Cerradas"
                strFiltroDeBusqueda = " O.Status Like 'Cerrada' "
            Case "Facturadas"
                strFiltroDeBusqueda = " O.Status Like 'Facturada' "
            Case "Canceladas"
                strFiltroDeBusqueda = " O.Status Like 'Cancelada' "
            Case "Todas"
                strFiltroDeBusqueda = " O.Status Like '%%' "
            Case Else

        End Select

        ' With "Todas", the date bounds and the search value are ignored even if they still hold
        ' text.
        If strFiltrarPor = "Todas" Then
            FiltroDeBusquedaDeOrdenes = strFiltroDeBusqueda
            Exit Function
        End If

        ' Any value other than "Todas" or "Filtrar" also returns just the status clause.
        If strFiltrarPor = "Filtrar" Then
            ' The bounds come from the text boxes, not from the strDeFecha/strAFecha arguments.
            ' Trim makes whitespace-only text, such as the padding set on load, count as no bound.
            ' CDate parses the culture's short date, and Format rewrites it as yyyy-MM-dd for the
            ' comparison.
            If Trim(txtDeFecha.Text) <> "" Then
                strFiltroDeBusqueda = strFiltroDeBusqueda & " And O.FechaDeIngreso >= '" & Format(CDate(txtDeFecha.Text), "yyyy-MM-dd") & "'"
            End If

            If Trim(txtAFecha.Text) <> "" Then
                strFiltroDeBusqueda = strFiltroDeBusqueda & " And O.FechaDeIngreso <= '" & Format(CDate(txtAFecha.Text), "yyyy-MM-dd") & "'"
            End If

            ' Doubles backslashes and single quotes so the value can sit inside a quoted SQL
            ' literal; e.g. O'Brien becomes O''Brien.
            strValorABuscar = Replace(Replace(strValorABuscar, "\", "\\"), "'", "''")

            ' Each concept maps to one column, with the value wrapped in % for a substring match.
            ' An empty value yields '%%', matching every non-null value. An unrecognized concept
            ' adds no clause.
            Select Case strBuscarPor
                Case "No. Orden"
                    strFiltroDeBusqueda = strFiltroDeBusqueda & " And O.OrdenDeServicioID Like " & "'%" & Trim(strValorABuscar) & "%'"
                Case "Placas"
                    strFiltroDeBusqueda = strFiltroDeBusqueda & " And O.Placas Like " & "'%" & Trim(strValorABuscar) & "%'"
                Case "Nombre de Cliente"
                    strFiltroDeBusqueda = strFiltroDeBusqueda & " And C.Nombre Like " & "'%" & Trim(strValorABuscar) & "%'"
                Case "Marca"
                    strFiltroDeBusqueda = strFiltroDeBusqueda & " And MA.Marca Like " & "'%" & Trim(strValorABuscar) & "%'"
                Case "Modelo"
                    strFiltroDeBusqueda = strFiltroDeBusqueda & " And MO.Modelo Like " & "'%" & Trim(strValorABuscar) & "%'"
                Case "Año"
                    strFiltroDeBusqueda = strFiltroDeBusqueda & " And O.Ano Like " & "'%" & Trim(strValorABuscar) & "%'"
                Case "Color"
                    strFiltroDeBusqueda = strFiltroDeBusqueda & " And O.Color Like " & "'%" & Trim(strValorABuscar) & "%'"
                Case "Trabajo realizado"
                    strFiltroDeBusqueda = strFiltroDeBusqueda & " And O.DescripDeServicio Like " & "'%" & Trim(strValorABuscar) & "%'"
            End Select


        End If

        FiltroDeBusquedaDeOrdenes = strFiltroDeBusqueda
    End Function

    ''' <summary>
    ''' Opens the selected order only when the grid has rows and the current row's first cell (the
    ''' order ID) is not blank. The ID is handed to the modal form through RegistroAConsultar.
    ''' </summary>
    Private Sub VerOrdenDeServicioSeleccionada()
        If dgvOrdenesDeServicio.RowCount = 0 Then Exit Sub

        If Trim(dgvOrdenesDeServicio.CurrentRow.Cells(0).Value) = "" Then Exit Sub

        Dim frmOrdenDeServicio1 As New frmOrdenDeServicio
        frmOrdenDeServicio1.RegistroAConsultar = dgvOrdenesDeServicio.CurrentRow.Cells(0).Value
        frmOrdenDeServicio1.ShowDialog()
        frmOrdenDeServicio1.Dispose()

    End Sub

    Private Sub uctlOrdenesDeServicio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cboStatusDeOrdenes.Text = "En Proceso"
        cboFiltrarPor.Text = "Todas"
        MostrarOrdenesDeServicio_NuevaVersion()
        dgvOrdenesDeServicio.AutoGenerateColumns = True
        ' Assigning this text fires txtDeFecha_TextChanged, which reloads the grid again. Trim
        ' still treats the value as no date bound.
        txtDeFecha.Text = "           "
    End Sub

    ''' <summary>
    ''' Switching away from "Filtrar" clears the date and search boxes. Each cleared box fires its
    ''' TextChanged handler, so the grid reloads several times.
    ''' </summary>
    Private Sub cboFiltrarPor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFiltrarPor.SelectedIndexChanged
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

    ''' <summary>
    ''' The form is created first only so blnTienePermiso can be read; without permission it is
    ''' disposed without ever being shown.
    ''' </summary>
    Private Sub cmdNuevaOrdenDeServicio_Click(sender As Object, e As EventArgs) Handles cmdNuevaOrdenDeServicio.Click
        Dim objFrmOrdenDeServicio As New frmOrdenDeServicio

        If objFrmOrdenDeServicio.blnTienePermiso = False Then
            objFrmOrdenDeServicio.Dispose()
            Exit Sub
        End If

        objFrmOrdenDeServicio.ShowDialog()
        objFrmOrdenDeServicio.Dispose()
        ' Reloads after the dialog closes so a newly saved order appears in the list.
        MostrarOrdenesDeServicio_NuevaVersion()
    End Sub


    Private Sub cmdClientes_Click(sender As Object, e As EventArgs) Handles cmdClientes.Click
        Dim objFrmClientes As New frmCLientes

        If objFrmClientes.blnTienePermiso = False Then
            objFrmClientes.Dispose()
            Exit Sub
        End If

        objFrmClientes.ShowDialog()
        objFrmClientes.Dispose()
    End Sub

    Private Sub cmdMarcaModeloColor_Click(sender As Object, e As EventArgs) Handles cmdMarcaModeloColor.Click
        Dim objFrmMarcaModeloAno As New frmMarcaModeloAno

        If objFrmMarcaModeloAno.blnTienePermiso = False Then
            objFrmMarcaModeloAno.Dispose()
            Exit Sub
        End If

        objFrmMarcaModeloAno.ShowDialog()
        objFrmMarcaModeloAno.Dispose()
    End Sub

    Private Sub cmdVehiculos_Click(sender As Object, e As EventArgs) Handles cmdVehiculos.Click
        Dim objfrmVehiculos As New frmVehiculos

        If objfrmVehiculos.blnTienePermiso = False Then
            objfrmVehiculos.Dispose()
            Exit Sub
        End If

        objfrmVehiculos.ShowDialog()
        objfrmVehiculos.Dispose()
    End Sub

    Private Sub cmdMecanicos_Click_1(sender As Object, e As EventArgs) Handles cmdMecanicos.Click
        Dim objfrmMecanicos As New frmMecanicos

        If objfrmMecanicos.blnTienePermiso = False Then
            objfrmMecanicos.Dispose()
            Exit Sub
        End If

        objfrmMecanicos.ShowDialog()
        objfrmMecanicos.Dispose()
    End Sub

    Private Sub cmdManoDeObra_Click(sender As Object, e As EventArgs) Handles cmdManoDeObra.Click
        Dim objfrmTipoDeManoDeObra As New frmManoDeObra

        If objfrmTipoDeManoDeObra.blnTienePermiso = False Then
            objfrmTipoDeManoDeObra.Dispose()
            Exit Sub
        End If

        objfrmTipoDeManoDeObra.ShowDialog()
        objfrmTipoDeManoDeObra.Dispose()
    End Sub

    Private Sub cmdPlantillas_Click(sender As Object, e As EventArgs) Handles cmdPlantillas.Click
        Dim objfrmPlantillas As New frmPlantillasDeOrdDeServicio

        If objfrmPlantillas.blnTienePermiso = False Then
            objfrmPlantillas.Dispose()
            Exit Sub
        End If

        objfrmPlantillas.ShowDialog()
        objfrmPlantillas.Dispose()
    End Sub

    Private Sub dgvOrdenesDeServicio_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs)
        VerOrdenDeServicioSeleccionada()
    End Sub

    ''' <summary>
    ''' This instance serves only the permission check. VerOrdenDeServicioSeleccionada creates its
    ''' own form, and the reload afterward reflects any edits made there.
    ''' </summary>
    Private Sub cmdVerORdenSeleccionada_Click(sender As Object, e As EventArgs) Handles cmdVerORdenSeleccionada.Click
        Dim objfrmOrdenDeServicio As New frmOrdenDeServicio

        If objfrmOrdenDeServicio.blnTienePermiso = False Then
            objfrmOrdenDeServicio.Dispose()
            Exit Sub
        End If

        objfrmOrdenDeServicio.Dispose()
        VerOrdenDeServicioSeleccionada()
        MostrarOrdenesDeServicio_NuevaVersion()
    End Sub

    Private Sub cboStatusDeOrdenes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboStatusDeOrdenes.SelectedIndexChanged
        MostrarOrdenesDeServicio_NuevaVersion()
    End Sub

    Private Sub cboConceptoDeFiltro_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboConceptoDeFiltro.SelectedIndexChanged
        MostrarOrdenesDeServicio_NuevaVersion()
    End Sub

    ''' <summary>
    ''' Fires on every keystroke, so each character typed runs a full query.
    ''' </summary>
    Private Sub txtValorABuscar_TextChanged(sender As Object, e As EventArgs) Handles txtValorABuscar.TextChanged
        MostrarOrdenesDeServicio_NuevaVersion()
    End Sub

    ''' <summary>
    ''' Opens the calendar form at a fixed screen position beside the field. Any result other than
    ''' "Fecha Seleccionada" clears the lower bound, and either assignment triggers a reload through
    ''' TextChanged.
    ''' </summary>
    Private Sub cmdDeFecha_Click(sender As Object, e As EventArgs) Handles cmdDeFecha.Click
        Dim frmDeFecha1 As New frmFecha

        frmDeFecha1.Left = 442
        frmDeFecha1.Top = 125
        frmDeFecha1.ShowDialog()

        If frmDeFecha1.strAccion = "Fecha Seleccionada" Then
            txtDeFecha.Text = frmDeFecha1.MonthCalendar1.SelectionStart.ToShortDateString
        Else
            txtDeFecha.Text = ""
        End If
        frmDeFecha1.Dispose()

    End Sub

    ''' <summary>
    ''' Same flow as cmdDeFecha_Click, but for the upper bound in txtAFecha.
    ''' </summary>
    Private Sub cmdAFecha_Click(sender As Object, e As EventArgs) Handles cmdAFecha.Click
        Dim frmAFecha1 As New frmFecha

        frmAFecha1.Left = 612
        frmAFecha1.Top = 125
        frmAFecha1.ShowDialog()

        If frmAFecha1.strAccion = "Fecha Seleccionada" Then
            txtAFecha.Text = frmAFecha1.MonthCalendar1.SelectionStart.ToShortDateString
        Else
            txtAFecha.Text = ""
        End If
        frmAFecha1.Dispose()

    End Sub

    ''' <summary>
    ''' Swallowing keystrokes means dates arrive only from the calendar, so CDate always receives a
    ''' short date string it can parse.
    ''' </summary>
    Private Sub txtDeFecha_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDeFecha.KeyPress
        e.Handled = True
    End Sub

    Private Sub txtAFecha_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAFecha.KeyPress
        e.Handled = True
    End Sub

    Private Sub txtDeFecha_TextChanged(sender As Object, e As EventArgs) Handles txtDeFecha.TextChanged
        MostrarOrdenesDeServicio_NuevaVersion()
    End Sub

    Private Sub txtAFecha_TextChanged(sender As Object, e As EventArgs) Handles txtAFecha.TextChanged
        MostrarOrdenesDeServicio_NuevaVersion()
    End Sub

    ''' <summary>
    ''' Same permission-check, view and reload sequence as cmdVerORdenSeleccionada_Click.
    ''' </summary>
    Private Sub dgvOrdenesDeServicio_DoubleClick(sender As Object, e As EventArgs) Handles dgvOrdenesDeServicio.DoubleClick
        Dim objfrmOrdenDeServicio As New frmOrdenDeServicio

        If objfrmOrdenDeServicio.blnTienePermiso = False Then
            objfrmOrdenDeServicio.Dispose()
            Exit Sub
        End If

        objfrmOrdenDeServicio.Dispose()
        VerOrdenDeServicioSeleccionada()
        MostrarOrdenesDeServicio_NuevaVersion()
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Application.EnableVisualStyles()
        ' The old archive is deleted first because ZipFile.CreateFromDirectory throws an
        ' IOException when the destination file already exists.
        If IO.File.Exists("C:\Respaldo\ImagenesCSM.zip") Then IO.File.Delete("C:\Respaldo\ImagenesCSM.zip")
        ' Passing False stores the folder's contents at the root of the archive instead of under a
        ' folder entry named after the source directory.
        ZipFile.CreateFromDirectory("C:\Imagenes", "C:\Respaldo\ImagenesCSM.zip", CompressionLevel.Optimal, False)
    End Sub


End Class
