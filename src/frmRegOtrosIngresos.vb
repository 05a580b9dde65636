''' <summary>
''' Captures and edits one "other income" record, keyed by the lote number in txtLoteOtrosIng, which
''' is loaded from modOtrosIngresos when the lote box is validated or picked from a lookup list and
''' written back through GuardarCambios. Edits to the data fields, and a found customer, set
''' blnHayCambiosPedientesDeGrabar, which New, Registrar and Closing check before discarding,
''' registering or closing. The loaded record's Status decides the screen mode: "En Captura" keeps
''' fields and toolbar editable, while any other status locks the fields and disables the toolbar.
''' The constructor records whether the session user has access code "505", exposed through
''' blnTienePermiso, and Closing leaves the lote on screen in ValorDeRetorno for the caller.
''' </summary>
Public Class frmRegOtrosIngresos
    ''' <summary>
    ''' Set by the field change handlers and by a found customer; cleared after a save, a load, a
    ''' delete, a cancel or a new entry.
    ''' </summary>
    Private blnHayCambiosPedientesDeGrabar As Boolean
    Private objSql As New clsConexionABaseDeDatos
    ''' <summary>
    ''' Last lote that loaded successfully; it is put back into the lote box when a typed lote does
    ''' not exist.
    ''' </summary>
    Private strUltIngresoEncontrado As String
    ''' <summary>
    ''' Last customer ID that validated; it is put back into the customer box when a typed ID does
    ''' not exist.
    ''' </summary>
    Private strUltimoClienteEncontrado As String
    Private strUltimoOtroIngEncontrado As String
    Private blnEsNumero As Boolean
    Private blnEsComaSencilla As Boolean
    ''' <summary>
    ''' Filled in Closing with the lote text, so the caller can read which lote was on screen when
    ''' the form closed.
    ''' </summary>
    Private strValorDeRetorno As String
    ''' <summary>
    ''' Starts True and only the constructor clears it.
    ''' </summary>
    Private blnpermiso As Boolean = True
    ''' <summary>
    ''' Written by txtClienteID_KeyDown and read by the KeyPress that follows for the same key,
    ''' which swallows the character when this is False.
    ''' </summary>
    Private blnEsCaracterPermitido As Boolean

    Public Property ValorDeRetorno() As String
        Get
            Return strValorDeRetorno
        End Get
        Set(ByVal Value As String)
            strValorDeRetorno = Value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
        ' With access the empty branch leaves blnpermiso at its True default.
        If modUsuarios.UsuarioTieneAccesoA(strUsuarioDeSesion, "505") Then
        Else
            blnpermiso = False
        End If
    End Sub
    Public Function blnTienePermiso() As Boolean
        Return blnpermiso
    End Function


    ''' <summary>
    ''' Requires a concepto that is not blank after Trim and an importe other than zero, warning the
    ''' user otherwise; for example concepto "  " with importe 150 trims to "" and returns False,
    ''' while a negative importe passes because only zero is rejected.
    ''' </summary>
    Private Function DatosValidosDeOtrosIngresos() As Boolean
        If (Trim(txtConcepto.Text) = "") Or (numImporte.Value = 0) Then
            MsgBox("Datos incompletos, revisar", vbOKOnly + vbExclamation, "Aviso")
            DatosValidosDeOtrosIngresos = False
        Else
            DatosValidosDeOtrosIngresos = True
        End If
    End Function
    ''' <summary>
    ''' The buffer is filled from the screen before the lote lookup, so the update and insert paths
    ''' write the same field values. After either save the toolbar is switched to "En Captura".
    ''' </summary>
    Private Sub GuardarCambios()
        Dim bufferOtroIng As ClsOtrosIngresos
        bufferOtroIng = LlenarBufferConValoresDeCampos()
        ' Both a new entry and an existing lote go through DatosValidosDeOtrosIngresos before
        ' they are written.
        If modOtrosIngresos.ExisteOtrosIngresos(txtLoteOtrosIng.Text) Then
            If DatosValidosDeOtrosIngresos() Then
                ActualizarOtrosIngresos(bufferOtroIng)
                MsgBox("Los datos han sido guardados", vbInformation + vbOKOnly, "Mensaje")
                blnHayCambiosPedientesDeGrabar = False
                HabilitarBarraDeHerramientasPara("En Captura")
            End If
        Else
            If DatosValidosDeOtrosIngresos() Then
                ' The new ID replaces whatever text the buffer took from the lote box.
                bufferOtroIng.IngresoID = SigNumDeOtrosIngresos()
                AgregarOtrosIngresos(bufferOtroIng)
                ' Showing the new ID makes the next GuardarCambios find the lote and update it
                ' instead of inserting it a second time.
                txtLoteOtrosIng.Text = bufferOtroIng.IngresoID
                MsgBox("Los datos han sido guardados", vbInformation + vbOKOnly, "Mensaje")
                blnHayCambiosPedientesDeGrabar = False
                HabilitarBarraDeHerramientasPara("En Captura")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies control values as they stand; Fecha is the date picker's display text rather than its
    ''' Value, and Status is the combo's text.
    ''' </summary>
    Private Function LlenarBufferConValoresDeCampos() As ClsOtrosIngresos
        Dim bufferOtroIng As New ClsOtrosIngresos
        With bufferOtroIng
            .IngresoID = txtLoteOtrosIng.Text
            .Fecha = dtpFechaDeRegistro.Text
            .Status = cboStatus.Text
            .ClienteID = txtClienteID.Text
            .Concepto = txtConcepto.Text
            .FormaPago = cboFormaIngreso.Text
            .Referencia = txtReferencia.Text
            .Observaciones = txtObservaciones.Text
            .Importe = numImporte.Value
        End With
        Return bufferOtroIng
    End Function
    ''' <summary>
    ''' "Nuevo" enables only Guardar, "En Captura" enables all four buttons, "Registrado" disables
    ''' all four, and any other string leaves the buttons unchanged.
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
    ''' <summary>
    ''' Resets the fields to the defaults of a new capture, leaving the date and the enabled states
    ''' alone; changing these fields can fire CamposEditados_Changed, so callers clear the pending
    ''' flag afterwards.
    ''' </summary>
    Private Sub LimpiarPantalla()
        txtLoteOtrosIng.Text = ""
        txtClienteID.Text = ""
        lblNombreDeCliente.Text = ""
        txtConcepto.Text = ""
        cboFormaIngreso.Text = "Efectivo"
        txtReferencia.Text = ""
        txtObservaciones.Text = ""
        numImporte.Value = 0
        cboStatus.Text = "En Captura"
    End Sub
    ''' <summary>
    ''' The status combo stays disabled in every mode; status is not edited on this screen.
    ''' </summary>
    Private Sub HabilitarPantalla()
        txtLoteOtrosIng.Enabled = True
        txtClienteID.Enabled = True
        dtpFechaDeRegistro.Enabled = True
        txtConcepto.Enabled = True
        cboFormaIngreso.Enabled = True
        txtReferencia.Enabled = True
        txtObservaciones.Enabled = True
        numImporte.Enabled = True
        cboStatus.Enabled = False
    End Sub
    Private Sub DesHabilitarPantalla()
        ' The lote box stays enabled so another lote can still be looked up while the record is
        ' locked.
        txtLoteOtrosIng.Enabled = True
        txtClienteID.Enabled = False
        dtpFechaDeRegistro.Enabled = False
        txtConcepto.Enabled = False
        cboFormaIngreso.Enabled = False
        txtReferencia.Enabled = False
        txtObservaciones.Enabled = False
        numImporte.Enabled = False
        cboStatus.Enabled = False
    End Sub
    ''' <summary>
    ''' Setting the controls can raise CamposEditados_Changed, which is why callers clear
    ''' blnHayCambiosPedientesDeGrabar after calling this. The customer name is looked up separately
    ''' because the record only holds the ID.
    ''' </summary>
    Private Sub MostrarDatosDeIngreso(ByVal buferOtroIngreso As ClsOtrosIngresos)
        With buferOtroIngreso
            txtLoteOtrosIng.Text = .IngresoID
            dtpFechaDeRegistro.Value = .Fecha
            txtClienteID.Text = .ClienteID
            txtConcepto.Text = .Concepto
            cboFormaIngreso.Text = .FormaPago
            txtReferencia.Text = .Referencia
            txtObservaciones.Text = .Observaciones
            lblNombreDeCliente.Text = fnObtenerNombreCliente(.ClienteID)
            numImporte.Value = .Importe
            cboStatus.Text = .Status
        End With
    End Sub

    Private Sub frmRegOtrosIngresos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        strUltIngresoEncontrado = ""
        txtLoteOtrosIng.Focus()
        cboStatus.Text = "En Captura"
        cboFormaIngreso.Text = "Efectivo"
        blnHayCambiosPedientesDeGrabar = False
    End Sub

    ''' <summary>
    ''' Two checks run in order: a lote still "En Captura" needs a Yes to close, otherwise the close
    ''' is cancelled; then pending changes may be saved. ValorDeRetorno is set last, so it holds a
    ''' lote number that GuardarCambios has just assigned.
    ''' </summary>
    Private Sub frmRegOtrosIngresos_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If Trim(txtLoteOtrosIng.Text) <> "" And Trim(cboStatus.Text) = "En Captura" Then
            If MsgBox("El Ingreso aún no ha sido registrado, ¿desea cerrar la pantalla?", vbQuestion + vbYesNo, "Mensaje") <> vbYes Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        If blnHayCambiosPedientesDeGrabar Then
            If MsgBox("¿Desea guardar los cambios pendientes?", vbQuestion + vbYesNo, "Mensaje") = vbYes Then
                GuardarCambios()
            End If
        End If
        ValorDeRetorno = txtLoteOtrosIng.Text
    End Sub

    ''' <summary>
    ''' When the user agrees to save, invalid data aborts the whole reset and keeps the screen as it
    ''' is; declining the save discards the changes.
    ''' </summary>
    Private Sub cmdNuevo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNuevo.Click
        If blnHayCambiosPedientesDeGrabar Then
            If MsgBox("¿Desea guardar los cambios pendientes?", vbQuestion + vbYesNo, "Mensaje") = vbYes Then
                If DatosValidosDeOtrosIngresos() = False Then
                    Exit Sub
                End If
                GuardarCambios()
            End If
        End If

        LimpiarPantalla()
        strUltIngresoEncontrado = ""
        cmdBorrar.Enabled = False
        blnHayCambiosPedientesDeGrabar = False
        HabilitarPantalla()
        HabilitarBarraDeHerramientasPara("Nuevo")
    End Sub

    Private Sub cmdPVLoteOtrosIng_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPVLoteOtrosIng.Click
        ' The lookup lists the newest lotes first; the four widths set below apply to its first
        ' four columns.
        Dim consulta As String = "Select OtroIngresoID, Fecha, Concepto, Importe, Status from OtrosIngresos ORder by OtroIngresoID Desc"
        Dim presentarDatosDeOtrosIngresos As New frmListaDePV
        presentarDatosDeOtrosIngresos.ConsultaDeSeleccion = consulta
        presentarDatosDeOtrosIngresos.AnchoColumna1 = 100
        presentarDatosDeOtrosIngresos.AnchoColumna2 = 100
        presentarDatosDeOtrosIngresos.AnchoColumna3 = 300
        presentarDatosDeOtrosIngresos.AnchoColumna4 = 100
        presentarDatosDeOtrosIngresos.NombreDeConsulta = "Otros Ingresos"
        presentarDatosDeOtrosIngresos.ShowDialog()
        ' The lookup's return value is loaded only when an entry was selected. An empty value
        ' falls into the blank-lote branch and clears the screen.
        If presentarDatosDeOtrosIngresos.AccionSeleccionada = "Seleccionar" Then
            txtLoteOtrosIng.Text = presentarDatosDeOtrosIngresos.ValorDeRetorno
            ' Setting Text does not raise Validated, so the handler is called directly to load the
            ' chosen record and set the screen mode.
            txtLoteOtrosIng_Validated(sender, e)
        End If
    End Sub

    Private Sub txtLoteOtrosIng_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLoteOtrosIng.Validated
        Dim bufferOtroIng As ClsOtrosIngresos

        ' A blank lote only clears the fields; it does not change the enabled state or the
        ' toolbar.
        If Trim(txtLoteOtrosIng.Text) = "" Then
            LimpiarPantalla()
            Exit Sub
        End If

        If ExisteOtrosIngresos(txtLoteOtrosIng.Text) Then
            bufferOtroIng = modOtrosIngresos.ObtenerDatosDeOtrosIngresos(txtLoteOtrosIng.Text)
            MostrarDatosDeIngreso(bufferOtroIng)
            strUltIngresoEncontrado = txtLoteOtrosIng.Text
            cmdBorrar.Enabled = True
            ' Cleared after MostrarDatosDeIngreso, because filling the controls marks them as
            ' changed.
            blnHayCambiosPedientesDeGrabar = False
            ' Only "En Captura" stays editable; every other status is treated as registered and
            ' locked.
            If bufferOtroIng.Status = "En Captura" Then
                HabilitarPantalla()
                HabilitarBarraDeHerramientasPara("En Captura")
            Else
                DesHabilitarPantalla()
                HabilitarBarraDeHerramientasPara("Registrado")
            End If
        Else
            ' The box is emptied, focused and then given the last lote found; if none was found
            ' yet it stays blank. The restored lote is not reloaded, so the fields keep what they
            ' showed before.
            MsgBox("Anticipo no existe", vbExclamation, "Aviso")
            txtLoteOtrosIng.Text = ""
            txtLoteOtrosIng.Focus()
            txtLoteOtrosIng.Text = strUltIngresoEncontrado
        End If
    End Sub

  
    Private Sub cmdPVClientes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPVClientes.Click
        Dim consulta As String = "Select  ClienteID, Nombre from Clientes Order by ClienteID"
        Dim listaDePV As New frmListaDePV
        listaDePV.ConsultaDeSeleccion = consulta
        listaDePV.NombreDeConsulta = "Clientes"
        listaDePV.ShowDialog()
        If listaDePV.AccionSeleccionada = "Seleccionar" Then
            txtClienteID.Text = listaDePV.ValorDeRetorno
            txtClienteID_Validated(sender, e)
        End If
    End Sub

 
    Private Sub txtClienteID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtClienteID.KeyPress

        ' Relies on KeyDown having run for the same key just before.
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtClienteID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtClienteID.KeyDown
        blnEsCaracterPermitido = True
        ' Allows digits, letters and backspace as judged by the CaracterEs helpers; any other key
        ' sets the flag False so KeyPress drops the character.
        If CaracterEsNumero(sender, e) = False And CaracterEsLetra(sender, e) = False And CaracterEsBackSpace(sender, e) = False Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub cmdGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGuardar.Click
        GuardarCambios()
    End Sub

    ''' <summary>
    ''' One handler for the six editable fields marks the record as having unsaved changes.
    ''' </summary>
    Private Sub CamposEditados_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConcepto.TextChanged, numImporte.ValueChanged,
        txtReferencia.TextChanged, txtObservaciones.TextChanged, cboFormaIngreso.SelectedIndexChanged, dtpFechaDeRegistro.ValueChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub txtClienteID_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtClienteID.Validated
        Dim buferCliente As clsCliente
        ' A blank ID clears the name and the remembered customer without an error.
        If Trim(txtClienteID.Text) = "" Then
            strUltimoClienteEncontrado = ""
            lblNombreDeCliente.Text = ""
            Exit Sub
        End If
        If ExisteCLiente(txtClienteID.Text) Then
            buferCliente = modClientes.ObtenerDatosDeCliente(txtClienteID.Text)
            lblNombreDeCliente.Text = buferCliente.Nombre
            ' A found customer sets the pending-changes flag, as do edits to the other fields.
            blnHayCambiosPedientesDeGrabar = True
            strUltimoClienteEncontrado = txtClienteID.Text
        Else
            MsgBox("Cliente no existe", vbExclamation, "Aviso")
            txtClienteID.Text = ""
            txtClienteID.Focus()
            ' Same restore pattern as the lote box: the box gets the last valid customer, or stays
            ' blank if there was none.
            txtClienteID.Text = strUltimoClienteEncontrado
        End If
    End Sub

    ''' <summary>
    ''' Validates first, saves pending edits so the stored record matches the screen, registers the
    ''' lote, then reloads it through txtLoteOtrosIng_Validated so the status and locks come from
    ''' the stored record.
    ''' </summary>
    Private Sub cmdRegistrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegistrar.Click
        If DatosValidosDeOtrosIngresos() = True Then
            If blnHayCambiosPedientesDeGrabar Then GuardarCambios()
            RegistrarOtrosIngresos(txtLoteOtrosIng.Text)
            txtLoteOtrosIng_Validated(sender, e)
            MessageBox.Show("El Ingreso ha sido registrado.", "Mensaje - Sistema", MessageBoxButtons.OK, MessageBoxIcon.Information)
            HabilitarBarraDeHerramientasPara("Registrado")
        End If
    End Sub
    Private Sub cboFormaIngreso_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFormaIngreso.SelectedIndexChanged
        ' Cash needs no reference, so the reference is cleared and hidden; any other payment form
        ' shows it again.
        If cboFormaIngreso.Text = "Efectivo" Then
            txtReferencia.Text = ""
            lblReferencia.Visible = False
            txtReferencia.Visible = False
        Else
            lblReferencia.Visible = True
            txtReferencia.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Deleting needs a lote on screen and a Yes; afterwards the screen is cleared and no lote is
    ''' remembered for restoring.
    ''' </summary>
    Private Sub cmdBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBorrar.Click
        If Trim(txtLoteOtrosIng.Text) <> "" Then
            If MsgBox("El registro se eliminará permanentemente ¿desea continuar?", vbYesNo + vbQuestion, "Mensaje") = vbYes Then
                BorrarOtroIngreso(txtLoteOtrosIng.Text)
                LimpiarPantalla()
                txtLoteOtrosIng.Focus()
                blnHayCambiosPedientesDeGrabar = False
                cmdBorrar.Enabled = False
                strUltIngresoEncontrado = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads the stored record and discards unsaved edits; a lote that no longer exists clears
    ''' the screen. Unlike txtLoteOtrosIng_Validated, it leaves the enabled state and the toolbar as
    ''' they were.
    ''' </summary>
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Dim bufferOtrosIng As ClsOtrosIngresos
        If Trim(txtLoteOtrosIng.Text) = "" Then
            LimpiarPantalla()
            blnHayCambiosPedientesDeGrabar = False
            Exit Sub
        End If
        If ExisteOtrosIngresos(txtLoteOtrosIng.Text) Then
            bufferOtrosIng = modOtrosIngresos.ObtenerDatosDeOtrosIngresos(txtLoteOtrosIng.Text)
            MostrarDatosDeIngreso(bufferOtrosIng)
            strUltimoOtroIngEncontrado = txtLoteOtrosIng.Text
            cmdBorrar.Enabled = True
            blnHayCambiosPedientesDeGrabar = False
        Else
            LimpiarPantalla()
        End If
        txtLoteOtrosIng.Focus()
    End Sub

End Class
