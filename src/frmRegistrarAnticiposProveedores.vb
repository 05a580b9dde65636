''' <summary>
''' Windows form for capturing, looking up, saving, deleting and registering supplier advances.
''' Records travel through a ClsAnticipoProv buffer: LlenarBufferConValoresDeCampos copies the
''' controls into it before saving, and ObtenerDatosDeAnticipoProveedor with MostrarDatosDeAnticipo
''' put a stored advance back on screen. A status of "En Captura" keeps the advance editable, while
''' any other status locks the data fields and the toolbar. The flag blnHayCambiosPedientesDeGrabar
''' is raised by the change handlers and cleared after each load, save, clear or delete. It drives
''' the save prompts in Nuevo and Registrar and on closing.
''' </summary>
Public Class frmRegistrarAnticiposProveedores
    ''' <summary>
    ''' Raised by the control change handlers. Each routine that fills controls in code must clear
    ''' it afterwards, because those assignments fire the same handlers.
    ''' </summary>
    Private blnHayCambiosPedientesDeGrabar As Boolean
    Private objSql As New clsConexionABaseDeDatos
    Private strUltAnticipoEncontrado As String
    Private strUltimoProveedorEncontrado As String
    Private blnEsNumero As Boolean
    Private blnEsComaSencilla As Boolean
    Private strValorDeRetorno As String
    ''' <summary>
    ''' Starts True and is cleared only in the constructor. The form never checks it itself; callers
    ''' read it through blnTienePermiso.
    ''' </summary>
    Private blnpermiso As Boolean = True
    ''' <summary>
    ''' Shared by the KeyDown and KeyPress handlers of both text boxes: KeyDown decides for each
    ''' keystroke, and the KeyPress that follows for the same key reads the result.
    ''' </summary>
    Private blnEsCaracterPermitido As Boolean

    ''' <summary>
    ''' Holds the lot ID that was on screen when the form closed, so the caller can read it after
    ''' ShowDialog returns.
    ''' </summary>
    Public Property ValorDeRetorno() As String
        Get
            Return strValorDeRetorno
        End Get
        Set(ByVal value As String)
            strValorDeRetorno = value
        End Set
    End Property

    Public Function blnTienePermiso() As Boolean
        Return blnpermiso
    End Function

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Checks the session user against access code "703".
        If UsuarioTieneAccesoA(strUsuarioDeSesion, "703") = False Then
            blnpermiso = False
        End If
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    ''' <summary>
    ''' And binds tighter than Or in Visual Basic, so the reference is required only when the
    ''' payment form is not "Efectivo". For example, a cheque with an empty reference is rejected,
    ''' while cash with an empty reference passes. Every failure shows the same warning before
    ''' returning False.
    ''' </summary>
    Private Function DatosValidosDeAnticipoProveedor() As Boolean
        'Devuelve TRUE si los datos del Anticipo de Proveedor son válidos
        If Trim(txtProveedorID.Text) = "" Or _
            Trim(numImporteAnticipo.Value) = 0 Or _
            Trim(cboFormaEgreso.SelectedItem) <> "Efectivo" And _
            Trim(txtReferencia.Text) = "" Then
            MsgBox("Datos incompletos, revisar", MsgBoxStyle.Exclamation, "Aviso")
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub GuardarCambios()
        'Esta Subrutina se encarga de guardar los cambios que existieran pendientes por grabar


        Dim bufferAnticipoProv As New ClsAnticipoProv

        ' The buffer is filled before validation. On a new record its AnticipoID is replaced
        ' below.
        LlenarBufferConValoresDeCampos(bufferAnticipoProv)

        'Si el anticipo ya existe lo actualizamos, en caso contrario, primero lo creamos.
        If ExisteAnticipoProveedor(txtLoteDeAnticipo.Text) Then
            If DatosValidosDeAnticipoProveedor() Then
                ActualizarAnticipoProveedor(bufferAnticipoProv)
                MsgBox("Los datos han sido guardados", MsgBoxStyle.Information, "Mensaje")

                blnHayCambiosPedientesDeGrabar = False
                HabilitarBarraDeHerramientasPara("En Captura")
            End If
        Else
            If DatosValidosDeAnticipoProveedor() Then
                ' A new advance gets its number from SigNumDeAnticipoProveedor. Writing that
                ' number back into the lot box makes the next save take the update branch instead
                ' of inserting again.
                bufferAnticipoProv.AnticipoID = SigNumDeAnticipoProveedor()
                AgregarAnticipoProveedor(bufferAnticipoProv)
                txtLoteDeAnticipo.Text = bufferAnticipoProv.AnticipoID
                MsgBox("Los datos han sido guardados", MsgBoxStyle.Information, "Mensaje")

                blnHayCambiosPedientesDeGrabar = False
                HabilitarBarraDeHerramientasPara("En Captura")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Saldo is copied as shown. On a new advance it equals Importe, because
    ''' numImporteAnticipo_ValueChanged mirrors the amount into the balance.
    ''' </summary>
    Private Sub LlenarBufferConValoresDeCampos(ByRef buferAnticipo As ClsAnticipoProv)
        'Esta Subrutina se encarga de llenar el buffer de Anticipos que se le pasa como parámetro

        With buferAnticipo
            .AnticipoID = txtLoteDeAnticipo.Text
            .FechaRegistro = dtpFechaDeRegistro.Value
            .ProveedorID = txtProveedorID.Text
            .FormaDePago = cboFormaEgreso.Text
            .Referencia = txtReferencia.Text
            .Importe = numImporteAnticipo.Value
            .Saldo = numSaldoDeAnticipo.Value
            .Status = cboStatus.Text
        End With
    End Sub

    ''' <summary>
    ''' Changing numImporteAnticipo to 0 also zeroes the balance through its ValueChanged handler.
    ''' These assignments raise the pending-changes flag, so callers reset it afterwards.
    ''' </summary>
    Private Sub LimpiarPantalla()
        txtLoteDeAnticipo.Text = ""
        txtProveedorID.Text = ""
        lblNombreDeProveedor.Text = ""
        cboFormaEgreso.Text = "Efectivo"
        txtReferencia.Text = ""
        numImporteAnticipo.Value = 0
        numTotalAplicado.Value = 0
        cboStatus.Text = "En Captura"

    End Sub

    ''' <summary>
    ''' The order matters. Setting Importe fires ValueChanged, which briefly copies it into the
    ''' balance, and the later Saldo line then restores the stored value. Example: Importe 1000 and
    ''' Saldo 400 show 600 applied and a balance of 400.
    ''' </summary>
    Private Sub MostrarDatosDeAnticipo(ByVal buferAnticipo As ClsAnticipoProv)
        'Esta Subrutina se encarga de mostrar los datos del Anticipo que se le pasa como parámetro
        With buferAnticipo
            txtLoteDeAnticipo.Text = .AnticipoID
            dtpFechaDeRegistro.Value = .FechaRegistro
            txtProveedorID.Text = .ProveedorID
            lblNombreDeProveedor.Text = ObtenerNombreProveedor(.ProveedorID)
            cboFormaEgreso.Text = .FormaDePago
            txtReferencia.Text = .Referencia
            numImporteAnticipo.Value = .Importe
            numTotalAplicado.Value = .Importe - .Saldo
            numSaldoDeAnticipo.Value = .Saldo
            cboStatus.Text = .Status
        End With

    End Sub

    Private Sub HabilitarPantalla()
        'Habilita la pantalla para su edición
        txtLoteDeAnticipo.Enabled = True
        dtpFechaDeRegistro.Enabled = True
        txtProveedorID.Enabled = True
        cboFormaEgreso.Enabled = True
        txtReferencia.Enabled = True
        cmdPVProveedores.Enabled = True
        numImporteAnticipo.Enabled = True
    End Sub

    ''' <summary>
    ''' The lot box stays enabled so the user can still look up another advance while a registered
    ''' one is locked.
    ''' </summary>
    Private Sub DesHabilitarPantalla()
        txtLoteDeAnticipo.Enabled = True
        dtpFechaDeRegistro.Enabled = False
        txtProveedorID.Enabled = False
        cboFormaEgreso.Enabled = False
        txtReferencia.Enabled = False
        cmdPVProveedores.Enabled = False
        numImporteAnticipo.Enabled = False

    End Sub

    ''' <summary>
    ''' "Nuevo" leaves only Guardar active, "En Captura" enables all four buttons, and "Registrado"
    ''' disables them all. Any other string leaves the buttons unchanged.
    ''' </summary>
    Private Sub HabilitarBarraDeHerramientasPara(ByVal strSituacion As String)
        If strSituacion = "Nuevo" Then
            cmdGuardar.Enabled = True
            cmdBorrar.Enabled = False
            cmdCancelar.Enabled = False
            cmdRegistrar.Enabled = False
        ElseIf strSituacion = "En Captura" Then
            cmdGuardar.Enabled = True
            cmdBorrar.Enabled = True
            cmdCancelar.Enabled = True
            cmdRegistrar.Enabled = True
        ElseIf strSituacion = "Registrado" Then
            cmdGuardar.Enabled = False
            cmdBorrar.Enabled = False
            cmdCancelar.Enabled = False
            cmdRegistrar.Enabled = False
        End If
    End Sub

    Private Sub frmRegAnticipos_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' The exit confirmation is asked only when a lot is loaded and its status is still "En
        ' Captura". Answering No cancels the close.
        If (Trim(txtLoteDeAnticipo.Text)) <> "" And (Trim(cboStatus.Text)) = "En Captura" Then
            'Si el anticipo aún no está registrado, preguntarle si efectivamente desea salir
            If MsgBox("El Anticipo aún no ha sido aplicado, ¿desea cerrar la pantalla?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Mensaje") <> MsgBoxResult.Yes Then
                e.Cancel = True
                Exit Sub
            End If

        End If
        ' If the user answers yes but the advance fails validation, nothing is saved and the
        ' form still closes.
        If blnHayCambiosPedientesDeGrabar = True Then
            If MsgBox("¿Desea guardar los cambios pendientes?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Mensaje") = MsgBoxResult.Yes Then
                GuardarCambios()
            End If
        End If
        ' Set on every close that is not cancelled, including when the lot box is empty.
        ValorDeRetorno = txtLoteDeAnticipo.Text

    End Sub

    Private Sub frmRegAnticipos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        strUltAnticipoEncontrado = ""

        txtLoteDeAnticipo.Focus()

        ' These assignments can fire the change handlers, so the flag is reset at the end.
        cboStatus.Text = "En Captura"
        cboFormaEgreso.Text = "Efectivo"

        blnHayCambiosPedientesDeGrabar = False
    End Sub

    Private Sub cmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo.Click


        'Si hay cambios guardarlos, previa validación, si son válidos
        If blnHayCambiosPedientesDeGrabar = True Then
            If MsgBox("¿Desea guardar los cambios pendientes?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Mensaje") = MsgBoxResult.Yes Then
                'Si los datos son válidos, guardar
                If DatosValidosDeAnticipoProveedor() = True Then
                    GuardarCambios()
                Else
                    'SI no, cancelar las acciones de Nuevo, permanecer en la misma actividad
                    Exit Sub
                End If

            End If
        End If

        LimpiarPantalla()
        strUltAnticipoEncontrado = ""
        cmdBorrar.Enabled = False
        ' Cleared after LimpiarPantalla because clearing the controls raised it.
        blnHayCambiosPedientesDeGrabar = False
        HabilitarPantalla()
        HabilitarBarraDeHerramientasPara("Nuevo")


    End Sub


    Private Sub dtpFechaDeRegistro_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFechaDeRegistro.ValueChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub


    Private Sub cboStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStatus.SelectedIndexChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub txtProveedorID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProveedorID.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub numImporteAnticipo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numImporteAnticipo.ValueChanged
        ' Before anything is applied, the balance of an advance equals its amount.
        numSaldoDeAnticipo.Value = numImporteAnticipo.Value
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub cmdGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGuardar.Click
        GuardarCambios()
    End Sub

    Private Sub cmdPVLoteAnticipo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPVLoteAnticipo.Click
        Dim pv As New frmListaDePV
        ' The picker's ValorDeRetorno is used as the lot ID.
        pv.ConsultaDeSeleccion = "Select AnticipoID,FechaDeRegistro, ProveedorID, Importe, Saldo, Status from anticiposdeprov ORder by AnticipoID Desc"
        pv.AnchoColumna1 = 100
        pv.AnchoColumna2 = 100
        pv.AnchoColumna3 = 100
        pv.AnchoColumna4 = 100
        pv.AnchoColumna5 = 100
        pv.NombreDeConsulta = "Anticipos a Proveedor"
        pv.ShowDialog()

        If pv.AccionSeleccionada = "Seleccionar" Then
            txtLoteDeAnticipo.Text = pv.ValorDeRetorno
            ' Setting Text in code does not raise Validated, so the handler is called directly to
            ' load the selected advance.
            txtLoteDeAnticipo_Validated(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Loads the advance whose lot ID was typed or picked. The status decides between editable and
    ''' locked screen and toolbar states.
    ''' </summary>
    Private Sub txtLoteDeAnticipo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLoteDeAnticipo.Validated
        Dim bufferAnticipo As ClsAnticipoProv


        If Trim(txtLoteDeAnticipo.Text) = "" Then
            'Limpiar los campos de la pantalla
            LimpiarPantalla()
            Exit Sub
        End If

        If ExisteAnticipoProveedor(txtLoteDeAnticipo.Text) Then
            bufferAnticipo = ObtenerDatosDeAnticipoProveedor(txtLoteDeAnticipo.Text)
            MostrarDatosDeAnticipo(bufferAnticipo)
            strUltAnticipoEncontrado = txtLoteDeAnticipo.Text
            cmdBorrar.Enabled = True
            ' Reset after MostrarDatosDeAnticipo, whose assignments fired the change handlers.
            blnHayCambiosPedientesDeGrabar = False

            If bufferAnticipo.Status = "En Captura" Then
                HabilitarPantalla()
                HabilitarBarraDeHerramientasPara("En Captura")
            Else
                DesHabilitarPantalla()
                HabilitarBarraDeHerramientasPara("Registrado")
            End If
        Else
            MsgBox("Anticipo no existe", MsgBoxStyle.Exclamation, "Aviso")
            ' For an unknown ID, shows the warning and returns focus to the box. It then puts back
            ' the last lot that was found, which stays on screen because the rest of the controls
            ' were not changed.
            txtLoteDeAnticipo.Text = ""
            txtLoteDeAnticipo.Focus()
            txtLoteDeAnticipo.Text = strUltAnticipoEncontrado
        End If
    End Sub

    Private Sub cmdCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        'Cancelar los cambios, reversa el último cambio de cada campo a la pantalla
        Dim bufferAnticipo As ClsAnticipoProv
        ' With no lot loaded, cancel just empties the screen.
        If Trim(txtLoteDeAnticipo.Text) = "" Then
            LimpiarPantalla()
            blnHayCambiosPedientesDeGrabar = False
            Exit Sub

        End If

        'Volver a consultar el Anticipo desde el file de datos,luego limpiar la pantalla y mostrar los datos
        If ExisteAnticipoProveedor(txtLoteDeAnticipo.Text) Then
            bufferAnticipo = ObtenerDatosDeAnticipoProveedor(txtLoteDeAnticipo.Text)
            MostrarDatosDeAnticipo(bufferAnticipo)
            strUltAnticipoEncontrado = txtLoteDeAnticipo.Text
            cmdBorrar.Enabled = True
            blnHayCambiosPedientesDeGrabar = False
        Else
            LimpiarPantalla()
        End If
        txtLoteDeAnticipo.Focus()


    End Sub

    ''' <summary>
    ''' F3 opens the lot picker. The key filter below still runs for the same keystroke.
    ''' </summary>
    Private Sub txtLoteDeAnticipo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLoteDeAnticipo.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdPVLoteAnticipo_Click(sender, e)
        End If

        blnEsCaracterPermitido = True
        ' A key is allowed only if at least one of the three checks accepts it. Otherwise the
        ' following KeyPress is swallowed.
        If Not CaracterEsNumero(sender, e) And _
            Not CaracterEsLetra(sender, e) And _
            Not CaracterEsBackSpace(sender, e) Then
            blnEsCaracterPermitido = False
        End If

    End Sub

    Private Sub cmdBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBorrar.Click
        If MsgBox("El registro se eliminará permanentemente ¿desea continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Mensaje") = MsgBoxResult.Yes Then
            ' Deletes by the lot ID currently shown, then returns the form to the "Nuevo" state
            ' with no lot remembered.
            BorrarAnticipoProveedor(txtLoteDeAnticipo.Text)
            LimpiarPantalla()
            HabilitarBarraDeHerramientasPara("Nuevo")
            dtpFechaDeRegistro.Focus()
            blnHayCambiosPedientesDeGrabar = False
            cmdBorrar.Enabled = False
            strUltAnticipoEncontrado = ""
        End If
    End Sub

    Private Sub cmdPVProveedores_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPVProveedores.Click
        'Llamar la ventana de Proveedores
        Dim pv As New frmListaDePV
        pv.ConsultaDeSeleccion = "Select  ProveedorID, Nombre from Proveedores Order by ProveedorID"
        pv.NombreDeConsulta = "Proveedores"
        pv.ShowDialog()

        If pv.AccionSeleccionada = "Seleccionar" Then
            txtProveedorID.Text = pv.ValorDeRetorno
            ' Called directly because setting Text in code does not raise Validated.
            txtProveedorID_Validated(sender, e)
        End If
    End Sub

    Private Sub txtProveedorID_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProveedorID.Validated
        Dim bufferProveedor As clsProveedor

        If Trim(txtProveedorID.Text) = "" Then
            strUltimoProveedorEncontrado = ""
            lblNombreDeProveedor.Text = ""
            Exit Sub
        End If

        ' A valid supplier shows its name and counts as a pending change.
        If ExisteProveedor(txtProveedorID.Text) Then
            bufferProveedor = ObtenerDatosDeProveedor(txtProveedorID.Text)
            lblNombreDeProveedor.Text = bufferProveedor.Nombre
            blnHayCambiosPedientesDeGrabar = True
            strUltimoProveedorEncontrado = txtProveedorID.Text

        Else
            MsgBox("Proveedor no existe", MsgBoxStyle.Exclamation, "Aviso")
            ' Like the lot lookup: an unknown supplier is rejected and the last supplier found is
            ' put back.
            txtProveedorID.Text = ""
            txtProveedorID.Focus()
            txtProveedorID.Text = strUltimoProveedorEncontrado
        End If
    End Sub

    Private Sub cmdAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegistrar.Click
        'Registrar el anticipo
        If DatosValidosDeAnticipoProveedor() Then
            If blnHayCambiosPedientesDeGrabar = True Then GuardarCambios()
            RegistrarAnticipoAProveedor(txtLoteDeAnticipo.Text)
            ' Reloads the advance so the screen shows the stored status after registration and
            ' locks the fields if it is no longer "En Captura".
            txtLoteDeAnticipo_Validated(sender, e)
            MessageBox.Show("El Anticipo ha sido registrado.", "Mensaje - Sistema", MessageBoxButtons.OK, MessageBoxIcon.Information)
            HabilitarBarraDeHerramientasPara("Registrado")
        End If
    End Sub

    Private Sub txtLoteDeAnticipo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLoteDeAnticipo.KeyPress

        ' Uses the decision made in KeyDown for the same keystroke.
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtProveedorID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtProveedorID.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdPVProveedores_Click(sender, e)
        End If

        blnEsCaracterPermitido = True
        If Not CaracterEsNumero(sender, e) And _
            Not CaracterEsLetra(sender, e) And _
            Not CaracterEsBackSpace(sender, e) Then
            blnEsCaracterPermitido = False
        End If

    End Sub

    Private Sub txtProveedorID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtProveedorID.KeyPress

        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub numImporteAnticipo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles numImporteAnticipo.GotFocus
        ' Selects the whole amount so typing replaces it instead of adding to it.
        numImporteAnticipo.Select(0, numImporteAnticipo.Text.Length)
    End Sub

    Private Sub cboFormaEgreso_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFormaEgreso.SelectedIndexChanged
        ' Cash needs no reference, so the field is cleared and hidden. This matches the rule in
        ' DatosValidosDeAnticipoProveedor.
        If cboFormaEgreso.Text = "Efectivo" Then
            txtReferencia.Text = ""
            lblReferencia.Visible = False
            txtReferencia.Visible = False
        Else
            lblReferencia.Visible = True
            txtReferencia.Visible = True
        End If
        blnHayCambiosPedientesDeGrabar = True

    End Sub

    Private Sub txtReferencia_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReferencia.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub


End Class
