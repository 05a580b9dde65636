Imports System.Text.RegularExpressions

''' <summary>
''' Shown at start when there is no licence record. It takes the client's name and e-mail and
''' starts the 30-day trial through ModLicenciamiento.generarPeriodoPrueba. Main then passes the
''' same name and e-mail to the activation form.
''' </summary>
Public Class frmPeriodoPrueba

    Private objSql As clsConexionABaseDeDatos
    Private blnDatosCorrectos As Boolean
    Private strUsuario As String = ""
    Private strCorreo As String = ""
    Private blnEsCaracterPermitido As Boolean

    Public Sub New(ByVal sql As clsConexionABaseDeDatos)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        objSql = sql

    End Sub

    ''' <summary>
    ''' True only once the trial has been recorded.
    ''' </summary>
    Public Function getDatosCorrectos() As Boolean
        Return blnDatosCorrectos
    End Function

    Public Function getUsuario() As String
        Return strUsuario
    End Function

    Public Function getCorreo() As String
        Return strCorreo
    End Function

    Private Function IsValidEmail(ByVal email As String) As Boolean
        If email = String.Empty Then Return False
        Dim objRegex As Regex = New Regex("^[\w._%-]+@[\w.-]+\.[a-zA-Z]{2,4}$")
        Dim matches As CaptureCollection = objRegex.Match(email).Captures
        Return (matches.Count <> 0)
    End Function

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        If Trim(txtUsuario.Text) = "" Or Trim(txtCorreo.Text) = "" Then
            MsgBox("Debe ingresar el nombre y el correo electrónico", vbExclamation, "Aviso")
            Exit Sub
        End If

        If Not IsValidEmail(Trim(txtCorreo.Text)) Then
            MessageBox.Show("El correo ingresado no tiene el formato correcto", "Mensaje - Sistema", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtCorreo.Focus()
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        If ModLicenciamiento.generarPeriodoPrueba(Trim(txtUsuario.Text), Trim(txtCorreo.Text)) Then

            Me.Cursor = Cursors.Default

            strUsuario = Trim(txtUsuario.Text)
            strCorreo = Trim(txtCorreo.Text)
            blnDatosCorrectos = True

            ' Main goes on to the activation form, and this start ends when it closes without a
            ' key; the trial is read at the next start.
            MessageBox.Show("Se generó el periodo de prueba de 30 días. Si cuenta con una llave de activación regístrela en la siguiente ventana; de lo contrario ciérrela y vuelva a iniciar CarService Manager.", "Mensaje - CSM", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Me.Close()

        Else

            Me.Cursor = Cursors.Default

            MessageBox.Show("No fue posible generar el periodo de prueba", "Mensaje - CSM", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

    End Sub

    ' The activation form shows these two values read-only, so the single quote it refuses is
    ' refused here as well.
    Private Sub txtUsuario_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUsuario.KeyDown, txtCorreo.KeyDown

        blnEsCaracterPermitido = True

        If CaracterEsComillaSencilla(sender, e) Then
            blnEsCaracterPermitido = False
        End If

    End Sub

    Private Sub txtUsuario_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUsuario.KeyPress, txtCorreo.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

End Class
