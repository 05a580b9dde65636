' Handles capture on the service-order form: validating the entered data, saving an order as a new
' record or as an update, clearing the screen, and filling the brand, model, year and follow-up
' combo boxes and the detail grids from the database. GuardarCambios builds a clsOrdenServicio
' from the controls with LlenarBufferConValoresDeCampos, then chooses between insert and update by
' whether the order header already exists. Brand, model and year lists depend on each other, so
' they are always reloaded in that order. Each query method opens the connection through objSql,
' reads, and closes it again.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Net.Mail

Partial Public Class frmOrdenDeServicio
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The DataTables below back the combo boxes; each load method replaces its table with fresh
    ''' query results and rebinds the combo to it.
    ''' </summary>
    Dim objDataView As New DataView
    Dim objSql As New clsConexionABaseDeDatos
    Dim tblMarcas As New DataTable
    Dim tblModelos As New DataTable
    Dim tblAnos As New DataTable
    Dim tblPeriodosDeSeguimiento As New DataTable
    Dim tblSecuenciasDeSeguimiento As New DataTable

    ''' <summary>
    ''' Starts as True and is only cleared by the constructor, so it reflects the session user's
    ''' access at the moment the form was created.
    ''' </summary>
    Dim blnpermiso As Boolean = True

    ''' <summary>
    ''' Reads and writes strRegistroAConsultar directly, with no validation or side effects.
    ''' </summary>
    Public Property RegistroAConsultar As String
        Get
            Return strRegistroAConsultar
        End Get
        Set(value As String)
            strRegistroAConsultar = value
        End Set
    End Property
    ''' <summary>
    ''' InitializeComponent must run first so the controls exist; the permission check then records
    ''' whether the session user has access to "301", which callers read through blnTienePermiso.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        If UsuarioTieneAccesoA(strUsuarioDeSesion, "301") = False Then
            blnpermiso = False
        End If
    End Sub

    ''' <summary>
    ''' The brand and model checks compare against the placeholder texts " Ninguna" and " Ninguno",
    ''' leading space included, which are the same texts LimpiarPantalla puts in those combos.
    ''' Because Or evaluates every operand, all fields are checked before the single warning is
    ''' shown.
    ''' </summary>
    Private Function DatosValidosDeOrdenDeServicio() As Boolean
        If txtClienteID.Text = "" Or
           txtPlacas.Text = "" Or
           cboMarca.Text = " Ninguna" Or
           cboModelo.Text = " Ninguno" Or
           txtColor.Text = "" Or
           txtDescripcionDeServicio.Text = "" Then
            MsgBox("Datos incompletos, revisar", vbExclamation + vbOKOnly, "Aviso")
            Return False
        Else
            Return True
        End If
    End Function

    Public Function blnTienePermiso() As Boolean
        Return blnpermiso
    End Function
    ''' <summary>
    ''' The buffer is built before validation, but nothing is written unless
    ''' DatosValidosDeOrdenDeServicio passes. If it fails, the user sees only the validation
    ''' warning.
    ''' </summary>
    Private Sub GuardarCambios()
        Dim bufferOrden As clsOrdenServicio

        bufferOrden = LlenarBufferConValoresDeCampos()

        If DatosValidosDeOrdenDeServicio() Then
            ' With an existing header, the order is updated and its totals are recalculated. A new
            ' order instead receives the next number, and that number is written back to
            ' txtOrdenDeServicio, so a later save carries the ID and can take the update branch.
            If ExisteOrdenDeServicioHdr(bufferOrden.OrdendeServicioID) Then
                ActualizarOrdenDeServicio(bufferOrden)

                CalcularTotalesDeOrdenDeServicio(bufferOrden.OrdendeServicioID)

                MsgBox("Los datos han sido guardados", vbInformation + vbOKOnly, "Mensaje")
                blnHayCambiosPedientesDeGrabar = False
            Else
                bufferOrden.OrdendeServicioID = SigNumDeOrdenDeServicio()
                AgregarOrdenDeServicio(bufferOrden)
                txtOrdenDeServicio.Text = bufferOrden.OrdendeServicioID

                HabilitarDeshabilitarOrdenEnStatus(bufferOrden.Status)

                MsgBox("Los datos han sido guardados", vbInformation + vbOKOnly, "Mensaje")
                blnHayCambiosPedientesDeGrabar = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Order matters here: brands are loaded before " Ninguna" is selected, models are then loaded
    ''' for that brand's SelectedValue, and years for both. Loading a dependent list before its
    ''' parent selection is set would filter it by a stale value.
    ''' </summary>
    Private Sub LimpiarPantalla()

        txtOrdenDeServicio.Text = ""
        strUltOrdenDeServicioEncontrada = ""
        dtpFechaDeIngreso.Value = Now
        dtpFechaDeCierre.Value = Now
        dtpFechaDeEntrega.Value = Now
        cboStatus.Text = "En Proceso"
        txtClienteID.Text = ""
        cboVerClientes.Text = "Ver vehículos de Cte."
        txtVehiculoID.Text = ""
        txtPlacas.Text = ""
        CargarComboDeMarcas()
        cboMarca.Text = " Ninguna"
        CargarComboDeModelos(cboMarca.SelectedValue)
        cboModelo.Text = " Ninguno"
        CargarComboDeAnos(cboMarca.SelectedValue, cboModelo.SelectedValue)
        cboAno.Text = ""
        txtColor.Text = ""
        txtVIN.Text = ""
        txtPlantillaID.Text = ""
        txtNombrePlantilla.Text = ""
        cmdGuardarServComoPlantilla.Enabled = True

        txtDescripcionDeServicio.Text = ""
        chkSeguimientoCte.Checked = False
        ' The text is set again after the reload below, because rebinding DataSource replaces the
        ' current selection.
        cboSigServicioEn.Text = "Ninguno"
        CargarComboDePeriodosDeSeguimiento()
        cboSigServicioEn.Text = "Ninguno"
        CargarComboDeSecuenciasDeSeguimiento()
        cboSecDeSeguimiento.Text = " Ninguna"
        dtpFechaProxServicio.Value = Now
        prgrsGasolina.Value = 0
        numKilometraje.Value = 0
        txtObservaciones.Text = ""

        lblTotalDeRefacciones.Text = "0.00"
        lblTotalDeOtrosGastos.Text = "0.00"
        lblTotalManoDeObra.Text = "0.00"
        lblSubtotalDeOrden.Text = "0.00"

        ' For example, with a percentage of 16 and a name of "IVA", the label reads "(16%) IVA".
        ' Str puts a leading space before positive numbers, and Trim removes it. When the setup
        ' has no tax name, the generic word "Impuestos" is shown instead.
        Dim N As String = NombreDeImpuesto()
        If Not N = "" Then
            lblImpuesto.Text = "(" & Trim(Str(PorcentajeDeImpuesto)) & "%) " & Trim(N)
        Else
            lblImpuesto.Text = "(" & Trim(Str(PorcentajeDeImpuesto)) & "%) Impuestos"
        End If

        lblTotalDeImpuestos.Text = "0.00"

        lblTotalDeOrden.Text = "0.00"

        lblTotalDePagos.Text = "0.00"
        lblSaldoDeOrden.Text = "0.00"

        strUltOrdenDeServicioEncontrada = ""
        strUltimoVehiculoEncontrado = ""
        strUltClienteEncontrado = ""
        strUltPlantillaEncontrada = ""

        ' txtOrdenDeServicio was emptied above, so the resource detail is requested for an empty
        ' order ID.
        LLenarDetalleDeOrdenDeServicioRecursos(txtOrdenDeServicio.Text)

        dtpFechaDeIngreso.Focus()
    End Sub

    ''' <summary>
    ''' Returns the tax name from the Setup row 'CSM', or an empty string when the connection cannot
    ''' be opened.
    ''' </summary>
    Private Function NombreDeImpuesto() As String
        Dim bufferRegreso As String = ""

        If objSql.ConectarBD Then
            bufferRegreso = objSql.ConsultarUnDato("Select IMP_Nombre as Dato From Setup Where SetupId = 'CSM'")
            objSql.CerrarBD()
        End If

        Return bufferRegreso
    End Function
    ''' <summary>
    ''' Returns 0 when the connection cannot be opened, so the tax label would then show "(0%)".
    ''' </summary>
    Private Function PorcentajeDeImpuesto() As Double
        Dim dblRegreso As Double = 0

        If objSql.ConectarBD Then
            dblRegreso = objSql.ConsultarUnDatoNumerico("Select IMP_Porcentaje as Dato From Setup Where SetupId = 'CSM'")
            objSql.CerrarBD()
        End If

        Return dblRegreso
    End Function

    ''' <summary>
    ''' Copies every control into a new buffer. Totals come from the label texts and rely on
    ''' implicit conversion on assignment, except TotalPagos, which is converted with CDbl. The
    ''' follow-up checkbox is stored as 1 or 0.
    ''' </summary>
    Private Function LlenarBufferConValoresDeCampos() As clsOrdenServicio
        Dim bufferRegreso As New clsOrdenServicio

        With bufferRegreso
            .OrdendeServicioID = txtOrdenDeServicio.Text
            .FechaIngreso = dtpFechaDeIngreso.Value
            .FechaCierre = dtpFechaDeCierre.Value
            .FechaEntrega = dtpFechaDeEntrega.Value
            .Status = cboStatus.Text
            .ClienteID = txtClienteID.Text
            .Placas = txtPlacas.Text
            .MarcaID = cboMarca.SelectedValue
            .ModeloID = cboModelo.SelectedValue
            .Ano = cboAno.SelectedValue
            .Color = txtColor.Text
            .VehiculoID = txtVehiculoID.Text
            .VIN = txtVIN.Text
            .PlantillaOSID = txtPlantillaID.Text
            .NombrePlantillaOS = txtNombrePlantilla.Text
            .DescripcionDeServicio = txtDescripcionDeServicio.Text
            .SeguimientoCte = IIf(chkSeguimientoCte.Checked = True, 1, 0)
            .SiguienteServicioEn = cboSigServicioEn.SelectedValue
            ' With no sequence selected, SelectedValue is Nothing, and an empty string is stored
            ' instead.
            If cboSecDeSeguimiento.SelectedValue = Nothing Then
                .TipoDeSecuenciaSeg = ""
            Else
                .TipoDeSecuenciaSeg = cboSecDeSeguimiento.SelectedValue
            End If
            .FechaProxServicio = dtpFechaProxServicio.Value
            .Gasolina = prgrsGasolina.Value
            .Kilometraje = numKilometraje.Value
            .Observaciones = txtObservaciones.Text
            .TotalRefacciones = lblTotalDeRefacciones.Text
            .TotalOtrosGastos = lblTotalDeOtrosGastos.Text
            .TotalManoObra = lblTotalManoDeObra.Text
            .SubTotal = lblSubtotalDeOrden.Text
            .PctjeDescuento = numPctjeDescto.Value
            .SubTotalConDescuento = lblSubTotCDescto.Text
            .Impuesto = lblTotalDeImpuestos.Text
            .TotalOrdenDeServicio = lblTotalDeOrden.Text
            .TotalPagos = CDbl(lblTotalDePagos.Text)
            .Saldo = lblSaldoDeOrden.Text
            .FacturaID = txtFacturaID.Text
        End With

        Return bufferRegreso
    End Function

    ''' <summary>
    ''' After the periods are rebound, the brand combo's SelectionChangeCommitted handler is invoked
    ''' directly with a string sender and empty EventArgs. That handler therefore runs on every
    ''' periods reload, including from LimpiarPantalla.
    ''' </summary>
    Private Sub CargarComboDePeriodosDeSeguimiento()
        If objSql.ConectarBD Then
            tblPeriodosDeSeguimiento = objSql.ObtenerDatos("Select PeriodoID, Descripcion From PeriodosDeSeguimiento  order by Descripcion")
            cboSigServicioEn.DataSource = tblPeriodosDeSeguimiento
            cboSigServicioEn.DisplayMember = "Descripcion"
            cboSigServicioEn.ValueMember = "PeriodoID"
            objSql.CerrarBD()
            cboMarca_SelectionChangeCommitted("", System.EventArgs.Empty)
        End If
    End Sub

    Private Sub CargarComboDeSecuenciasDeSeguimiento()
        If objSql.ConectarBD Then
            ' Only sequences whose TipoSecuencia is 'OR' or 'NI' are offered, sorted by
            ' description.
            tblSecuenciasDeSeguimiento = objSql.ObtenerDatos("Select SecuenciaID, Descripcion from secuenciasegclienteshdr Where TipoSecuencia  in ('OR','NI') ORder by Descripcion")
            cboSecDeSeguimiento.DataSource = tblSecuenciasDeSeguimiento
            cboSecDeSeguimiento.DisplayMember = "Descripcion"
            cboSecDeSeguimiento.ValueMember = "SecuenciaID"
            objSql.CerrarBD()
        End If
    End Sub
    ''' <summary>
    ''' Models are reloaded for the vehicle's brand before the model is selected, and years for that
    ''' brand and model before the year text is set. Setting the values first would target a list
    ''' that may not contain them. Plates are not touched here.
    ''' </summary>
    Private Sub MostrarDatosDeVehiculo(vehiculo As clsVehiculo)
        With vehiculo
            txtVehiculoID.Text = .VehiculoID
            cboMarca.SelectedValue = .MarcaID
            CargarComboDeModelos(.MarcaID)
            cboModelo.SelectedValue = .ModeloID
            CargarComboDeAnos(.MarcaID, .ModeloID)
            cboAno.Text = .Ano
            txtColor.Text = .Color
            txtVIN.Text = .VIN
        End With
    End Sub

    Private Sub CargarComboDeMarcas()
        If objSql.ConectarBD Then
            ' Only brands with Status 'A' are listed. The connection is closed before binding,
            ' since the combo binds to the already-filled DataTable.
            tblMarcas = objSql.ObtenerDatos("Select MarcaID, Marca From Marcas Where Status = 'A' order by Marca")
            objSql.CerrarBD()
            cboMarca.DataSource = tblMarcas
            cboMarca.DisplayMember = "Marca"
            cboMarca.ValueMember = "MarcaID"
        End If
    End Sub

    Private Sub CargarComboDeModelos(strMarcaID As String)
        If objSql.ConectarBD Then
            ' The brand ID is trimmed and passed through MySqlHelper.EscapeString before being
            ' placed inside the quoted literal.
            tblModelos = objSql.ObtenerDatos("Select ModeloID, Modelo From Modelos Where MarcaID = '" & MySqlHelper.EscapeString(Trim(strMarcaID)) & "' order by Modelo")
            cboModelo.DataSource = tblModelos
            cboModelo.DisplayMember = "Modelo"
            cboModelo.ValueMember = "ModeloID"
            objSql.CerrarBD()
        End If
    End Sub

    ''' <summary>
    ''' The year range comes from two separate lookups on the model row, then the Anos table is
    ''' filtered between them inclusively. For example, AnoInicial 2010 and AnoFinal 2015 produce
    ''' 2010 through 2015. The comparison is made against quoted values.
    ''' </summary>
    Private Sub CargarComboDeAnos(strMarcaID As String, strModeloID As String)
        If objSql.ConectarBD Then
            Dim strAnoInicial As String = objSql.ConsultarUnDato("Select AnoInicial as Dato From Modelos Where MarcaID = '" & MySqlHelper.EscapeString(Trim(strMarcaID)) & "' And ModeloID = '" & MySqlHelper.EscapeString(Trim(strModeloID)) & "' Order by AnoInicial")
            Dim strAnoFinal As String = objSql.ConsultarUnDato("Select AnoFinal as Dato From Modelos Where MarcaID = '" & MySqlHelper.EscapeString(Trim(strMarcaID)) & "' And ModeloID = '" & MySqlHelper.EscapeString(Trim(strModeloID)) & "' Order by AnoFinal")
            tblAnos = objSql.ObtenerDatos("Select Ano From Anos Where Ano >= '" & MySqlHelper.EscapeString(Trim(strAnoInicial)) & "' And Ano <= '" & MySqlHelper.EscapeString(Trim(strAnoFinal)) & "' order by Ano")
            cboAno.DataSource = tblAnos
            cboAno.DisplayMember = "Ano"
            cboAno.ValueMember = "Ano"
            objSql.CerrarBD()
        End If
    End Sub

    Private Sub LlenarDetalleDeGridDeRecursosDePlantilla(strPlantillaID As String)
        Dim tblDatos As New DataTable

        ' The grid is cleared first, so repeated calls replace the rows rather than appending to
        ' them.
        dgvRecursosInidcadosEnPlantilla.Rows.Clear()

        Dim strTipoDeRecursos As String
        Dim strCveRecurso As String
        Dim strNombreRecurso As String
        Dim strUnidadDeMedida As String
        Dim dblCantidadRequerida As Double

        If objSql.ConectarBD Then
            tblDatos = objSql.ObtenerDatos("Select * From PlantillasOSDet Where PlantillaID = '" & MySqlHelper.EscapeString(Trim(strPlantillaID)) & "'")
            objSql.CerrarBD()

            For Each dr As DataRow In tblDatos.Rows

                strTipoDeRecursos = dr("TipoDeRecurso")
                strCveRecurso = dr("CveRecurso")
                strNombreRecurso = dr("NombreRecurso")
                strUnidadDeMedida = dr("UnidadDeMedidaID")
                dblCantidadRequerida = dr("CantidadRequerida")

                dgvRecursosInidcadosEnPlantilla.Rows.Add(strTipoDeRecursos, strCveRecurso, strNombreRecurso, strUnidadDeMedida, dblCantidadRequerida)
                ' Each added row marks the form as having unsaved changes. A template with no
                ' detail rows leaves the flag unchanged.
                blnHayCambiosPedientesDeGrabar = True
            Next
        End If
    End Sub

    Private Sub LlenarDetalleDeGridDeCorreosDeSeguimiento(strOrdenDeServicioID As String)
        Dim tblDatos As New DataTable

        dgvCorreosDeSeguimiento.Rows.Clear()

        Dim LineID As String
        Dim ClienteID As String
        Dim EnviarNDias As Integer
        Dim FechaDereferencia As String
        Dim FechaEnvio As String
        Dim StatusEnvio As String
        Dim TituloCorreo As String

        If objSql.ConectarBD Then
            ' Lists queued follow-up emails whose LoteOrigen equals the order ID, joined to the
            ' sequence detail to get each email's title, in send-date order.
            tblDatos = objSql.ObtenerDatos("Select E.LineID, E.ClienteID, E.EnviarNDias, E.FechaDereferencia, E.FechaEnvio, E.StatusEnvio, D.TituloCorreo, D.AsuntoDeCorreo " _
                                           & "  From CorreosPorEnviar E " _
                                           & " Inner Join secuenciasegclientesDet D on E.CorreoID = D.CorreoID " _
                                           & " Where  E.LoteOrigen = '" & MySqlHelper.EscapeString(Trim(strOrdenDeServicioID)) & "' " _
                                           & " ORder by E.FechaEnvio")
            objSql.CerrarBD()

            For Each dr As DataRow In tblDatos.Rows

                LineID = dr("LineID")
                ClienteID = dr("ClienteID")
                EnviarNDias = dr("EnviarNDias")
                FechaDereferencia = dr("FechaDereferencia")
                FechaEnvio = dr("FechaEnvio")
                ' A status of "PE" is shown as "Pendiente"; any other value is shown as "Enviado".
                StatusEnvio = IIf(dr("StatusEnvio") = "PE", "Pendiente", "Enviado")
                TituloCorreo = dr("TituloCorreo")

                ' The argument order must match the grid's column order, because Rows.Add fills
                ' columns by position.
                dgvCorreosDeSeguimiento.Rows.Add(LineID, ClienteID, EnviarNDias, FechaDereferencia, FechaEnvio, StatusEnvio, TituloCorreo)
            Next

        End If
    End Sub

    Private Sub LlenarDatosDePagosAFactura(strFacturaID As String)
        Dim tblDatos As New DataTable

        dgvPagosAplicados.Rows.Clear()

        Dim AplDePagoID As String
        Dim FechaDeAplic As String
        Dim TipoDeAplic As String
        Dim AnticipoID As String
        Dim ImporteAPagar As Double

        If objSql.ConectarBD Then
            ' The invoice number is read from txtFacturaID, and the result produces one grid row
            ' per matching detail line. An application with several detail lines for the same
            ' invoice therefore appears several times.
            tblDatos = objSql.ObtenerDatos("Select H.AplDePagoID, H.FechaDeAplic, H.TipoDeAplic, H.AnticipoID, D.ImporteAPagar  " _
                                           & " From AplicPagosHdr H " _
                                           & " Inner Join AplicPagosDet D on H.AplDePagoID = D.AplDePagoID " _
                                           & " Where  D.NoFactura = '" & MySqlHelper.EscapeString(Trim(txtFacturaID.Text)) & "' " _
                                           & " ORder by  H.AplDePagoID")
            objSql.CerrarBD()

            For Each dr As DataRow In tblDatos.Rows

                AplDePagoID = dr("AplDePagoID")
                FechaDeAplic = dr("FechaDeAplic")
                TipoDeAplic = dr("TipoDeAplic")
                AnticipoID = dr("AnticipoID")
                ImporteAPagar = dr("ImporteAPagar")

                dgvPagosAplicados.Rows.Add(AplDePagoID, FechaDeAplic, TipoDeAplic, AnticipoID, ImporteAPagar)
            Next

        End If
    End Sub
    ''' <summary>
    ''' The template name box is disabled while a template is shown, so its name cannot be edited.
    ''' LimpiarDatosDePlantilla re-enables it.
    ''' </summary>
    Private Sub MostrarDatosDePlantillaOS(buferPlantillaOSHdr As ClsPlantillaOS)
        With buferPlantillaOSHdr
            txtPlantillaID.Text = .PlantillaId
            txtNombrePlantilla.Text = .Nombre
            txtNombrePlantilla.Enabled = False
            txtDescripcionDeServicio.Text = .Descripcion
            ' A Seguimiento value of exactly 1 checks the box; any other value leaves it
            ' unchecked.
            chkSeguimientoCte.Checked = IIf(.Seguimiento = 1, True, False)
            cboSigServicioEn.SelectedValue = .SiguienteServicioEn
            cboSecDeSeguimiento.SelectedValue = .SecuenciaID
        End With
    End Sub

    ''' <summary>
    ''' Resets the template fields and the service description, then hands focus to the name box so
    ''' a new template name can be typed.
    ''' </summary>
    Private Sub LimpiarDatosDePlantilla()
        txtPlantillaID.Text = ""
        txtNombrePlantilla.Text = ""
        txtNombrePlantilla.Enabled = True
        txtDescripcionDeServicio.Text = ""
        chkSeguimientoCte.Checked = False
        cboSigServicioEn.Text = " Ninguno"

        txtNombrePlantilla.Focus()      'Se da el foco a la caja de texto correspondiente
    End Sub

End Class
