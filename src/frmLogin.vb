''' <summary>
''' Login dialog that checks a user name, its password and a concurrent-session slot in that order,
''' and records the session user only when all three pass. Two flags tie the handlers together.
''' blnCerrarPantalla decides whether the Closing handler lets the form close.
''' blnEsCaracterPermitido is set on each KeyDown and read by the following KeyPress to swallow
''' disallowed characters. Callers read blnExisteUsuario, blnPasswordCorrecto and strUsuario after
''' the dialog closes.
''' </summary>
Public Class frmLogin

	Dim blnEsCaracterPermitido As Boolean
	Dim blnCerrarPantalla As Boolean

	Public blnExisteUsuario As Boolean
	Public strUsuario As String

	Public blnPasswordCorrecto As Boolean

	Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
		' Both flags start True so the form may close; each failed check below clears
		' blnCerrarPantalla so the Closing handler keeps the dialog open.
		blnExisteUsuario = True
		blnCerrarPantalla = True
		strUsuario = txtUsuario.Text

		'Flag de Concurrencia Liberación
		VerificarUsuariosConcurrentes()

		If ExisteUsuario(txtUsuario.Text) = False Then

			MsgBox("Usuario no registrado", vbExclamation, "Aviso")
			blnExisteUsuario = False
			blnCerrarPantalla = False
			txtUsuario.Focus()

			Exit Sub
		End If

		blnPasswordCorrecto = True
		If PasswordCorrecto(txtUsuario.Text, txtPassword.Text) = False Then
			MsgBox("La contraseña es incorrecta", vbExclamation, "Aviso")
			blnPasswordCorrecto = False
			blnCerrarPantalla = False
			txtPassword.Focus()
			Exit Sub
		End If

		'Flag Concurrencia 
		If IngresaRegistroUsuarioConcurrenteValido(txtUsuario.Text, Licencia.UsNumber) = False Then
			MsgBox("Ya se alcanzo el límite de usuarios permitidos por la licencia ó ya existe una sesión activa con este usuario", vbExclamation, "Aviso")
			' The password did pass, so this stays True even though the session slot was refused.
			blnPasswordCorrecto = True
			blnCerrarPantalla = False
			txtPassword.Focus()
			Exit Sub
		End If

		' Reached only after all three checks pass.
		strUsuarioDeSesion = txtUsuario.Text

		Me.Close()
	End Sub

	Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
		blnExisteUsuario = False
		blnCerrarPantalla = True
		Me.Close()
	End Sub

	Private Sub frmLogin_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
		' blnCerrarPantalla defaults to False, so closing from the title bar is refused until
		' Aceptar or Cancelar sets it to True.
		If blnCerrarPantalla = False Then
			e.Cancel = True
		End If
	End Sub

	Private Sub txtUsuario_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUsuario.KeyDown
		If e.KeyCode = Keys.F3 Then
			Call cmdPVUsuarios_Click(sender, e)
		End If

		' KeyDown fires before KeyPress for the same key, so this flag carries the verdict; only
		' digits, letters and backspace pass in the user box.
		blnEsCaracterPermitido = True

		If CaracterEsNumero(sender, e) = False And
		   CaracterEsLetra(sender, e) = False And
		   CaracterEsBackSpace(sender, e) = False Then

			blnEsCaracterPermitido = False

		End If
	End Sub

	Private Sub txtUsuario_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUsuario.KeyPress

		If blnEsCaracterPermitido = False Then
			e.Handled = True
		End If
	End Sub

	Private Sub cmdPVUsuarios_Click(sender As Object, e As EventArgs) Handles cmdPVUsuarios.Click
		Dim frmListaDePV As New frmListaDePV
		frmListaDePV.ConsultaDeSeleccion = "Select  UsuarioID, Nombre from Usuarios Order by UsuarioID"
		frmListaDePV.NombreDeConsulta = "Usuarios"
		frmListaDePV.ShowDialog()

		txtUsuario.Text = frmListaDePV.ValorDeRetorno
		txtPassword.Focus()
	End Sub

	Private Sub txtPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyDown
		blnEsCaracterPermitido = True

		' In the password box every key passes except a single quote or a space.
		If CaracterEsComillaSencilla(sender, e) = True Or
		   CaracterEsEspacioEnBlanco(sender, e) = True Then

			blnEsCaracterPermitido = False

		End If
	End Sub

	Private Sub txtPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress

		If blnEsCaracterPermitido = False Then
			e.Handled = True
		End If
	End Sub

End Class
