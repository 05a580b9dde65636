' Windows form for looking up, creating, editing and deleting mechanic records. Control values go
' into a clsMecanico through LlenarBufferConValoresDeCampos and are handed to the modMecanicos
' routines that store them. Loading goes the other way, through ObtenerDatosDeMecanico and
' MostrarDatosDeMecanico. A form-level pending-changes flag is set by every change handler and
' drives the save prompts on closing and on New. Keystroke filtering is split between paired
' events: KeyDown decides whether a key is allowed and stores the verdict in a shared field, and
' KeyPress for the same key reads it and discards the character, so the two must keep that order.
Imports CarServiceManager.modMecanicos
Imports CarServiceManager.modFuncionesDeUsoGeneral
Imports CarServiceManager.modDatosDeSesion

Public Class frmMecanicos

    ''' <summary>
    ''' Pending-changes flag. Assigning control values in code (LimpiarPantalla,
    ''' MostrarDatosDeMecanico, setting the ID after an insert) also fires the change handlers below
    ''' and sets it True. That is why each such call is followed by an explicit reset to False.
    ''' </summary>
    Dim blnHayCambiosPedientesDeGrabar As Boolean
    Dim objSql As New clsConexionABaseDeDatos
    ''' <summary>
    ''' ID of the last mechanic successfully loaded. txtMecanicoID_Validated puts it back into the
    ''' ID box when a lookup fails. It is cleared on Load, New and Delete so that a record no longer
    ''' on screen is not restored.
    ''' </summary>
    Dim strUltMecanicoEncontrado As String
    Dim blnEsNumero As Boolean
    ''' <summary>
    ''' Written by ValidarComillasPaso1 on KeyDown and read by ValidarComillasPaso2 on the following
    ''' KeyPress.
    ''' </summary>
    Dim blnEsComaSencilla As Boolean
    ''' <summary>
    ''' Starts True and is only turned off by the constructor when the session user lacks access
    ''' code "304".
    ''' </summary>
    Dim blnpermiso As Boolean = True
    ''' <summary>
    ''' Shared by the KeyDown/KeyPress pairs of several text boxes. Every KeyDown resets it to True
    ''' before testing, so one key's rejection does not carry over to the next key.
    ''' </summary>
    Dim blnEsCaracterPermitido As Boolean

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' The permission check only records its result and the form is still built. A caller must
        ' ask blnTienePermiso before showing the form.
        If UsuarioTieneAccesoA(strUsuarioDeSesion, "304") = False Then
            blnpermiso = False
        End If
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Returns the access result stored by the constructor; it is not checked again here.
    ''' </summary>
    Public Function blnTienePermiso() As Boolean
        Return blnpermiso
    End Function

    ''' <summary>
    ''' Returns True when name, taxpayer ID, city, address, postal code and phone all have non-blank
    ''' text after trimming. Otherwise it shows a warning and returns False. Status, amounts,
    ''' payment option and comments are not checked.
    ''' </summary>
    Private Function DatosValidosMecanico() As Boolean

        Dim blnExisteProblema As Boolean

        blnExisteProblema = True

        ' Valida que todos los campos estén llenos
        If Trim(txtNombre.Text) = "" Or _
           Trim(txtIdContribuyente.Text) = "" Or _
           Trim(txtCiudad.Text) = "" Or _
           Trim(txtDireccion1.Text) = "" Or _
           Trim(txtCodPostal.Text) = "" Or _
           Trim(txtTelefono1.Text) = "" Then

            MsgBox("Datos incompletos, revisar", MsgBoxStyle.Exclamation, "Aviso")
            blnExisteProblema = False
        Else
            blnExisteProblema = True
        End If

        Return blnExisteProblema

    End Function

    ''' <summary>
    ''' Callers run DatosValidosMecanico first; this routine saves without checking. It updates when
    ''' the ID in the box already exists and otherwise inserts with the next number from
    ''' SigNumDeMecanico. For example, an empty ID box leads to an insert, and the assigned number
    ''' is then written back to the box.
    ''' </summary>
    Private Sub GuardarCambios()

        Dim objMecseleccionado As clsMecanico

        'Instanciar un mecánico nuevo que se utilizará para 
        'agregarlo a la base o para editar el que ya existe
        objMecseleccionado = LlenarBufferConValoresDeCampos()

        ' Revisar si el mecánico ya existe para actualizarlo
        ' o en su defecto agregarlo
        If ExisteMecanico(Trim(txtMecanicoID.Text)) Then
            ' Mecánico existe
            ActualizaMecanicos(objMecseleccionado)
        Else
            ' Mecánico nuevo
            ' Hay que obtener el id del mecánico que se asignará
            ' Sigiente consecutivo disponible
            objMecseleccionado.ID = SigNumDeMecanico()
            AgregarMecanicos(objMecseleccionado)
            ' Desplegar el Id de mecánico asignado
            txtMecanicoID.Text = objMecseleccionado.ID
        End If

        ' Los datos ya han sido guardados.
        MsgBox("Los datos han sido guardados", vbInformation, "Mensaje")

        ' Must come after the ID is written to txtMecanicoID, because that write raises
        ' TextChanged and marks the form dirty again.
        blnHayCambiosPedientesDeGrabar = False


    End Sub

    ''' <summary>
    ''' Copies every input control into a new clsMecanico. FormaPago is "MO" when the
    ''' labour-percentage option is checked and "TR" otherwise, so exactly one of the two codes is
    ''' ever produced.
    ''' </summary>
    Private Function LlenarBufferConValoresDeCampos() As clsMecanico

        Dim objClienteSeleccionado As New clsMecanico

        ' Llenar los datos del mecánico a guardar.
        With objClienteSeleccionado
            .ID = txtMecanicoID.Text
            .Nombre = txtNombre.Text
            .RFC = txtIdContribuyente.Text
            .Status = cboStatus.Text
            .Direccion = txtDireccion1.Text
            .Ciudad = txtCiudad.Text
            .CodigoPostal = txtCodPostal.Text
            .Telefono = txtTelefono1.Text
            .PctjMObra = numPctjeManOb.Value
            .ImporteXTrabajo = numImporteTrab.Value
            .Comentarios = txtObservaciones.Text
            If rbPrtjManoObra.Checked = True Then
                .FormaPago = "MO"
            Else
                .FormaPago = "TR"
            End If

        End With

        Return objClienteSeleccionado

    End Function

    ''' <summary>
    ''' Resets every input to its blank state: status "Activo", both amounts 0 and the
    ''' labour-percentage option selected. These assignments raise the change handlers, so the flag
    ''' ends True and callers clear it afterwards.
    ''' </summary>
    Private Sub LimpiarPantalla()
        txtMecanicoID.Text = ""
        txtNombre.Text = ""
        txtIdContribuyente.Text = ""
        cboStatus.Text = "Activo"
        txtDireccion1.Text = ""
        txtCiudad.Text = ""
        txtCodPostal.Text = ""
        txtTelefono1.Text = ""
        numPctjeManOb.Value = 0
        numImporteTrab.Value = 0
        txtObservaciones.Text = ""
        rbPrtjManoObra.Checked = True

        txtNombre.Focus()
    End Sub

    ''' <summary>
    ''' Inverse of LlenarBufferConValoresDeCampos. Any FormaPago other than "MO", including an empty
    ''' one, selects the amount-per-job option. A stored amount outside a NumericUpDown's
    ''' Minimum/Maximum makes the Value assignment throw.
    ''' </summary>
    Private Sub MostrarDatosDeMecanico(mecanico As clsMecanico)

        ' Mostrar los datos
        With mecanico
            txtMecanicoID.Text = .ID
            txtNombre.Text = .Nombre
            txtIdContribuyente.Text = .RFC
            cboStatus.Text = .Status
            txtDireccion1.Text = .Direccion
            txtCiudad.Text = .Ciudad
            txtCodPostal.Text = .CodigoPostal
            txtTelefono1.Text = .Telefono
            numPctjeManOb.Value = .PctjMObra
            numImporteTrab.Value = .ImporteXTrabajo
            txtObservaciones.Text = .Comentarios
            If .FormaPago = "MO" Then
                rbPrtjManoObra.Checked = True
            Else
                rbImporteTrabajo.Checked = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Public KeyDown-style handler that is not attached with Handles here. It marks the key whose
    ''' code is Keys.OemOpenBrackets so that ValidarComillasPaso2 can drop its character.
    ''' </summary>
    Public Sub ValidarComillasPaso1(sender As Object, e As KeyEventArgs)

        blnEsComaSencilla = False

        If e.KeyCode = Keys.OemOpenBrackets Then
            blnEsComaSencilla = True
        End If
    End Sub

    ''' <summary>
    ''' Discards the character of the key flagged by ValidarComillasPaso1. It only works when both
    ''' are wired to the same control and run in KeyDown-then-KeyPress order.
    ''' </summary>
    Public Sub ValidarComillasPaso2(sender As Object, e As KeyPressEventArgs)

        If blnEsComaSencilla = True Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' With pending changes, answering Yes saves only if validation passes. If validation fails,
    ''' closing is cancelled so the user can correct the data. Answering No closes and discards the
    ''' edits.
    ''' </summary>
    Private Sub frmMecanicos_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Checar si hay cambios sin grabar
        If blnHayCambiosPedientesDeGrabar Then
            If MsgBox("¿Desea guardar los cambios pendientes?", _
                       MsgBoxStyle.Question + MsgBoxStyle.YesNo, _
                       "Mensaje") = MsgBoxResult.Yes Then

                ' Sí se desea guardar los cambios,
                ' revisar que los datos sean válidos.
                If DatosValidosMecanico() Then
                    ' guardar los cambios
                    GuardarCambios()
                Else
                    e.Cancel = True
                End If
            End If


        End If

    End Sub

    ''' <summary>
    ''' Resets the flag after the status assignment, which may itself have raised a change handler.
    ''' </summary>
    Private Sub frmMecanicos_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        cboStatus.Text = "Activo"
        blnHayCambiosPedientesDeGrabar = False

        ' El formulario se acaba de cargar, aún no hay mecánicos encontrados
        strUltMecanicoEncontrado = ""

        ' Poner el cursor en el campo de clave
        txtMecanicoID.Focus()

    End Sub

    ''' <summary>
    ''' This and the following change handlers all mark the form as holding unsaved edits.
    ''' </summary>
    Private Sub txtMecanicoID_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtMecanicoID.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub txtIdContribuyente_TextChanged(sender As Object, e As EventArgs) Handles txtIdContribuyente.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub txtNombre_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtNombre.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub txtDireccion1_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtDireccion1.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub txtCiudad_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCiudad.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub txtTelefono1_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTelefono1.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub txtCodPostal_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCodPostal.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub numPctjeManOb_ValueChanged(sender As System.Object, e As System.EventArgs) Handles numPctjeManOb.ValueChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub numImporteTrab_ValueChanged(sender As System.Object, e As System.EventArgs) Handles numImporteTrab.ValueChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub rbPrtjManoObra_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbPrtjManoObra.CheckedChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub rbImporteTrabajo_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbImporteTrabajo.CheckedChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub txtObservaciones_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtObservaciones.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub cboStatus_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboStatus.SelectedIndexChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub cmdCerrar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCerrar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves only when the required fields are filled; DatosValidosMecanico already shows the
    ''' message otherwise.
    ''' </summary>
    Private Sub cmdGuardar_Click(sender As System.Object, e As System.EventArgs) Handles cmdGuardar.Click
        If DatosValidosMecanico() Then
            ' guardar los cambios
            GuardarCambios()
        End If
    End Sub

    ''' <summary>
    ''' Starts a blank record. If the user chooses to save but validation fails, the routine exits
    ''' before clearing so the typed data is kept. Answering No drops the edits.
    ''' </summary>
    Private Sub cmdNuevo_Click(sender As System.Object, e As System.EventArgs) Handles cmdNuevo.Click

        ' Revisar si hay cambios que todavía es necesario
        ' guardar.
        If blnHayCambiosPedientesDeGrabar Then
            If MsgBox("¿Desea guardar los cambios pendientes?", _
                       vbQuestion + vbYesNo, "Mensaje") = vbYes Then
                ' Sí se desea guardar los cambios,
                ' Revisar que los datos sean validos
                If DatosValidosMecanico() Then
                    ' guardar los cambios
                    GuardarCambios()
                Else
                    ' Hay problemas que el usuario
                    ' tiene que resolver antes de 
                    ' continuar.
                    Exit Sub
                End If
            End If
        End If

        ' Limpiar campos para agregar un mecánico nuevo
        LimpiarPantalla()
        ' El formulario está vacio. El mecánico mostrado
        ' En la ultima búsqueda no está desplegado
        strUltMecanicoEncontrado = ""
        ' A blank form has no stored record, so deleting is disabled until a record is loaded
        ' again.
        cmdBorrar.Enabled = False
        ' Needed because LimpiarPantalla's assignments set the flag.
        blnHayCambiosPedientesDeGrabar = False

    End Sub

    ''' <summary>
    ''' Opens the picker over MecanicosID and Nombre and places the chosen value in the ID box.
    ''' Setting Text in code does not raise Validated, so the lookup handler is called directly
    ''' afterwards.
    ''' </summary>
    Private Sub cmdPVMecanicos_Click(sender As System.Object, e As System.EventArgs) Handles cmdPVMecanicos.Click

        Dim p As frmListaDePV
        p = New frmListaDePV
        p.ConsultaDeSeleccion = "Select  MecanicosID, Nombre from mecanicos"
        p.NombreDeConsulta = "Mecanicos"
        p.ShowDialog()
        txtMecanicoID.Text = p.ValorDeRetorno
        ' Validar la clave seleccionada
        txtMecanicoID_Validated(sender, e)

    End Sub

    ''' <summary>
    ''' Loads the mechanic whose ID is in the box when focus leaves it. A blank ID clears the form.
    ''' A found ID shows the record, remembers it, enables Delete and clears the flag set by the
    ''' display. For an unknown ID such as "99" after "7" was loaded, the box reverts to "7" while
    ''' the other fields stay as they were.
    ''' </summary>
    Private Sub txtMecanicoID_Validated(sender As Object, e As System.EventArgs) Handles txtMecanicoID.Validated

        Dim objClienteSeleccionado As clsMecanico

        ' Limpiar todos los datos
        If Trim(txtMecanicoID.Text) = "" Then
            LimpiarPantalla()
            Exit Sub
        End If

        ' Obtener los datos del mecánico
        If ExisteMecanico(txtMecanicoID.Text) Then
            objClienteSeleccionado = ObtenerDatosDeMecanico(txtMecanicoID.Text)
            MostrarDatosDeMecanico(objClienteSeleccionado)
            strUltMecanicoEncontrado = objClienteSeleccionado.ID
            cmdBorrar.Enabled = True
            blnHayCambiosPedientesDeGrabar = False
        Else
            MsgBox("Mecánico no existe", MsgBoxStyle.Exclamation, "Aviso")
            txtMecanicoID.Text = ""
            txtMecanicoID.Focus()
            txtMecanicoID.Text = strUltMecanicoEncontrado
        End If

    End Sub

    ''' <summary>
    ''' Discards edits by reloading the ID currently in the box, not strUltMecanicoEncontrado. If
    ''' the ID is blank or was never stored (a new unsaved record), the form is cleared instead.
    ''' Each path clears the pending-changes flag.
    ''' </summary>
    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click

        Dim objClienteSeleccionado As clsMecanico

        ' Limpiar todos los datos
        If Trim(txtMecanicoID.Text) = "" Then
            LimpiarPantalla()
            blnHayCambiosPedientesDeGrabar = False
            Exit Sub
        End If

        ' Desplegar el último mecánico buscado y encontrado.

        If ExisteMecanico(txtMecanicoID.Text) Then
            objClienteSeleccionado = ObtenerDatosDeMecanico(txtMecanicoID.Text)
            MostrarDatosDeMecanico(objClienteSeleccionado)
            strUltMecanicoEncontrado = txtMecanicoID.Text
            cmdBorrar.Enabled = True
            blnHayCambiosPedientesDeGrabar = False
        Else
            ' Inicializar la forma, el mecánico buscado no se ha grabado nunca.
            LimpiarPantalla()
            blnHayCambiosPedientesDeGrabar = False
        End If

        txtMecanicoID.Focus()

    End Sub

    ''' <summary>
    ''' Deletion is refused when other tables reference the mechanic, and otherwise requires a
    ''' confirmation.
    ''' </summary>
    Private Sub cmdBorrar_Click(sender As System.Object, e As System.EventArgs) Handles cmdBorrar.Click

        ' Es posible eliminar solo si no hay registros asociados a él. 
        If MecanicoReferenciadoEnOtrasTablas(txtMecanicoID.Text) Then
            MsgBox("El registro no puede ser eliminado porque se utlizó para crear otros registros", _
                    vbExclamation, "Avíso")
            Exit Sub
        End If

        ' Preguntar si en realidad el usuario desea borrar el mecánico.
        If MsgBox("El registro se eliminará permanentemente ¿desea continuar?", _
                   MsgBoxStyle.Question + MsgBoxStyle.YesNo, _
                   "Mensaje") = MsgBoxResult.Yes Then

            ' Si en realidad se quiere borrar, hacerlo
            BorrarMecanico(txtMecanicoID.Text)

            ' Limpiar los datos del mecánico borrado
            ' y ponerlo en condiciones de desplegar o
            ' capturar un mecánico nuevo.
            LimpiarPantalla()

            ' Poner el cursor en el campo de nombre
            txtNombre.Focus()

            ' El mecánico anteriormente mostrado ya no existe,
            ' Por ende, no se puede borrar
            blnHayCambiosPedientesDeGrabar = False
            ' The deleted record can no longer be removed, and the form now represents a new,
            ' empty one.
            cmdBorrar.Enabled = False

            ' Tampoco se puede volver a desplegar este mecánico al dar clic en Cancelar
            strUltMecanicoEncontrado = ""

        End If
    End Sub

    ''' <summary>
    ''' F3 opens the same picker as the list button. The key is then judged: only digits, letters
    ''' and Backspace, as decided by the general helper functions, leave blnEsCaracterPermitido True
    ''' for the KeyPress that follows.
    ''' </summary>
    Private Sub txtMecanicoID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMecanicoID.KeyDown

        If e.KeyCode = Keys.F3 Then
            ' Llamar el evento click del boton de lista
            cmdPVMecanicos_Click(sender, e)
        End If

        blnEsCaracterPermitido = True

        If Not (CaracterEsNumero(sender, e) Or CaracterEsLetra(sender, e) Or CaracterEsBackSpace(sender, e)) Then
            blnEsCaracterPermitido = False
        End If

    End Sub

    ''' <summary>
    ''' Setting Handled on KeyPress stops the character from entering the box. Non-character keys
    ''' like F3 raise no KeyPress, so they are unaffected.
    ''' </summary>
    Private Sub txtMecanicoID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMecanicoID.KeyPress

        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Taxpayer ID, name, address, city, postal code and phone share this pattern. KeyDown rejects
    ''' a single quote through CaracterEsComillaSencilla, and the matching KeyPress drops it.
    ''' </summary>
    Private Sub txtIdContribuyente_KeyDown(sender As Object, e As KeyEventArgs) Handles txtIdContribuyente.KeyDown

        blnEsCaracterPermitido = True

        If (CaracterEsComillaSencilla(sender, e)) Then
            blnEsCaracterPermitido = False
        End If

    End Sub

    Private Sub txtIdContribuyente_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtIdContribuyente.KeyPress

        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtNombre_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNombre.KeyDown

        blnEsCaracterPermitido = True

        If (CaracterEsComillaSencilla(sender, e)) Then
            blnEsCaracterPermitido = False
        End If

    End Sub

    Private Sub txtNombre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNombre.KeyPress

        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtDireccion1_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDireccion1.KeyDown

        blnEsCaracterPermitido = True

        If (CaracterEsComillaSencilla(sender, e)) Then
            blnEsCaracterPermitido = False
        End If

    End Sub

    Private Sub txtDireccion1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDireccion1.KeyPress

        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtCiudad_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCiudad.KeyDown

        blnEsCaracterPermitido = True

        If (CaracterEsComillaSencilla(sender, e)) Then
            blnEsCaracterPermitido = False
        End If

    End Sub

    Private Sub txtCiudad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCiudad.KeyPress

        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' The postal code accepts any key except a single quote; it is not limited to digits.
    ''' </summary>
    Private Sub txtCodPostal_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodPostal.KeyDown

        blnEsCaracterPermitido = True

        If (CaracterEsComillaSencilla(sender, e)) Then
            blnEsCaracterPermitido = False
        End If

    End Sub

    Private Sub txtCodPostal_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodPostal.KeyPress

        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' The phone field is filtered the same way, so letters and symbols other than a single quote
    ''' can be typed.
    ''' </summary>
    Private Sub txtTelefono1_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTelefono1.KeyDown

        blnEsCaracterPermitido = True

        If (CaracterEsComillaSencilla(sender, e)) Then
            blnEsCaracterPermitido = False
        End If

    End Sub

    Private Sub txtTelefono1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTelefono1.KeyPress

        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub


    Private Sub txtCiudad_SizeChanged(sender As Object, e As System.EventArgs) Handles txtCiudad.SizeChanged

    End Sub

    ''' <summary>
    ''' Selects the whole displayed value on focus, so typing replaces the number instead of
    ''' inserting into it.
    ''' </summary>
    Private Sub numPctjeManOb_GotFocus(sender As Object, e As EventArgs) Handles numPctjeManOb.GotFocus
        numPctjeManOb.Select(0, numPctjeManOb.Text.Length)
    End Sub

    Private Sub numImporteTrab_GotFocus(sender As Object, e As EventArgs) Handles numImporteTrab.GotFocus
        numImporteTrab.Select(0, numImporteTrab.Text.Length)
    End Sub

    ''' <summary>
    ''' Appends two carriage returns and the session user name to the comments. The TextChanged
    ''' handler also sets the flag, so the explicit assignment repeats that effect.
    ''' </summary>
    Private Sub cmdAgregarUsuario_Click(sender As Object, e As EventArgs) Handles cmdAgregarUsuario.Click
        txtObservaciones.Text = txtObservaciones.Text & vbCr & vbCr & strUsuarioDeSesion
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    ''' <summary>
    ''' Appends two carriage returns and the current local time in yyyy-MM-dd HH:mm:ss form. The
    ''' comments' TextChanged handler marks the change as pending.
    ''' </summary>
    Private Sub cmdAgregarFecha_Click(sender As Object, e As EventArgs) Handles cmdAgregarFecha.Click
        txtObservaciones.Text = txtObservaciones.Text & vbCr & vbCr & Now.ToString("yyyy-MM-dd HH:mm:ss")
    End Sub

End Class
