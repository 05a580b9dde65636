''' <summary>
''' Windows form for capturing, looking up, saving, deleting and registering customer advances.
''' Screen fields are copied into a ClsAnticiposClientes buffer and passed to modAnticipos to
''' insert, update or register. Loaded records are drawn back onto the screen. A shared
''' pending-changes flag is raised by the change handlers and cleared after every save, load or
''' reset, and it drives the "save pending changes?" prompts in New and Closing. The advance status
''' ("En Captura" or anything else) decides whether the inputs are editable and which toolbar
''' buttons are enabled. On closing, the current advance number is exposed through ValorDeRetorno.
''' </summary>
Public Class frmRegAnticipos
    ''' <summary>
    ''' Dirty flag raised by the value and text change handlers. Any code that repaints the screen
    ''' from the database or clears it must reset this flag afterwards, because those assignments
    ''' fire the same handlers.
    ''' </summary>
    Private blnHayCambiosPedientesDeGrabar As Boolean

    Private objSql As New clsConexionABaseDeDatos
    '@ Se usa para indicar si el formulario es para usarse como lista de selección para otra pantalla.
    Public Property ValorDeRetorno As String
        Get
            Return strValorDeRetorno
        End Get
        Set(ByVal value As String)
            strValorDeRetorno = value
        End Set
    End Property

    ''' <summary>
    ''' Last advance number that loaded successfully. When an unknown number is typed, the field
    ''' falls back to this value; if it is empty, the field is left empty.
    ''' </summary>
    Private strUltAnticipoEncontrado As String
    Private strUltimoClienteEncontrado As String

    Private blnEsNumero As Boolean
    Private blnEsComaSencilla As Boolean
    ''' <summary>
    ''' Backs ValorDeRetorno; it is filled with the advance number in the Closing handler.
    ''' </summary>
    Private strValorDeRetorno As String
    Private blnpermiso As Boolean = True
    ''' <summary>
    ''' Computed in the KeyDown handlers and read by the matching KeyPress handlers. Both text boxes
    ''' share it, which works because KeyDown fires before KeyPress for the same key.
    ''' </summary>
    Private blnEsCaracterPermitido As Boolean

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' The outcome is only stored here; callers read it through blnTienePermiso to decide
        ' whether to use the form.
        If Not modUsuarios.UsuarioTieneAccesoA(modDatosDeSesion.strUsuarioDeSesion, "503") Then
            blnpermiso = False
        End If
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Function DatosValidosDeAnticipo() As Boolean
        ' And binds tighter than Or, so the last clause means "not cash and no reference". For
        ' example, form "Transferencia" with an empty reference fails, while "Efectivo" with an
        ' empty reference passes. A zero amount or an empty customer always fails.
        If String.IsNullOrWhiteSpace(txtClienteID.Text) _
             Or numImporteAnticipo.Value = 0 _
             Or Trim(cboFormaIngreso.Text) <> "Efectivo" And String.IsNullOrWhiteSpace(txtReferencia.Text) Then
            MsgBox("Datos incompletos, revisar", MsgBoxStyle.Exclamation, "Aviso")
            Return False
        Else
            Return True
        End If
    End Function


    Private Sub GuardarCambios()
        Dim anticipo As New ClsAnticiposClientes
        LlenarBufferConValoresDeCampos(anticipo)
        ' Decides between update and insert by looking up the number currently in the field. An
        ' empty or unknown number takes the insert branch.
        If modAnticipos.ExisteAnticipo(txtLoteDeAnticipo.Text) Then
            'Actualizar
            modAnticipos.ActualizarAnticipo(anticipo)
            MsgBox("Los datos han sido guardados", MsgBoxStyle.Information, "Mensaje")
            blnHayCambiosPedientesDeGrabar = False
            HabilitarBarraDeHerramientasPara("En Captura")
        Else
            'Agregar
            anticipo.AnticipoID = modAnticipos.SigNumDeAnticipo()
            modAnticipos.AgregarAnticipo(anticipo)
            txtLoteDeAnticipo.Text = anticipo.AnticipoID
            MsgBox("Los datos han sido guardados", MsgBoxStyle.Information, "Mensaje")
            blnHayCambiosPedientesDeGrabar = False
            HabilitarBarraDeHerramientasPara("En Captura")
        End If

    End Sub
    Private Sub LlenarBufferConValoresDeCampos(ByRef buferAnticipo As ClsAnticiposClientes)
        With buferAnticipo
            .AnticipoID = txtLoteDeAnticipo.Text
            .FechaRegistro = dtpFechaDeRegistro.Value
            .ClienteID = txtClienteID.Text
            .FormaPago = cboFormaIngreso.Text
            .Referencia = txtReferencia.Text
            ' Saldo comes from its own control, which the amount handler keeps equal to the amount
            ' whenever the amount is edited.
            .Importe = numImporteAnticipo.Value
            .Saldo = numSaldoDeAnticipo.Value
            .Status = cboStatus.Text
        End With
    End Sub
    Private Sub LimpiarPantalla()
        txtLoteDeAnticipo.Text = ""
        txtClienteID.Text = ""
        cboFormaIngreso.Text = "Efectivo"
        txtReferencia.Text = ""
        lblNombreDeCliente.Text = ""
        ' Setting the amount to zero fires numImporteAnticipo_ValueChanged, which zeroes the
        ' balance and raises the dirty flag. Callers clear the flag afterwards.
        numImporteAnticipo.Value = 0
        numTotalAplicado.Value = 0
        cboStatus.Text = "En Captura"
    End Sub
    Private Sub MostrarDatosDeAnticipo(ByVal buferAnticipo As ClsAnticiposClientes)
        With buferAnticipo
            txtLoteDeAnticipo.Text = .AnticipoID
            dtpFechaDeRegistro.Value = .FechaRegistro
            txtClienteID.Text = .ClienteID
            lblNombreDeCliente.Text = modClientes.fnObtenerNombreCliente(.ClienteID)
            cboFormaIngreso.Text = .FormaPago
            txtReferencia.Text = .Referencia
            numImporteAnticipo.Value = .Importe
            ' Applied total is derived, not stored. For example, Importe 500 and Saldo 200 show
            ' 300 applied.
            numTotalAplicado.Value = .Importe - .Saldo
            numSaldoDeAnticipo.Value = .Saldo
            cboStatus.Text = .Status
        End With
    End Sub
    Private Sub HabilitarPantalla()
        txtLoteDeAnticipo.Enabled = True
        dtpFechaDeRegistro.Enabled = True
        txtClienteID.Enabled = True
        cboFormaIngreso.Enabled = True
        txtReferencia.Enabled = True
        cmdPVClientes.Enabled = True
        numImporteAnticipo.Enabled = True
    End Sub

    Private Sub DesHabilitarPantalla()
        ' The number field stays enabled so another advance can still be typed or looked up while
        ' a registered one is shown read-only.
        txtLoteDeAnticipo.Enabled = True
        dtpFechaDeRegistro.Enabled = False
        txtClienteID.Enabled = False
        cboFormaIngreso.Enabled = False
        txtReferencia.Enabled = False
        cmdPVClientes.Enabled = False
        numImporteAnticipo.Enabled = False
    End Sub
    Private Sub HabilitarBarraDeHerramientasPara(ByVal strSituacion As String)
        ' "Nuevo" enables only Save; "En Captura" enables all four buttons; "Registrado" disables
        ' all four. Any other string leaves the buttons as they are.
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
    Public Function blnTienePermiso() As Boolean
        Return blnpermiso
    End Function

    Private Sub frmRegAnticipos_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' First prompt: an advance that has a number but is still in capture status can be closed
        ' only if the user confirms.
        If Trim(txtLoteDeAnticipo.Text) <> "" And Trim(cboStatus.Text) = "En Captura" Then
            If MsgBox("El Anticipo aún no ha sido aplicado, ¿desea cerrar la pantalla?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Mensaje") <> vbYes Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        If blnHayCambiosPedientesDeGrabar Then
            ' Second prompt: if the user chooses to save but validation fails, closing is
            ' cancelled so the data is not lost. Answering No closes without saving.
            If MsgBox("¿Desea guardar los cambios pendientes?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Mensaje") = vbYes Then
                If DatosValidosDeAnticipo() Then
                    GuardarCambios()
                Else
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If

        ' Runs only when closing was not cancelled, so the calling screen receives the number
        ' shown at that moment.
        ValorDeRetorno = txtLoteDeAnticipo.Text
    End Sub

    Private Sub frmRegAnticipos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        strUltAnticipoEncontrado = ""
        txtLoteDeAnticipo.Focus()
        cboStatus.Text = "En Captura"
        cboFormaIngreso.Text = "Efectivo"
        ' Cleared last so that change handlers fired while the defaults are assigned do not leave
        ' the new screen marked dirty.
        blnHayCambiosPedientesDeGrabar = False
    End Sub

    Private Sub cmdNuevo_Click(sender As Object, e As EventArgs) Handles cmdNuevo.Click
        If blnHayCambiosPedientesDeGrabar Then
            If MsgBox("¿Desea guardar los cambios pendientes?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Mensaje") = vbYes Then
                If DatosValidosDeAnticipo() Then
                    GuardarCambios()
                Else
                    ' Invalid data aborts the reset so the user can correct it; answering No
                    ' discards the changes and continues to the reset.
                    Exit Sub
                End If
            End If
        End If

        LimpiarPantalla()
        strUltAnticipoEncontrado = ""
        cmdBorrar.Enabled = False
        blnHayCambiosPedientesDeGrabar = False
        HabilitarPantalla()
        HabilitarBarraDeHerramientasPara("Nuevo")
    End Sub

    Private Sub dtpFechaDeRegistro_ValueChanged(sender As Object, e As EventArgs) Handles dtpFechaDeRegistro.ValueChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub cboStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboStatus.SelectedIndexChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub
    Private Sub txtClienteID_TextChanged(sender As Object, e As EventArgs) Handles txtClienteID.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub txtReferencia_TextChanged(sender As Object, e As EventArgs) Handles txtReferencia.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub numImporteAnticipo_ValueChanged(sender As Object, e As EventArgs) Handles numImporteAnticipo.ValueChanged
        ' Every amount edit resets the balance to the full amount, so a new advance starts with
        ' nothing applied.
        numSaldoDeAnticipo.Value = numImporteAnticipo.Value
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub cmdGuardar_Click(sender As Object, e As EventArgs) Handles cmdGuardar.Click
        If DatosValidosDeAnticipo() Then GuardarCambios()
    End Sub

    Private Sub cmdPVLoteAnticipo_Click(sender As Object, e As EventArgs) Handles cmdPVLoteAnticipo.Click
        Dim f As New frmListaDePV
        f.ConsultaDeSeleccion = "Select AnticipoID,FechaDeRegistro, ClienteID, FormaDePago , Referencia, Importe, Saldo, Status from anticiposdectes ORder by AnticipoID Desc"
        f.AnchoColumna1 = 100
        f.AnchoColumna2 = 100
        f.AnchoColumna3 = 100
        f.AnchoColumna4 = 100
        f.AnchoColumna5 = 100
        f.NombreDeConsulta = "Anticipos"
        f.ShowDialog()
        ' Setting Text does not raise Validated, so the lookup is run by hand. It is used only
        ' when an advance was selected. If the returned value is empty, the screen is cleared.
        If f.AccionSeleccionada = "Seleccionar" Then
            txtLoteDeAnticipo.Text = f.ValorDeRetorno
            txtLoteDeAnticipo_Validated(sender, e)
        End If
    End Sub

    Private Sub txtLoteDeAnticipo_Validated(sender As Object, e As EventArgs) Handles txtLoteDeAnticipo.Validated
        If Trim(txtLoteDeAnticipo.Text) = "" Then
            LimpiarPantalla()
            Exit Sub
        End If
        ' A found record is painted and the dirty flag reset. Status "En Captura" keeps it
        ' editable, and any other status locks the inputs and the toolbar.
        If modAnticipos.ExisteAnticipo(txtLoteDeAnticipo.Text) Then
            Dim anticipo As ClsAnticiposClientes
            anticipo = modAnticipos.ObtenerDatosDeAnticipo(txtLoteDeAnticipo.Text)
            MostrarDatosDeAnticipo(anticipo)
            strUltAnticipoEncontrado = txtLoteDeAnticipo.Text
            cmdBorrar.Enabled = True
            blnHayCambiosPedientesDeGrabar = False
            If anticipo.Status = "En Captura" Then
                HabilitarPantalla()
                HabilitarBarraDeHerramientasPara("En Captura")
            Else
                DesHabilitarPantalla()
                HabilitarBarraDeHerramientasPara("Registrado")
            End If
        Else
            MsgBox("Anticipo no existe", MsgBoxStyle.Exclamation, "Aviso")
            ' Clearing the field and then restoring the last good number reverts the entry to the
            ' previously loaded advance, or leaves it empty if none was loaded.
            txtLoteDeAnticipo.Text = ""
            txtLoteDeAnticipo.Focus()
            txtLoteDeAnticipo.Text = strUltAnticipoEncontrado
        End If
    End Sub

    Private Sub cmdCerrar_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' Cancel discards unsaved edits by reloading the stored record. If the number no longer
        ' exists in the database, the screen is cleared instead.
        If Trim(txtLoteDeAnticipo.Text) = "" Then
            LimpiarPantalla()
            blnHayCambiosPedientesDeGrabar = False
        Else
            If modAnticipos.ExisteAnticipo(txtLoteDeAnticipo.Text) Then
                Dim anticipo As ClsAnticiposClientes
                anticipo = modAnticipos.ObtenerDatosDeAnticipo(txtLoteDeAnticipo.Text)
                MostrarDatosDeAnticipo(anticipo)
                strUltAnticipoEncontrado = txtLoteDeAnticipo.Text
                cmdBorrar.Enabled = True
                blnHayCambiosPedientesDeGrabar = False
            Else
                LimpiarPantalla()
            End If
            txtLoteDeAnticipo.Focus()
        End If
    End Sub

    Private Sub txtLoteDeAnticipo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtLoteDeAnticipo.KeyDown
        ' F3 opens the advance lookup list, the same as the lookup button.
        If e.KeyCode = Keys.F3 Then
            cmdPVLoteAnticipo_Click(sender, e)
        End If


        blnEsCaracterPermitido = True

        ' Feeds the shared blnEsCaracterPermitido flag; the KeyPress handler then drops the key
        ' when none of the three helper checks accepts it.
        If Not CaracterEsNumero(sender, e) And
            Not CaracterEsLetra(sender, e) And
            Not CaracterEsBackSpace(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub cmdBorrar_Click(sender As Object, e As EventArgs) Handles cmdBorrar.Click
        If MsgBox("El registro se eliminará permanentemente ¿desea continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Mensaje") = vbYes Then
            ' Deletes by the number in the field. Afterwards the screen returns to the new-record
            ' state, and the remembered number is cleared so a later failed lookup does not bring
            ' back the deleted advance.
            modAnticipos.BorrarAnticipo(txtLoteDeAnticipo.Text)
            LimpiarPantalla()
            HabilitarBarraDeHerramientasPara("Nuevo")
            dtpFechaDeRegistro.Focus()
            blnHayCambiosPedientesDeGrabar = False
            cmdBorrar.Enabled = False
            strUltAnticipoEncontrado = ""
        End If
    End Sub

    Private Sub cmdPVClientes_Click(sender As Object, e As EventArgs) Handles cmdPVClientes.Click
        Dim f As New frmListaDePV
        f.ConsultaDeSeleccion = "Select  ClienteID, Nombre from Clientes Order by ClienteID"
        f.NombreDeConsulta = "Clientes"
        f.ShowDialog()
        If f.AccionSeleccionada = "Seleccionar" Then
            txtClienteID.Text = f.ValorDeRetorno
            ' As with the advance lookup, the selected ID is assigned to Text, so validation has
            ' to be called directly to show the customer name.
            txtClienteID_Validated(sender, e)
        End If
    End Sub

    Private Sub txtClienteID_Validated(sender As Object, e As EventArgs) Handles txtClienteID.Validated
        If Trim(txtClienteID.Text) = "" Then
            strUltimoClienteEncontrado = ""
            lblNombreDeCliente.Text = ""
        Else
            If modClientes.ExisteCLiente(txtClienteID.Text) Then
                Dim cliente As clsCliente
                cliente = modClientes.ObtenerDatosDeCliente(txtClienteID.Text)
                lblNombreDeCliente.Text = cliente.Nombre
                ' Choosing a valid customer counts as a pending change even if the ID text was
                ' already the same.
                blnHayCambiosPedientesDeGrabar = True
                strUltimoClienteEncontrado = txtClienteID.Text
            Else
                MsgBox("Cliente no existe", MsgBoxStyle.Exclamation, "Aviso")
                ' Reverts to the last customer that was found, using the same clear, focus and
                ' restore sequence as the advance number field.
                txtClienteID.Text = ""
                txtClienteID.Focus()
                txtClienteID.Text = strUltimoClienteEncontrado
            End If
        End If
    End Sub

    Private Sub cmdAplicar_Click(sender As Object, e As EventArgs) Handles cmdRegistrar.Click
        If DatosValidosDeAnticipo() Then
            ' Saving first makes sure a new advance has a number and the stored data matches the
            ' screen before it is registered.
            If blnHayCambiosPedientesDeGrabar Then GuardarCambios()
            modAnticipos.RegistrarAnticipoACliente(txtLoteDeAnticipo.Text)
            ' Reloads the record so the screen shows the status set by registration and locks
            ' itself accordingly. The toolbar is then forced to the registered state in either
            ' case.
            txtLoteDeAnticipo_Validated(sender, e)
            MessageBox.Show("El Anticipo ha sido registrado.", "Mensaje - Sistema", MessageBoxButtons.OK, MessageBoxIcon.Information)
            HabilitarBarraDeHerramientasPara("Registrado")
        End If

    End Sub

    Private Sub txtLoteDeAnticipo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtLoteDeAnticipo.KeyPress
        ' Suppressing the KeyPress stops the character from being inserted when the preceding
        ' KeyDown rejected it.
        If Not blnEsCaracterPermitido Then e.Handled = True
    End Sub

    Private Sub txtClienteID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtClienteID.KeyDown
        blnEsCaracterPermitido = True

        If Not CaracterEsNumero(sender, e) And
            Not CaracterEsLetra(sender, e) And
            Not CaracterEsBackSpace(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub txtClienteID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtClienteID.KeyPress
        If Not blnEsCaracterPermitido Then e.Handled = True
    End Sub

    Private Sub numImporteAnticipo_GotFocus(sender As Object, e As EventArgs) Handles numImporteAnticipo.GotFocus
        ' Selects the whole number on entry so typing replaces the amount instead of appending to
        ' it.
        numImporteAnticipo.Select(0, numImporteAnticipo.Text.Length())
    End Sub

    Private Sub cboFormaIngreso_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFormaIngreso.SelectedIndexChanged
        blnHayCambiosPedientesDeGrabar = True
        ' Cash needs no reference, so the field is cleared and hidden. This matches
        ' DatosValidosDeAnticipo, which requires a reference only when the form is not "Efectivo".
        If cboFormaIngreso.Text = "Efectivo" Then
            txtReferencia.Text = ""
            lblReferencia.Visible = False
            txtReferencia.Visible = False
        Else
            lblReferencia.Visible = True
            txtReferencia.Visible = True
        End If
    End Sub

End Class
