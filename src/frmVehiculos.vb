' Maintains vehicle records in a Windows form. A vehicle ID that is typed, passed in through
' RegistroAConsultar or picked from a list is looked up, and its plates, brand, model, year, color
' and VIN are shown together with its service orders. The brand, model and year combos cascade:
' each reload calls the next loader, so a new brand refreshes the models and then the years. A
' shared pending-changes flag is raised by edits and cleared after each load, save, cancel or
' delete, and the new and close paths offer to save while it is set. Saving updates an existing ID
' or assigns the next number to a new vehicle, and closing hands the ID and plates back through
' ValorDeRetorno and Placas.
Imports System.ComponentModel

Public Class frmVehiculos
    ''' <summary>
    ''' Set by the TextChanged and SelectedIndexChanged handlers. It must be cleared after any code
    ''' that fills the controls, because filling them raises those same events.
    ''' </summary>
    Private blnHayCambiosPedientesDeGrabar As Boolean
    Private objSql As New clsConexionABaseDeDatos
    ''' <summary>
    ''' ID of the vehicle last shown from the database. When a typed ID is not found, the text box
    ''' reverts to this value, or to empty after a load, new or delete.
    ''' </summary>
    Private strUltVehiculoEncontrado As String
    Private blnEsNumero As Boolean
    Private blnEsComaSencilla As Boolean
    Private tblMarcas As New DataTable
    Private tblModelos As New DataTable
    Private tblAnos As New DataTable
    Private strValorDeRetorno As String
    Private strPlacas As String
    ''' <summary>
    ''' Starts True and becomes False in the constructor when the session user lacks access "303".
    ''' Callers read it through blnTienePermiso.
    ''' </summary>
    Private blnpermiso As Boolean = True
    ''' <summary>
    ''' Written by each KeyDown handler and read by the matching KeyPress handler. One field can
    ''' serve all four text boxes because KeyPress follows the KeyDown of the same key on the same
    ''' control.
    ''' </summary>
    Private blnEsCaracterPermitido As Boolean
    Private strRegistroAConsultar As String


#Region "Propiedades"
    ''' <summary>
    ''' Set by the caller before the form is shown. A non-empty value makes Load display that
    ''' vehicle.
    ''' </summary>
    Public Property RegistroAConsultar As String
        Get
            Return strRegistroAConsultar
        End Get
        Set(value As String)
            strRegistroAConsultar = value
        End Set
    End Property
    Public Property ValorDeRetorno As String
        Get
            'Este valor será para devolver a parent
            Return strValorDeRetorno
        End Get
        Set(value As String)

            strValorDeRetorno = value

        End Set
    End Property
    Public Property Placas As String
        Get
            'Este valor será para devolver a parent
            Return strPlacas
        End Get
        Set(value As String)

            strPlacas = value

        End Set
    End Property
#End Region
#Region "Procedimientos Privados"


    Private Sub ValidarVehiculo()
        ' A blank ID means no vehicle is selected, so the screen is cleared instead of being
        ' looked up.
        If Trim(txtVehiculoID.Text) = "" Then
            LimpiarPantalla()
            Exit Sub
        End If

        If ExisteVehiculo(txtVehiculoID.Text) Then
            'Se despliegan sus datos
            'si el vehículo existe cargar el objeto Vehiculo con los datos y desplegarlo
            Dim Vehiculo As clsVehiculo = ObtenerDatosDeVehiculo(Trim(txtVehiculoID.Text))
            ' Displaying the vehicle fires TextChanged and SelectedIndexChanged, which is why the
            ' pending flag is reset at the end of this branch.
            MostrarDatosDeVehiculo(Vehiculo)
            MostrarMordenesRealizadas(Vehiculo.VehiculoID)
            strUltVehiculoEncontrado = Vehiculo.VehiculoID
            cmdBorrar.Enabled = True
            blnHayCambiosPedientesDeGrabar = False
        Else
            'Preguntar si se agrega o no el vehículo
            MsgBox("Vehículo no existe", vbExclamation + vbOKOnly, "Aviso")
            ' The ID box is blanked and then given the last found ID. The fields on screen are not
            ' reloaded, so they may still hold the previous vehicle's data.
            txtVehiculoID.Text = ""
            txtVehiculoID.Focus()
            txtVehiculoID.Text = strUltVehiculoEncontrado
            Exit Sub
        End If
    End Sub
    Private Sub CargarPV()
        Dim PV As New frmListaDePV
        ' The picker runs this call text as its data source, is given five column widths and a
        ' query name, and hands the chosen ID back through ValorDeRetorno.
        PV.ConsultaDeSeleccion = "Call TodosLosVehiculosXVehiculoID"
        PV.AnchoColumna1 = 100
        PV.AnchoColumna2 = 100
        PV.AnchoColumna3 = 100
        PV.AnchoColumna4 = 100
        PV.AnchoColumna5 = 100
        PV.NombreDeConsulta = "Vehiculos"
        PV.ShowDialog()
        txtVehiculoID.Text = PV.ValorDeRetorno
        ' A returned ID is validated at once, so an empty return clears the screen.
        ValidarVehiculo()

    End Sub

    Private Function DatosValidosDeVehiculo() As Boolean
        ' Plates, brand, model, year and color are required, while VIN is optional. Brand and
        ' model count as missing while their combos still show the placeholder text.
        If (Trim(txtPlacas.Text) = "") Or (cboMarca.Text = "NINGUNA") Or (cboModelo.Text = "NINGUNO") Or (cboAno.Text = "") Or (Trim(txtColor.Text) = "") Then
            MsgBox("Datos incompletos, revisar", vbExclamation + vbOKOnly, "Aviso")

            Return False
        End If
        Return True

    End Function

    Private Sub GuardarCambios()
        Dim Vehiculo As clsVehiculo = LlenarBufferConValoresDeCampos()
        ' When ExisteVehiculo finds the on-screen ID the record is updated. Otherwise the ID is
        ' replaced by SigNumDeVehiculo and written back to the text box, so the next save updates
        ' that new record.
        If ExisteVehiculo(Vehiculo.VehiculoID) Then
            'Actualizar vehículo
            ActualizarVehiculo(Vehiculo)
        Else
            'Agregar vehículo
            Vehiculo.VehiculoID = SigNumDeVehiculo()
            AgregarVehiculo(Vehiculo)
            txtVehiculoID.Text = Vehiculo.VehiculoID
        End If
        blnHayCambiosPedientesDeGrabar = False
        MsgBox("Los datos han sido guardados", vbInformation + vbOKOnly, "Mensaje")
    End Sub
    Private Function LlenarBufferConValoresDeCampos() As clsVehiculo
        Dim Vehiculo As New clsVehiculo
        With Vehiculo
            .VehiculoID = Trim(txtVehiculoID.Text)
            .Placas = Trim(txtPlacas.Text)
            ' Brand, model and year are taken from the combos' SelectedValue rather than their
            ' text, so each combo needs a bound item selected.
            .MarcaID = cboMarca.SelectedValue
            .ModeloID = cboModelo.SelectedValue
            .Ano = cboAno.SelectedValue
            .Color = Trim(txtColor.Text)
            .VIN = Trim(txtVIN.Text)
        End With
        Return Vehiculo
    End Function
    Private Sub CargarComboDeMarcas()
        cboMarca.DataSource = ObtenerListaMarcas()
        cboMarca.DisplayMember = "Marca"
        cboMarca.ValueMember = "MarcaID"
        ' Calling the commit handler directly makes the model list follow the newly bound brand
        ' list, and that handler in turn refreshes the years.
        cboMarca_SelectionChangeCommitted("", EventArgs.Empty)
    End Sub
    Private Sub CargarComboDeModelos(strMarcaID As String)
        cboModelo.DataSource = ObtenerListaModelos(strMarcaID)
        cboModelo.DisplayMember = "Modelo"
        cboModelo.ValueMember = "ModeloID"
        cboModelo_SelectionChangeCommitted("", EventArgs.Empty)
    End Sub
    Private Sub CargarComboDeAnos(strMarcaID As String, strModeloID As String)
        cboAno.DataSource = ObtenerRangoAnos(strMarcaID, strModeloID)
        cboAno.DisplayMember = "Ano"
        cboAno.ValueMember = "Ano"
    End Sub
    Private Sub LimpiarPantalla()
        txtVehiculoID.Text = ""
        txtPlacas.Text = ""
        cboMarca.Text = " Ninguna"
        ' The model list is rebuilt for whatever brand remains selected before the model text is
        ' reset.
        CargarComboDeModelos(cboMarca.SelectedValue)
        cboModelo.Text = "Ninguno"
        cboAno.Text = ""
        txtColor.Text = ""
        txtPlacas.Focus()
        txtVIN.Text = ""
        ' Rows.Clear works here because the grid rows are added one by one in
        ' MostrarMordenesRealizadas rather than bound to a data source.
        dgvOrdenesDeServicio.Rows.Clear()
    End Sub

    Private Sub MostrarMordenesRealizadas(strVehiculoID As String)
        Dim tblOrdenesRealizadas As New DataTable
        Dim strConsulta As String
        Dim StrOrdenDeServicioID As String
        Dim strFechaDeIngreso As String
        Dim strStatus As String
        Dim strNombre As String

        dgvOrdenesDeServicio.Rows.Clear()
        ' Backslashes are doubled and single quotes are doubled before the ID is placed inside the
        ' quoted literal. Orders are listed in ascending order of their ID.
        strConsulta = "Select O.OrdenDeServicioID ,        O.FechaDeIngreso,        O.Status,        C.Nombre   From ordenesdeserviciohdr O        Left Outer join Clientes C On O.ClienteID = C.ClienteID        Left Outer Join Marcas MA On O.MarcaID = MA.MarcaID        Left Outer Join Modelos MO On O.ModeloID = MO.ModeloID " _
         & " Where VehiculoID = '" & Replace(Replace(Trim(strVehiculoID), "\", "\\"), "'", "''") & "' ORder by OrdenDeServicioID"
        ' If the connection fails, the grid stays empty because it was cleared above.
        If objSql.ConectarBD Then
            tblOrdenesRealizadas = objSql.ObtenerDatos(strConsulta)
            objSql.CerrarBD()
            For Each row As DataRow In tblOrdenesRealizadas.Rows
                StrOrdenDeServicioID = CStr(row("OrdenDeServicioID"))
                strFechaDeIngreso = CStr(row("FechaDeIngreso"))
                strStatus = CStr(row("Status"))
                strNombre = CStr(row("Nombre"))
                ' The column order must match the grid's columns. VerOrdenDeServicioSeleccionada
                ' reads the order ID from cell 0.
                dgvOrdenesDeServicio.Rows.Add(StrOrdenDeServicioID, strFechaDeIngreso, strStatus, strNombre)
            Next row

        End If


    End Sub

    Private Sub MostrarDatosDeVehiculo(Vehiculo As clsVehiculo)
        With Vehiculo
            txtVehiculoID.Text = .VehiculoID
            txtPlacas.Text = .Placas
            ' The order of these steps matters. Each SelectedValue is set only after its combo has
            ' been rebound, and the model and year lists are rebuilt for the stored brand and
            ' model rather than for the default brand left by CargarComboDeMarcas.
            CargarComboDeMarcas()
            cboMarca.SelectedValue = .MarcaID
            CargarComboDeModelos(.MarcaID)
            cboModelo.SelectedValue = .ModeloID
            CargarComboDeAnos(.MarcaID, .ModeloID)
            ' The year is set through Text rather than SelectedValue.
            cboAno.Text = .Ano
            txtColor.Text = .Color
            txtVIN.Text = .VIN
        End With
    End Sub
    Private Sub VerOrdenDeServicioSeleccionada()
        Dim OrdenSeleccionada As String

        If dgvOrdenesDeServicio.RowCount = 0 Then
            'Si no hay datos en el DataGrid no se puede abrir nada
        Else
            ' A row whose first cell is blank has no order ID to open.
            If Trim(dgvOrdenesDeServicio.CurrentRow.Cells(0).Value) = "" Then
                Exit Sub
            End If
            OrdenSeleccionada = dgvOrdenesDeServicio.CurrentRow.Cells(0).Value
            Dim frm As New frmOrdenDeServicio
            frm.RegistroAConsultar = OrdenSeleccionada
            frm.ShowDialog()

        End If
    End Sub
#End Region
#Region "Constructor"
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' The permission check happens once, at construction. The form does not enforce it itself;
        ' callers must read blnTienePermiso before showing the form.
        If UsuarioTieneAccesoA(strUsuarioDeSesion, "303") = False Then
            blnpermiso = False
        End If
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub
#End Region
#Region "Funciones Publicas"
    Public Function blnTienePermiso() As Boolean
        blnTienePermiso = blnpermiso
    End Function

#End Region
#Region "Métodos del Formulario"
    ''' <summary>
    ''' The vehicle is saved only if the user answers yes and its data is complete; incomplete data
    ''' keeps the form open. Either way the ID and plates on screen are handed back to the caller
    ''' through ValorDeRetorno and Placas.
    ''' </summary>
    Private Sub frmVehiculos_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        'Antes de cerrar el formulario se deberían hacer las siguientes validaciones
        If blnHayCambiosPedientesDeGrabar = True Then
            Dim vbrtwResp As MsgBoxResult
            vbrtwResp = MsgBox("¿Desea guardar los cambios pendientes?", vbQuestion + vbYesNo, "Mensaje")
            ' Answering No lets the form close without saving and discards the edits.
            If vbrtwResp = vbYes Then
                If DatosValidosDeVehiculo() Then
                    GuardarCambios()
                Else
                    e.Cancel = True
                End If
            End If
        End If
        'Devolver registro
        ValorDeRetorno = txtVehiculoID.Text
        Placas = txtPlacas.Text

    End Sub

    Private Sub frmVehiculos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CargarComboDeMarcas()
        ' The Validated handler is called directly because focus has not yet left the ID box to
        ' raise the event.
        If RegistroAConsultar <> "" Then
            txtVehiculoID.Text = RegistroAConsultar
            txtVehiculoID_Validated(sender, e)
        End If
        ' Cleared after the initial lookup, so a later ID that is not found reverts to empty
        ' rather than to the preloaded vehicle.
        strUltVehiculoEncontrado = ""
        txtVehiculoID.Focus()
        blnHayCambiosPedientesDeGrabar = False
    End Sub

    Private Sub txtPlacas_TextChanged(sender As Object, e As EventArgs) Handles txtPlacas.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub txtColor_TextChanged(sender As Object, e As EventArgs) Handles txtColor.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub cboModelo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboModelo.SelectedIndexChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub cboAno_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAno.SelectedIndexChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub cmdGuardar_Click(sender As Object, e As EventArgs) Handles cmdGuardar.Click
        If DatosValidosDeVehiculo() = True Then

            GuardarCambios()

        End If

    End Sub

    Private Sub cmdNuevo_Click(sender As Object, e As EventArgs) Handles cmdNuevo.Click
        Dim intResp As MsgBoxResult
        'Si hay cambios sin guardar preguntar si desea guardar primero
        If blnHayCambiosPedientesDeGrabar = True Then
            intResp = MsgBox("¿Desea guardar los cambios pendientes?", vbQuestion + vbYesNo, "Mensaje")
            If intResp = vbYes Then
                'Validar registro
                If DatosValidosDeVehiculo() Then
                    ' Only GuardarCambios writes to the database, and it rebuilds the vehicle from
                    ' the fields itself.
                    Dim Vehiculo As clsVehiculo = LlenarBufferConValoresDeCampos()
                    GuardarCambios()
                End If
            End If
        End If

        ' The screen is cleared even when saving was refused or the data was incomplete, so those
        ' edits are lost.
        LimpiarPantalla()
        strUltVehiculoEncontrado = ""
        cmdBorrar.Enabled = False
        blnHayCambiosPedientesDeGrabar = False
    End Sub

    Private Sub cmdPVVehiculos_Click(sender As Object, e As EventArgs) Handles cmdPVVehiculos.Click
        CargarPV()
    End Sub

    Private Sub txtVehiculoID_Validated(sender As Object, e As EventArgs) Handles txtVehiculoID.Validated
        ValidarVehiculo()
    End Sub

    Private Sub cmdCerrar_Click(sender As Object, e As EventArgs) Handles cmdCerrar.Click
        Me.Close()

    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        If Trim(txtVehiculoID.Text) = "" Then
            LimpiarPantalla()
            blnHayCambiosPedientesDeGrabar = False
            Exit Sub
        End If

        ' Reloads the stored data and drops the edits on screen. Unlike ValidarVehiculo, it leaves
        ' the orders grid unchanged.
        If ExisteVehiculo(txtVehiculoID.Text) Then
            'Se despliega la información que estaba almacenada en la base de datos
            Dim Vehiculo As clsVehiculo = ObtenerDatosDeVehiculo(txtVehiculoID.Text)
            MostrarDatosDeVehiculo(Vehiculo)
            strUltVehiculoEncontrado = Vehiculo.VehiculoID
            cmdBorrar.Enabled = True
            blnHayCambiosPedientesDeGrabar = False
        Else
            LimpiarPantalla()
            blnHayCambiosPedientesDeGrabar = False
        End If
        txtVehiculoID.Focus()

    End Sub

    Private Sub txtVehiculoID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtVehiculoID.KeyDown
        ' F3 opens the picker. The character filter below still runs for the same key.
        If e.KeyCode = Keys.F3 Then
            CargarPV()
        End If
        blnEsCaracterPermitido = True

        ' A key is blocked only when all three checks reject it, which leaves letters, digits and
        ' backspace.
        If (CaracterEsNumero(sender, e) = False) And (CaracterEsLetra(sender, e) = False) And (CaracterEsBackSpace(sender, e) = False) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub txtVehiculoID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtVehiculoID.KeyPress
        If blnEsCaracterPermitido = False Then
            ' Setting Handled in KeyPress stops the character from reaching the text box. The
            ' KeyDown event itself cannot suppress it.
            e.Handled = True
        End If
    End Sub

    Private Sub txtPlacas_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPlacas.KeyDown
        blnEsCaracterPermitido = True

        If (CaracterEsNumero(sender, e) = False) And (CaracterEsLetra(sender, e) = False) And (CaracterEsBackSpace(sender, e) = False) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub txtPlacas_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPlacas.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtColor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtColor.KeyDown
        blnEsCaracterPermitido = True

        ' Color accepts any key except the one the single-quote check rejects.
        If CaracterEsComillaSencilla(sender, e) = True Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub txtColor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtColor.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboMarca_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboMarca.SelectionChangeCommitted
        CargarComboDeModelos(cboMarca.SelectedValue)
    End Sub

    Private Sub cboModelo_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboModelo.SelectionChangeCommitted
        ' Years depend on both brand and model, so both current values are passed.
        CargarComboDeAnos(cboMarca.SelectedValue, cboModelo.SelectedValue)

    End Sub

    Private Sub cmdBorrar_Click(sender As Object, e As EventArgs) Handles cmdBorrar.Click
        Dim vbrtwRespuesta As MsgBoxResult
        'Validar que el vehículo no esté referenciado en otras tablas
        ' checar si en alguna tabla se usó 
        If VehiculoReferenciadoEnOtrasTablas(txtVehiculoID.Text) = True Then
            MsgBox("El registro no puede ser eliminado porque se utlizó para crear otros registros", vbOKOnly + vbExclamation, "Avíso")
            Exit Sub

        End If

        vbrtwRespuesta = MsgBox("El registro se eliminará permanentemente ¿desea continuar?", vbQuestion + vbYesNo, "Mensaje")

        If vbrtwRespuesta = vbYes Then
            BorrarVehiculo(txtVehiculoID.Text)
            LimpiarPantalla()
            txtPlacas.Focus()
            blnHayCambiosPedientesDeGrabar = False
            cmdBorrar.Enabled = False
            strUltVehiculoEncontrado = ""
        End If

    End Sub

    Private Sub cmdAgregarMarca_Click(sender As Object, e As EventArgs) Handles cmdAgregarMarca.Click
        Dim frm As New frmMarca
        frm.ShowDialog()
        ' Rebinding the brand list lets a brand added in the dialog appear. It also resets the
        ' selection and cascades to models and years.
        CargarComboDeMarcas()

    End Sub


    Private Sub txtPlacas_Validated(sender As Object, e As EventArgs) Handles txtPlacas.Validated
        'Si es nuevo validar que no existan las mismas Placas para otro vehículo
        If ((Trim(txtVehiculoID.Text) = "") And PlacasYaExisten(txtPlacas.Text)) = True Then
            'Ya existen las placas en otro vehículo, no pueden ser iguales
            MsgBox("Esas placas ya existen asignadas a otro vehículo, revisar", vbExclamation + vbOKOnly, "Aviso")
            ' Clearing the plates raises TextChanged, so the pending flag is set again.
            txtPlacas.Text = ""
            txtPlacas.Focus()
        End If
    End Sub

    Private Sub cmdAgregarModelo_Click(sender As Object, e As EventArgs) Handles cmdAgregarModelo.Click
        Dim frm As New frmModelo
        ' The model dialog is seeded with the selected brand's ID and name, and the model list is
        ' rebuilt for that same brand once the dialog closes.
        frm.txtMarcaID.Text = cboMarca.SelectedValue
        frm.txtMarca.Text = cboMarca.Text
        frm.ShowDialog()
        CargarComboDeModelos(cboMarca.SelectedValue)

    End Sub

    Private Sub cmdVerOrdenDeSevicioSelecc_Click(sender As Object, e As EventArgs) Handles cmdVerOrdenDeSevicioSelecc.Click
        Dim frm As New frmOrdenDeServicio
        ' This instance is created only to read its permission flag. The order itself is opened
        ' through a separate instance in VerOrdenDeServicioSeleccionada.
        If frm.blnTienePermiso() = False Then
            frm.Dispose()
            Exit Sub
        End If
        VerOrdenDeServicioSeleccionada()
    End Sub

    Private Sub txtVIN_KeyDown(sender As Object, e As KeyEventArgs) Handles txtVIN.KeyDown

        blnEsCaracterPermitido = True

        If (CaracterEsNumero(sender, e) = False) And (CaracterEsLetra(sender, e) = False) And (CaracterEsBackSpace(sender, e) = False) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub txtVIN_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtVIN.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub dgvOrdenesDeServicio_DoubleClick(sender As Object, e As EventArgs) Handles dgvOrdenesDeServicio.DoubleClick
        ' The double-click follows the same permission path as the button, and only while the
        ' button is enabled.
        If cmdVerOrdenDeSevicioSelecc.Enabled Then
            Dim frm As New frmOrdenDeServicio
            If frm.blnTienePermiso() = False Then
                frm.Dispose()
                Exit Sub
            End If
            VerOrdenDeServicioSeleccionada()
        End If
    End Sub

#End Region

End Class
