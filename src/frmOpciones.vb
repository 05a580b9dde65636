''' <summary>
''' Edits the shop's settings row (Setup 'CSM') through modOpciones: company data, tax, the SMTP
''' account used for customer follow-up, and the folder for the automatic backups.
''' </summary>
Public Class frmOpciones

    Dim blnpermiso As Boolean = True
    Dim blnEsCaracterPermitido As Boolean

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' The form is still built without access to "101". Callers read the result through
        ' blnTienePermiso.
        If UsuarioTieneAccesoA(strUsuarioDeSesion, "101") = False Then
            blnpermiso = False
        End If

    End Sub

    Public Function blnTienePermiso() As Boolean
        Return blnpermiso
    End Function

    Private Sub CargarOpciones()
        Dim objOpciones As clsOpciones = modOpciones.ObtenerDatosDeOpciones()

        With objOpciones
            txtNombre.Text = .Nombre
            txtIdContribuyente.Text = .ContribuyenteID
            txtContacto.Text = .Contacto
            txtEmail.Text = .Email
            txtDireccion1.Text = .Direccion1
            txtDireccion2.Text = .Direccion2
            txtCiudad.Text = .Ciudad
            txtEstado.Text = .Estado
            txtCodPostal.Text = .CodigoPostal
            txtPais.Text = .Pais
            txtTelefono1.Text = .Telefono1
            txtTelefono2.Text = .Telefono2
            txtNombreImpuesto.Text = .IMP_Nombre
            numPctjeImpuesto.Value = .IMP_Porcentaje
            ' The setting is kept as the text "True" or "False", the way frmMarcoDeTrabajo and
            ' modSeguimientoClientes compare it.
            chkActivarSeguimiento.Checked = (Trim(.SMTP_ActivarSeguimiento) = "True")
            cboTipoDeCuenta.Text = .SMTP_TipoDeCuenta
            txtPuerto.Text = .SMTP_Puerto
            txtCorreo.Text = .SMTP_Email
            txtPassword.Text = .SMTP_Password
            txtRutaRespaldo.Text = .RutaRespaldo
        End With
    End Sub

    Private Function LlenarBufferConValoresDeCamposDeOpciones() As clsOpciones
        Dim objOpciones As New clsOpciones

        With objOpciones
            .Nombre = Trim(txtNombre.Text)
            .ContribuyenteID = Trim(txtIdContribuyente.Text)
            .Contacto = Trim(txtContacto.Text)
            .Email = Trim(txtEmail.Text)
            .Direccion1 = Trim(txtDireccion1.Text)
            .Direccion2 = Trim(txtDireccion2.Text)
            .Ciudad = Trim(txtCiudad.Text)
            .Estado = Trim(txtEstado.Text)
            .CodigoPostal = Trim(txtCodPostal.Text)
            .Pais = Trim(txtPais.Text)
            .Telefono1 = Trim(txtTelefono1.Text)
            .Telefono2 = Trim(txtTelefono2.Text)
            .IMP_Nombre = Trim(txtNombreImpuesto.Text)
            .IMP_Porcentaje = numPctjeImpuesto.Value
            .SMTP_ActivarSeguimiento = chkActivarSeguimiento.Checked.ToString
            .SMTP_TipoDeCuenta = Trim(cboTipoDeCuenta.Text)
            .SMTP_Puerto = Trim(txtPuerto.Text)
            .SMTP_Email = Trim(txtCorreo.Text)
            .SMTP_Password = txtPassword.Text
            .RutaRespaldo = Trim(txtRutaRespaldo.Text)
        End With

        Return objOpciones
    End Function

    Private Function DatosValidosOpciones() As Boolean
        If Trim(txtNombre.Text) = "" Then
            MsgBox("Datos incompletos, revisar", MsgBoxStyle.Exclamation, "Aviso")
            TabControl1.SelectedTab = tbpEmpresa
            txtNombre.Focus()
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' The test mail reads the account from the database, so the server, port and address must be
    ''' filled; an empty port would make EnviarCorreoDePrueba throw.
    ''' </summary>
    Private Function DatosValidosCuentaDeCorreo() As Boolean
        If Trim(cboTipoDeCuenta.Text) = "" Or Trim(txtPuerto.Text) = "" Or Trim(txtCorreo.Text) = "" Then
            MsgBox("Datos incompletos, revisar", MsgBoxStyle.Exclamation, "Aviso")
            Return False
        End If

        Return True
    End Function

    Private Sub frmOpciones_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CargarOpciones()
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If DatosValidosOpciones() Then
            modOpciones.ActualizarOpciones(LlenarBufferConValoresDeCamposDeOpciones())
            MsgBox("Los datos han sido guardados", MsgBoxStyle.Information, "Mensaje")
            Me.Close()
        End If
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The options shown are saved first, because the test mail is sent with the account that
    ''' EstablecerDatosCuentaCorreo reads back from Setup.
    ''' </summary>
    Private Sub cmdCorreoDePrueba_Click(sender As Object, e As EventArgs) Handles cmdCorreoDePrueba.Click
        If DatosValidosOpciones() = False Or DatosValidosCuentaDeCorreo() = False Then
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor

        modOpciones.ActualizarOpciones(LlenarBufferConValoresDeCamposDeOpciones())
        modSeguimientoClientes.EstablecerDatosCuentaCorreo()
        modSeguimientoClientes.EnviarCorreoDePrueba()

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub cmdExaminarRuta_Click(sender As Object, e As EventArgs) Handles cmdExaminarRuta.Click
        FolderBrowserDialog1.SelectedPath = txtRutaRespaldo.Text
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            txtRutaRespaldo.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Only digits and backspace reach the port box.
    ''' </summary>
    Private Sub txtPuerto_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPuerto.KeyDown
        blnEsCaracterPermitido = True

        If CaracterEsNumero(sender, e) = False And CaracterEsBackSpace(sender, e) = False Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub txtPuerto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPuerto.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

End Class
