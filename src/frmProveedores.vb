''' <summary>
''' Catálogo de proveedores: consulta, alta, edición y baja. blnHayCambiosPedientesDeGrabar marca
''' cambios sin guardar y strUltProveedorEncontrado guarda la clave del último proveedor leído de la
''' base de datos.
''' </summary>
Public Class frmProveedores

    ''' <summary>
    ''' Set by Campo_Cambio and cleared after every save, load, new, cancel, delete or display of a
    ''' stored supplier. It is checked before cmdNuevo clears the screen and when the form closes.
    ''' </summary>
    Dim blnHayCambiosPedientesDeGrabar As Boolean
    ''' <summary>
    ''' Empty while no stored supplier is displayed. ValidarProveedor compares the typed key with it
    ''' to skip re-reading, and puts it back in the key box when an unknown key is typed.
    ''' </summary>
    Dim strUltProveedorEncontrado As String = ""
    Dim blnpermiso As Boolean = True
    ''' <summary>
    ''' Shared by the KeyDown and KeyPress handlers. KeyDown decides whether the key is allowed, and
    ''' the KeyPress that follows for the same keystroke reads the flag and sets Handled to drop the
    ''' character.
    ''' </summary>
    Dim blnEsCaracterPermitido As Boolean

    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' El permiso se revisa una vez, al construir la forma; quien la llama lo lee con
        ' blnTienePermiso antes de mostrarla.
        If UsuarioTieneAccesoA(strUsuarioDeSesion, "701") = False Then
            blnpermiso = False
        End If
    End Sub

    Public Function blnTienePermiso() As Boolean
        Return blnpermiso
    End Function

#Region "Procedimientos Privados"
    ''' <summary>
    ''' Only these six fields are required; e-mail, contact, second address, state, country and
    ''' second phone may stay empty. A phone made only of spaces trims to "" and fails the check.
    ''' </summary>
    Private Function DatosValidosProveedor() As Boolean
        ' Valida que los campos obligatorios estén llenos
        If Trim(txtNombre.Text) = "" Or
           Trim(txtRegContribuyente.Text) = "" Or
           Trim(txtDireccion.Text) = "" Or
           Trim(txtCiudad.Text) = "" Or
           Trim(txtCodPostal.Text) = "" Or
           Trim(txtTelefono.Text) = "" Then

            MsgBox("Datos incompletos, revisar", MsgBoxStyle.Exclamation, "Aviso")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Si la clave ya existe se actualiza el proveedor; si no, se le asigna el siguiente número
    ''' disponible y se agrega.
    ''' </summary>
    Private Sub GuardarCambios()
        ' The key is read from the text box. A key that is found updates that supplier; any other
        ' key, typed or empty, takes the new-number path.
        Dim objProveedor As clsProveedor = LlenarBufferConValoresDeCampos()

        If ExisteProveedor(objProveedor.ProveedorID) Then
            ActualizarProveedor(objProveedor)
        Else
            ' The typed key is replaced here, so a supplier is never added under a key the user
            ' typed.
            objProveedor.ProveedorID = SigNumDeProveedor()
            ' Sin conexión no hay número, y un número ya ocupado no se puede volver a usar.
            If Trim(objProveedor.ProveedorID) = "" OrElse ExisteProveedor(objProveedor.ProveedorID) Then
                MsgBox("No fue posible asignar una clave al proveedor, los datos no se guardaron", MsgBoxStyle.Exclamation, "Aviso")
                Exit Sub
            End If
            AgregarProveedor(objProveedor)
            ' The assigned key is shown, so the next save finds it and updates this supplier
            ' instead of adding it again.
            txtProveedorID.Text = objProveedor.ProveedorID
        End If

        ' Recording the saved key makes ValidarProveedor skip re-reading when focus leaves the key
        ' box, so the screen stays as saved.
        strUltProveedorEncontrado = objProveedor.ProveedorID
        cmdBorrar.Enabled = True
        MsgBox("Los datos han sido guardados", vbInformation, "Mensaje")
        blnHayCambiosPedientesDeGrabar = False
    End Sub

    ''' <summary>
    ''' Every text field is trimmed except Comentarios, which is stored as typed. Status is the text
    ''' shown in the combo box.
    ''' </summary>
    Private Function LlenarBufferConValoresDeCampos() As clsProveedor
        Dim objProveedor As New clsProveedor

        With objProveedor
            .ProveedorID = Trim(txtProveedorID.Text)
            .Nombre = Trim(txtNombre.Text)
            .Email = Trim(txtEmail.Text)
            .RegContribuyente = Trim(txtRegContribuyente.Text)
            .Status = cboStatus.Text
            .Contacto = Trim(txtContacto.Text)
            .Direccion = Trim(txtDireccion.Text)
            .Direccion2 = Trim(txtDireccion2.Text)
            .Ciudad = Trim(txtCiudad.Text)
            .Estado = Trim(txtEstado.Text)
            .CodigoPostal = Trim(txtCodPostal.Text)
            .Pais = Trim(txtPais.Text)
            .Telefono = Trim(txtTelefono.Text)
            .Telefono2 = Trim(txtTelefono2.Text)
            .PctjeDecuento = numPctjeDescuento.Value
            .DiasCredito = numDiasCredito.Value
            .LimiteCredito = numLimiteCredito.Value
            .CreditoDisponible = numCreditoDisponible.Value
            .Comentarios = txtObservaciones.Text
        End With

        Return objProveedor
    End Function

    ''' <summary>
    ''' Each assignment raises Campo_Cambio and marks pending changes, so every caller resets
    ''' blnHayCambiosPedientesDeGrabar after calling this.
    ''' </summary>
    Private Sub LimpiarPantalla()
        txtProveedorID.Text = ""
        txtNombre.Text = ""
        txtRegContribuyente.Text = ""
        cboStatus.Text = "Activo"
        txtDireccion.Text = ""
        txtDireccion2.Text = ""
        txtCiudad.Text = ""
        txtEstado.Text = ""
        txtCodPostal.Text = ""
        txtPais.Text = ""
        txtTelefono.Text = ""
        txtTelefono2.Text = ""
        txtContacto.Text = ""
        txtEmail.Text = ""
        numPctjeDescuento.Value = 0
        numDiasCredito.Value = 0
        numLimiteCredito.Value = 0
        numCreditoDisponible.Value = 0
        txtObservaciones.Text = ""

        ' Focus goes to the name, not the key, because a new supplier gets its key only when it is
        ' saved.
        txtNombre.Focus()
    End Sub

    ''' <summary>
    ''' Writing the controls raises the change events, so callers clear the pending flag afterwards.
    ''' cmdCancelar and ValidarProveedor both do this.
    ''' </summary>
    Private Sub MostrarDatosDeProveedor(proveedor As clsProveedor)
        With proveedor
            txtProveedorID.Text = .ProveedorID
            txtNombre.Text = .Nombre
            txtRegContribuyente.Text = .RegContribuyente
            cboStatus.Text = .Status
            txtDireccion.Text = .Direccion
            txtDireccion2.Text = .Direccion2
            txtCiudad.Text = .Ciudad
            txtEstado.Text = .Estado
            txtCodPostal.Text = .CodigoPostal
            txtPais.Text = .Pais
            txtTelefono.Text = .Telefono
            txtTelefono2.Text = .Telefono2
            txtContacto.Text = .Contacto
            txtEmail.Text = .Email
            numPctjeDescuento.Value = .PctjeDecuento
            numDiasCredito.Value = .DiasCredito
            numLimiteCredito.Value = .LimiteCredito
            numCreditoDisponible.Value = .CreditoDisponible
            txtObservaciones.Text = .Comentarios
        End With
    End Sub

    ''' <summary>
    ''' Despliega el proveedor cuya clave está en pantalla. Una clave vacía limpia la pantalla si
    ''' había un proveedor desplegado; una clave que no existe regresa a la última encontrada.
    ''' </summary>
    Private Sub ValidarProveedor()
        ' For example, erasing the key of a displayed supplier clears the screen and disables
        ' delete. Erasing it when nothing was displayed does nothing.
        If Trim(txtProveedorID.Text) = "" Then
            If strUltProveedorEncontrado <> "" Then
                LimpiarPantalla()
                strUltProveedorEncontrado = ""
                cmdBorrar.Enabled = False
                blnHayCambiosPedientesDeGrabar = False
            End If
            Exit Sub
        End If

        ' El proveedor ya desplegado no se vuelve a leer, para no perder lo que se está editando.
        If Trim(txtProveedorID.Text) = strUltProveedorEncontrado Then Exit Sub

        If ExisteProveedor(Trim(txtProveedorID.Text)) Then
            Dim objProveedor As clsProveedor = ObtenerDatosDeProveedor(Trim(txtProveedorID.Text))
            MostrarDatosDeProveedor(objProveedor)
            strUltProveedorEncontrado = objProveedor.ProveedorID
            cmdBorrar.Enabled = True
            ' Desplegar los datos dispara los eventos de cambio, por eso se limpia al final.
            blnHayCambiosPedientesDeGrabar = False
        Else
            MsgBox("Proveedor no existe", MsgBoxStyle.Exclamation, "Aviso")
            ' The last found key, or "" when there is none, goes back into the box. The displayed
            ' data therefore stays consistent with the key shown.
            txtProveedorID.Text = strUltProveedorEncontrado
            txtProveedorID.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opens the list as a modal dialog and uses its value only when the action is "Seleccionar";
    ''' any other way of closing the list leaves the key box untouched.
    ''' </summary>
    Private Sub CargarPV()
        Dim PV As New frmListaDePV
        PV.ConsultaDeSeleccion = "Select  ProveedorID, Nombre from Proveedores Order by ProveedorID"
        PV.NombreDeConsulta = "Proveedores"
        PV.ShowDialog()
        If PV.AccionSeleccionada = "Seleccionar" Then
            txtProveedorID.Text = PV.ValorDeRetorno
            ' Setting Text from code does not raise Validated, so the lookup is called directly.
            ValidarProveedor()
        End If
    End Sub
#End Region

#Region "Métodos del Formulario"
    ''' <summary>
    ''' The status default is assigned before the flag is cleared, because the assignment can raise
    ''' Campo_Cambio.
    ''' </summary>
    Private Sub frmProveedores_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cboStatus.Text = "Activo"
        strUltProveedorEncontrado = ""
        blnHayCambiosPedientesDeGrabar = False
    End Sub

    ''' <summary>
    ''' Answering Yes with valid data saves and then lets the form close. Answering Yes with
    ''' incomplete data cancels the close so it can be completed. Answering No closes and discards
    ''' the edits.
    ''' </summary>
    Private Sub frmProveedores_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Checar si hay cambios sin grabar
        If blnHayCambiosPedientesDeGrabar Then
            If MsgBox("¿Desea guardar los cambios pendientes?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Mensaje") = MsgBoxResult.Yes Then
                If DatosValidosProveedor() Then
                    GuardarCambios()
                Else
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' txtProveedorID is not in this list, so typing a key alone never marks pending changes.
    ''' </summary>
    Private Sub Campo_Cambio(sender As Object, e As EventArgs) Handles txtNombre.TextChanged, txtRegContribuyente.TextChanged,
            txtDireccion.TextChanged, txtDireccion2.TextChanged, txtCiudad.TextChanged, txtEstado.TextChanged,
            txtCodPostal.TextChanged, txtPais.TextChanged, txtTelefono.TextChanged, txtTelefono2.TextChanged,
            txtContacto.TextChanged, txtEmail.TextChanged, txtObservaciones.TextChanged, cboStatus.SelectedIndexChanged,
            numPctjeDescuento.ValueChanged, numDiasCredito.ValueChanged, numLimiteCredito.ValueChanged, numCreditoDisponible.ValueChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub cmdCerrar_Click(sender As Object, e As EventArgs) Handles cmdCerrar.Click
        Me.Close()
    End Sub

    Private Sub cmdGuardar_Click(sender As Object, e As EventArgs) Handles cmdGuardar.Click
        If DatosValidosProveedor() Then
            GuardarCambios()
        End If
    End Sub

    Private Sub cmdNuevo_Click(sender As Object, e As EventArgs) Handles cmdNuevo.Click
        ' Revisar si hay cambios que todavía es necesario guardar.
        If blnHayCambiosPedientesDeGrabar Then
            ' Incomplete data aborts the whole command so the entries are not lost. Answering No
            ' discards them and clears the screen.
            If MsgBox("¿Desea guardar los cambios pendientes?", vbQuestion + vbYesNo, "Mensaje") = vbYes Then
                If DatosValidosProveedor() Then
                    GuardarCambios()
                Else
                    Exit Sub
                End If
            End If
        End If

        LimpiarPantalla()
        strUltProveedorEncontrado = ""
        cmdBorrar.Enabled = False
        blnHayCambiosPedientesDeGrabar = False
    End Sub

    ''' <summary>
    ''' When the displayed key exists, the stored record is read again; otherwise the screen is
    ''' cleared.
    ''' </summary>
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' Descarta lo editado: vuelve a leer el proveedor guardado o limpia la pantalla.
        If Trim(txtProveedorID.Text) <> "" AndAlso ExisteProveedor(Trim(txtProveedorID.Text)) Then
            MostrarDatosDeProveedor(ObtenerDatosDeProveedor(Trim(txtProveedorID.Text)))
            strUltProveedorEncontrado = Trim(txtProveedorID.Text)
            cmdBorrar.Enabled = True
        Else
            LimpiarPantalla()
            strUltProveedorEncontrado = ""
            cmdBorrar.Enabled = False
        End If
        blnHayCambiosPedientesDeGrabar = False
        txtProveedorID.Focus()
    End Sub

    Private Sub cmdBorrar_Click(sender As Object, e As EventArgs) Handles cmdBorrar.Click
        If MsgBox("El registro se eliminará permanentemente ¿desea continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Mensaje") = MsgBoxResult.Yes Then
            ' Deletes the supplier whose key is currently in the box. The following existence
            ' check is the only sign of whether the delete took effect.
            BorrarProveedor(Trim(txtProveedorID.Text))
            ' Si el proveedor sigue existiendo la base de datos no permitió borrarlo, porque otros
            ' registros lo utilizan.
            If ExisteProveedor(Trim(txtProveedorID.Text)) Then
                MsgBox("El registro no puede ser eliminado porque se utlizó para crear otros registros", vbExclamation, "Avíso")
                Exit Sub
            End If
            LimpiarPantalla()
            strUltProveedorEncontrado = ""
            cmdBorrar.Enabled = False
            blnHayCambiosPedientesDeGrabar = False
        End If
    End Sub

    Private Sub cmdPVProveedores_Click(sender As Object, e As EventArgs) Handles cmdPVProveedores.Click
        CargarPV()
    End Sub

    Private Sub txtProveedorID_Validated(sender As Object, e As EventArgs) Handles txtProveedorID.Validated
        ValidarProveedor()
    End Sub

    ''' <summary>
    ''' After F3 the key is still tested below, so the flag reflects F3 itself for the KeyPress that
    ''' may follow.
    ''' </summary>
    Private Sub txtProveedorID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtProveedorID.KeyDown
        ' F3 abre la lista de proveedores.
        If e.KeyCode = Keys.F3 Then
            CargarPV()
        End If

        ' La clave acepta solo números, letras y retroceso.
        blnEsCaracterPermitido = True
        ' For example, a hyphen is neither number, letter nor backspace, so the flag goes False
        ' and Texto_KeyPress drops it.
        If Not (CaracterEsNumero(sender, e) Or CaracterEsLetra(sender, e) Or CaracterEsBackSpace(sender, e)) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    ''' <summary>
    ''' The flag is assigned on every key, so a refused quote does not leave later keys blocked.
    ''' </summary>
    Private Sub Texto_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNombre.KeyDown, txtRegContribuyente.KeyDown,
            txtDireccion.KeyDown, txtDireccion2.KeyDown, txtCiudad.KeyDown, txtEstado.KeyDown, txtCodPostal.KeyDown,
            txtPais.KeyDown, txtTelefono.KeyDown, txtTelefono2.KeyDown, txtContacto.KeyDown, txtEmail.KeyDown
        ' Los demás campos aceptan todo menos la comilla sencilla.
        blnEsCaracterPermitido = Not CaracterEsComillaSencilla(sender, e)
    End Sub

    ''' <summary>
    ''' One KeyPress handler serves the key box and the text fields. It only acts on the flag that
    ''' the matching KeyDown handler set for the same keystroke.
    ''' </summary>
    Private Sub Texto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtProveedorID.KeyPress, txtNombre.KeyPress,
            txtRegContribuyente.KeyPress, txtDireccion.KeyPress, txtDireccion2.KeyPress, txtCiudad.KeyPress,
            txtEstado.KeyPress, txtCodPostal.KeyPress, txtPais.KeyPress, txtTelefono.KeyPress, txtTelefono2.KeyPress,
            txtContacto.KeyPress, txtEmail.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs each time one of the numeric fields gets focus, so the whole value is selected on every
    ''' entry to the field.
    ''' </summary>
    Private Sub Numero_GotFocus(sender As Object, e As EventArgs) Handles numPctjeDescuento.GotFocus, numDiasCredito.GotFocus,
            numLimiteCredito.GotFocus, numCreditoDisponible.GotFocus
        ' Al seleccionar todo, lo que se teclea reemplaza el valor.
        Dim num As NumericUpDown = CType(sender, NumericUpDown)
        num.Select(0, num.Text.Length)
    End Sub
#End Region

End Class
