''' <summary>
''' Collects a user key, name and password, validates that none is blank and saves them, updating
''' when ExisteUsuario reports the key exists and adding otherwise. Keystroke filtering works in two
''' steps. Each KeyDown handler sets the shared blnEsCaracterPermitido flag, and the matching
''' KeyPress handler discards the character when that flag is False. This relies on KeyDown firing
''' before KeyPress for the same key. Closing is gated by blnCerrarPantalla, so only Cancel or a
''' completed save lets the form close.
''' </summary>
Public Class frmAgregarEditarUsuario

    Private objSql As New clsConexionABaseDeDatos


    Private blnHayCambiosPedientesDeGrabar As Boolean
    Public strCategoriaSeleccionada As String
    Public strDescripcionSeleccionada As String
    ''' <summary>
    ''' Shared by all three text boxes: each KeyDown overwrites it and the KeyPress that follows
    ''' reads it.
    ''' </summary>
    Private blnEsCaracterPermitido As Boolean
    ''' <summary>
    ''' While False, the Closing handler cancels every close attempt, including the window's own
    ''' close button.
    ''' </summary>
    Private blnCerrarPantalla As Boolean

    Private Function DatosValidosDeUsuario() As Boolean
        ' Trim makes whitespace-only input count as empty, so a password of "   " fails
        ' validation.
        If Trim(txtCveUsuario.Text) = "" Or Trim(txtNombreUsuario.Text) = "" Or Trim(txtContraseña.Text) = "" Then
            MsgBox("Datos incompletos, revisar", MsgBoxStyle.Exclamation, "Aviso")
            DatosValidosDeUsuario = False
        Else
            DatosValidosDeUsuario = True
        End If
    End Function

    Private Function LlenarBufferConValoresDeCamposDeUsuario() As clsUsuario
        Dim bufUsuario As New clsUsuario()
        With bufUsuario
            .UsuarioID = Trim(txtCveUsuario.Text)
            .Nombre = Trim(txtNombreUsuario.Text)
            .Password = Trim(txtContraseña.Text)
        End With
        Return bufUsuario
    End Function

    Private Sub GuardarCambios()
        Dim objUsuario As clsUsuario
        objUsuario = LlenarBufferConValoresDeCamposDeUsuario()
        ' One save path serves both adding and editing; the key alone decides which call runs.
        If ExisteUsuario(objUsuario.UsuarioID) Then
            ActualizarUsuario(objUsuario)
        Else
            AgregarUsuario(objUsuario)
            ' Writes the trimmed key back, so the field shows exactly what was stored.
            txtCveUsuario.Text = objUsuario.UsuarioID
        End If
        MsgBox("Los datos han sido guardados", MsgBoxStyle.Information, "Mensaje")

        blnHayCambiosPedientesDeGrabar = False
        blnCerrarPantalla = True
    End Sub

    Private Sub cmdVerOcultarContrasña_Click(sender As Object, e As EventArgs) Handles cmdVerOcultarContrasña.Click
        If txtContraseña.PasswordChar = "*" Then
            txtContraseña.PasswordChar = ""
            cmdVerOcultarContrasña.Text = "Ocultar Contraeña"
        Else
            txtContraseña.PasswordChar = "*"
            cmdVerOcultarContrasña.Text = "Ver Contraeña"
        End If
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If DatosValidosDeUsuario() = False Then
            ' Keeps the form open; with incomplete data no save or close happens.
            blnCerrarPantalla = False
            Return
        End If
        GuardarCambios()
        Me.Close()
    End Sub

    Private Sub frmAgregarEditarUsuario_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The key must already be filled in by the caller before the form loads. The comparison is
        ' case-sensitive, so only exactly "ADMIN" locks the name field.
        If Trim(txtCveUsuario.Text) = "ADMIN" Then
            txtNombreUsuario.Enabled = False
        Else
            txtNombreUsuario.Enabled = True
        End If
    End Sub

    Private Sub txtCveUsuario_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCveUsuario.KeyDown
        blnEsCaracterPermitido = True
        ' The key accepts only digits, letters and backspace; every other key press is swallowed.
        If Not CaracterEsNumero(sender, e) And Not CaracterEsLetra(sender, e) And Not CaracterEsBackSpace(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub txtCveUsuario_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCveUsuario.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtNombreUsuario_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNombreUsuario.KeyDown
        blnEsCaracterPermitido = True
        ' Single quotes are blocked in the name; the password below also blocks spaces.
        If CaracterEsComillaSencilla(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub txtNombreUsuario_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNombreUsuario.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtContraseña_KeyDown(sender As Object, e As KeyEventArgs) Handles txtContraseña.KeyDown
        blnEsCaracterPermitido = True
        If CaracterEsComillaSencilla(sender, e) Or CaracterEsEspacioEnBlanco(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub txtContraseña_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtContraseña.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        blnCerrarPantalla = True
        Me.Close()
    End Sub

    Private Sub frmAgregarEditarUsuario_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Without this flag any close request, such as the window's close button, would discard
        ' unsaved input.
        If Not blnCerrarPantalla Then
            e.Cancel = True
        End If
    End Sub
End Class
