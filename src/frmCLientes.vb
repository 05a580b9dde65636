''' <summary>
''' Catálogo de clientes: consulta, alta, edición y baja. blnHayCambiosPedientesDeGrabar marca
''' cambios sin guardar y strUltClienteEncontrado guarda la clave del último cliente leído de la
''' base de datos. Al cerrar, ValorDeRetorno devuelve la clave que queda en pantalla.
''' </summary>
Public Class frmCLientes

    Dim blnHayCambiosPedientesDeGrabar As Boolean
    Dim strUltClienteEncontrado As String = ""
    Dim blnpermiso As Boolean = True
    Dim blnEsCaracterPermitido As Boolean
    Dim strRegistroAConsultar As String = ""
    Dim strValorDeRetorno As String = ""

#Region "Propiedades"
    ''' <summary>
    ''' Clave del cliente que se despliega al cargar la forma.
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
    ''' Clave del cliente en pantalla al cerrar la forma, vacía si no hay ninguno.
    ''' </summary>
    Public Property ValorDeRetorno As String
        Get
            Return strValorDeRetorno
        End Get
        Set(value As String)
            strValorDeRetorno = value
        End Set
    End Property
#End Region

    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' El permiso se revisa una vez, al construir la forma; quien la llama lo lee con
        ' blnTienePermiso antes de mostrarla.
        If UsuarioTieneAccesoA(strUsuarioDeSesion, "501") = False Then
            blnpermiso = False
        End If
    End Sub

    Public Function blnTienePermiso() As Boolean
        Return blnpermiso
    End Function

#Region "Procedimientos Privados"
    Private Function DatosValidosCliente() As Boolean
        ' Valida que los campos obligatorios estén llenos
        If Trim(txtNombre.Text) = "" Or
           Trim(txtRegContribuyente.Text) = "" Or
           Trim(txtDireccion1.Text) = "" Or
           Trim(txtCiudad.Text) = "" Or
           Trim(txtCodPostal.Text) = "" Or
           Trim(txtTelefono1.Text) = "" Then

            MsgBox("Datos incompletos, revisar", MsgBoxStyle.Exclamation, "Aviso")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Si la clave ya existe se actualiza el cliente; si no, se le asigna el siguiente número
    ''' disponible y se agrega.
    ''' </summary>
    Private Sub GuardarCambios()
        Dim objCliente As clsCliente = LlenarBufferConValoresDeCampos()

        If ExisteCLiente(objCliente.ClienteID) Then
            ActualizarCliente(objCliente)
        Else
            objCliente.ClienteID = SigNumDeCliente()
            ' Sin conexión no hay número, y un número ya ocupado no se puede volver a usar.
            If Trim(objCliente.ClienteID) = "" OrElse ExisteCLiente(objCliente.ClienteID) Then
                MsgBox("No fue posible asignar una clave al cliente, los datos no se guardaron", MsgBoxStyle.Exclamation, "Aviso")
                Exit Sub
            End If
            AgregarCliente(objCliente)
            txtClienteID.Text = objCliente.ClienteID
        End If

        strUltClienteEncontrado = objCliente.ClienteID
        cmdBorrar.Enabled = True
        MsgBox("Los datos han sido guardados", vbInformation, "Mensaje")
        blnHayCambiosPedientesDeGrabar = False
    End Sub

    Private Function LlenarBufferConValoresDeCampos() As clsCliente
        Dim objCliente As New clsCliente

        With objCliente
            .ClienteID = Trim(txtClienteID.Text)
            .Nombre = Trim(txtNombre.Text)
            .Email = Trim(txtEmail.Text)
            .RegContribuyente = Trim(txtRegContribuyente.Text)
            .Status = cboStatus.Text
            .Contacto = Trim(txtContacto.Text)
            .Direccion1 = Trim(txtDireccion1.Text)
            .Direccion2 = Trim(txtDireccion2.Text)
            .Ciudad = Trim(txtCiudad.Text)
            .Estado = Trim(txtEstado.Text)
            .CodigoPostal = Trim(txtCodPostal.Text)
            .Pais = Trim(txtPais.Text)
            .Telefono1 = Trim(txtTelefono1.Text)
            .Telefono2 = Trim(txtTelefono2.Text)
            .PctjeDescuento = numPctjeDescuento.Value
            .DiasDeCredito = CInt(numDiasDeCredito.Value)
            .LimiteCredito = numLimiteCredito.Value
            .CreditoDisponible = numCreditoDisponible.Value
            .Comentarios = txtObservaciones.Text
        End With

        Return objCliente
    End Function

    Private Sub LimpiarPantalla()
        txtClienteID.Text = ""
        txtNombre.Text = ""
        txtRegContribuyente.Text = ""
        cboStatus.Text = "Activo"
        txtDireccion1.Text = ""
        txtDireccion2.Text = ""
        txtCiudad.Text = ""
        txtEstado.Text = ""
        txtCodPostal.Text = ""
        txtPais.Text = ""
        txtTelefono1.Text = ""
        txtTelefono2.Text = ""
        txtContacto.Text = ""
        txtEmail.Text = ""
        numPctjeDescuento.Value = 0
        numDiasDeCredito.Value = 0
        numLimiteCredito.Value = 0
        numCreditoDisponible.Value = 0
        txtObservaciones.Text = ""

        txtNombre.Focus()
    End Sub

    Private Sub MostrarDatosDeCliente(cliente As clsCliente)
        With cliente
            txtClienteID.Text = .ClienteID
            txtNombre.Text = .Nombre
            txtRegContribuyente.Text = .RegContribuyente
            cboStatus.Text = .Status
            txtDireccion1.Text = .Direccion1
            txtDireccion2.Text = .Direccion2
            txtCiudad.Text = .Ciudad
            txtEstado.Text = .Estado
            txtCodPostal.Text = .CodigoPostal
            txtPais.Text = .Pais
            txtTelefono1.Text = .Telefono1
            txtTelefono2.Text = .Telefono2
            txtContacto.Text = .Contacto
            txtEmail.Text = .Email
            numPctjeDescuento.Value = .PctjeDescuento
            numDiasDeCredito.Value = .DiasDeCredito
            numLimiteCredito.Value = .LimiteCredito
            numCreditoDisponible.Value = .CreditoDisponible
            txtObservaciones.Text = .Comentarios
        End With
    End Sub

    ''' <summary>
    ''' Despliega el cliente cuya clave está en pantalla. Una clave vacía limpia la pantalla si
    ''' había un cliente desplegado; una clave que no existe regresa a la última encontrada.
    ''' </summary>
    Private Sub ValidarCliente()
        If Trim(txtClienteID.Text) = "" Then
            If strUltClienteEncontrado <> "" Then
                LimpiarPantalla()
                strUltClienteEncontrado = ""
                cmdBorrar.Enabled = False
                blnHayCambiosPedientesDeGrabar = False
            End If
            Exit Sub
        End If

        ' El cliente ya desplegado no se vuelve a leer, para no perder lo que se está editando.
        If Trim(txtClienteID.Text) = strUltClienteEncontrado Then Exit Sub

        If ExisteCLiente(Trim(txtClienteID.Text)) Then
            Dim objCliente As clsCliente = ObtenerDatosDeCliente(Trim(txtClienteID.Text))
            MostrarDatosDeCliente(objCliente)
            strUltClienteEncontrado = objCliente.ClienteID
            cmdBorrar.Enabled = True
            ' Desplegar los datos dispara los eventos de cambio, por eso se limpia al final.
            blnHayCambiosPedientesDeGrabar = False
        Else
            MsgBox("Cliente no existe", MsgBoxStyle.Exclamation, "Aviso")
            txtClienteID.Text = strUltClienteEncontrado
            txtClienteID.Focus()
        End If
    End Sub

    Private Sub CargarPV()
        Dim PV As New frmListaDePV
        PV.ConsultaDeSeleccion = "Select  ClienteID, Nombre from Clientes Order by ClienteID"
        PV.NombreDeConsulta = "Clientes"
        PV.ShowDialog()
        If PV.AccionSeleccionada = "Seleccionar" Then
            txtClienteID.Text = PV.ValorDeRetorno
            ValidarCliente()
        End If
    End Sub
#End Region

#Region "Métodos del Formulario"
    Private Sub frmCLientes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cboStatus.Text = "Activo"
        strUltClienteEncontrado = ""

        ' Una clave recibida se busca igual que si el usuario la hubiera tecleado.
        If Trim(RegistroAConsultar) <> "" Then
            txtClienteID.Text = Trim(RegistroAConsultar)
            ValidarCliente()
        End If

        blnHayCambiosPedientesDeGrabar = False
    End Sub

    Private Sub frmCLientes_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Checar si hay cambios sin grabar
        If blnHayCambiosPedientesDeGrabar Then
            If MsgBox("¿Desea guardar los cambios pendientes?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Mensaje") = MsgBoxResult.Yes Then
                If DatosValidosCliente() Then
                    GuardarCambios()
                Else
                    e.Cancel = True
                End If
            End If
        End If

        ' Devolver el cliente en pantalla
        ValorDeRetorno = Trim(txtClienteID.Text)
    End Sub

    Private Sub Campo_Cambio(sender As Object, e As EventArgs) Handles txtNombre.TextChanged, txtRegContribuyente.TextChanged,
            txtDireccion1.TextChanged, txtDireccion2.TextChanged, txtCiudad.TextChanged, txtEstado.TextChanged,
            txtCodPostal.TextChanged, txtPais.TextChanged, txtTelefono1.TextChanged, txtTelefono2.TextChanged,
            txtContacto.TextChanged, txtEmail.TextChanged, txtObservaciones.TextChanged, cboStatus.SelectedIndexChanged,
            numPctjeDescuento.ValueChanged, numDiasDeCredito.ValueChanged, numLimiteCredito.ValueChanged, numCreditoDisponible.ValueChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub cmdCerrar_Click(sender As Object, e As EventArgs) Handles cmdCerrar.Click
        Me.Close()
    End Sub

    Private Sub cmdGuardar_Click(sender As Object, e As EventArgs) Handles cmdGuardar.Click
        If DatosValidosCliente() Then
            GuardarCambios()
        End If
    End Sub

    Private Sub cmdNuevo_Click(sender As Object, e As EventArgs) Handles cmdNuevo.Click
        ' Revisar si hay cambios que todavía es necesario guardar.
        If blnHayCambiosPedientesDeGrabar Then
            If MsgBox("¿Desea guardar los cambios pendientes?", vbQuestion + vbYesNo, "Mensaje") = vbYes Then
                If DatosValidosCliente() Then
                    GuardarCambios()
                Else
                    Exit Sub
                End If
            End If
        End If

        LimpiarPantalla()
        strUltClienteEncontrado = ""
        cmdBorrar.Enabled = False
        blnHayCambiosPedientesDeGrabar = False
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' Descarta lo editado: vuelve a leer el cliente guardado o limpia la pantalla.
        If Trim(txtClienteID.Text) <> "" AndAlso ExisteCLiente(Trim(txtClienteID.Text)) Then
            MostrarDatosDeCliente(ObtenerDatosDeCliente(Trim(txtClienteID.Text)))
            strUltClienteEncontrado = Trim(txtClienteID.Text)
            cmdBorrar.Enabled = True
        Else
            LimpiarPantalla()
            strUltClienteEncontrado = ""
            cmdBorrar.Enabled = False
        End If
        blnHayCambiosPedientesDeGrabar = False
        txtClienteID.Focus()
    End Sub

    Private Sub cmdBorrar_Click(sender As Object, e As EventArgs) Handles cmdBorrar.Click
        ' Es posible eliminar solo si no hay registros asociados a él.
        If ClienteReferenciadoEnOtrasTablas(Trim(txtClienteID.Text)) Then
            MsgBox("El registro no puede ser eliminado porque se utlizó para crear otros registros", vbExclamation, "Avíso")
            Exit Sub
        End If

        If MsgBox("El registro se eliminará permanentemente ¿desea continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Mensaje") = MsgBoxResult.Yes Then
            BorrarCliente(Trim(txtClienteID.Text))
            LimpiarPantalla()
            strUltClienteEncontrado = ""
            cmdBorrar.Enabled = False
            blnHayCambiosPedientesDeGrabar = False
        End If
    End Sub

    Private Sub cmdPVClientes_Click(sender As Object, e As EventArgs) Handles cmdPVClientes.Click
        CargarPV()
    End Sub

    Private Sub txtClienteID_Validated(sender As Object, e As EventArgs) Handles txtClienteID.Validated
        ValidarCliente()
    End Sub

    Private Sub txtClienteID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtClienteID.KeyDown
        ' F3 abre la lista de clientes.
        If e.KeyCode = Keys.F3 Then
            CargarPV()
        End If

        ' La clave acepta solo números, letras y retroceso.
        blnEsCaracterPermitido = True
        If Not (CaracterEsNumero(sender, e) Or CaracterEsLetra(sender, e) Or CaracterEsBackSpace(sender, e)) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub Texto_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNombre.KeyDown, txtRegContribuyente.KeyDown,
            txtDireccion1.KeyDown, txtDireccion2.KeyDown, txtCiudad.KeyDown, txtEstado.KeyDown, txtCodPostal.KeyDown,
            txtPais.KeyDown, txtTelefono1.KeyDown, txtTelefono2.KeyDown, txtContacto.KeyDown, txtEmail.KeyDown
        ' Los demás campos aceptan todo menos la comilla sencilla.
        blnEsCaracterPermitido = Not CaracterEsComillaSencilla(sender, e)
    End Sub

    Private Sub Texto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtClienteID.KeyPress, txtNombre.KeyPress,
            txtRegContribuyente.KeyPress, txtDireccion1.KeyPress, txtDireccion2.KeyPress, txtCiudad.KeyPress,
            txtEstado.KeyPress, txtCodPostal.KeyPress, txtPais.KeyPress, txtTelefono1.KeyPress, txtTelefono2.KeyPress,
            txtContacto.KeyPress, txtEmail.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub Numero_GotFocus(sender As Object, e As EventArgs) Handles numPctjeDescuento.GotFocus, numDiasDeCredito.GotFocus,
            numLimiteCredito.GotFocus, numCreditoDisponible.GotFocus
        ' Al seleccionar todo, lo que se teclea reemplaza el valor.
        Dim num As NumericUpDown = CType(sender, NumericUpDown)
        num.Select(0, num.Text.Length)
    End Sub
#End Region

End Class
