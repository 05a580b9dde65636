Imports System.Net.Mail

''' <summary>
''' Sends one plain-text e-mail through the SMTP server of the settings (SMTP_TipoDeCuenta is the
''' server's host name). A failed send does not throw: EnviarCorreo returns False and
''' getMensajeEnvio gives the error.
''' </summary>
Public Class clsEnvioCorreo
    Private strServidor As String
    ''' <summary>
    ''' 0 (the callers' value for an empty port setting) leaves SmtpClient's default port, 25.
    ''' </summary>
    Private intPuerto As Integer
    Private strCorreo As String
    Private strNombre As String
    Private strPassword As String
    Private strDestinatario As String
    Private strAsunto As String
    Private strCuerpo As String
    Private strArchivoAdjunto As String
    Private strMensajeEnvio As String

    Public Sub New(ByVal strServidorSMTP As String, ByVal intPuertoSMTP As Integer)
        strServidor = Trim(strServidorSMTP)
        intPuerto = intPuertoSMTP
        strCorreo = ""
        strNombre = ""
        strPassword = ""
        strDestinatario = ""
        strAsunto = ""
        strCuerpo = ""
        strArchivoAdjunto = ""
        strMensajeEnvio = ""
    End Sub

    ''' <summary>
    ''' The account's address is both the sender and the login; strUsuario (the shop's name) is the
    ''' sender's display name.
    ''' </summary>
    Public Sub EstablecerUSPASS(ByVal strCuentaCorreo As String, ByVal strUsuario As String, ByVal strPass As String)
        strCorreo = Trim(strCuentaCorreo)
        strNombre = Trim(strUsuario)
        strPassword = strPass
    End Sub

    ''' <summary>
    ''' An empty strAdjunto sends no attachment.
    ''' </summary>
    Public Sub EstablecerCuerpoCorreo(ByVal strPara As String, ByVal strAsuntoCorreo As String, ByVal strCuerpoCorreo As String, ByVal strAdjunto As String)
        strDestinatario = Trim(strPara)
        strAsunto = strAsuntoCorreo
        strCuerpo = strCuerpoCorreo
        strArchivoAdjunto = Trim(strAdjunto)
    End Sub

    ''' <summary>
    ''' The settings have no SSL option, so STARTTLS is used only on the submission port 587, where
    ''' servers require it; any other port sends in plain text.
    ''' </summary>
    Public Function EnviarCorreo() As Boolean
        Try
            Using mensaje As New MailMessage()
                mensaje.From = New MailAddress(strCorreo, strNombre)
                mensaje.To.Add(strDestinatario)
                mensaje.Subject = strAsunto
                mensaje.Body = strCuerpo
                mensaje.IsBodyHtml = False
                mensaje.SubjectEncoding = New System.Text.UTF8Encoding(False)
                mensaje.BodyEncoding = New System.Text.UTF8Encoding(False)
                If strArchivoAdjunto <> "" Then
                    mensaje.Attachments.Add(New Attachment(strArchivoAdjunto))
                End If

                Using cliente As New SmtpClient(strServidor)
                    If intPuerto > 0 Then
                        cliente.Port = intPuerto
                    End If
                    cliente.EnableSsl = (intPuerto = 587)
                    cliente.UseDefaultCredentials = False
                    If strPassword <> "" Then
                        cliente.Credentials = New System.Net.NetworkCredential(strCorreo, strPassword)
                    End If
                    cliente.Send(mensaje)
                End Using
            End Using

            strMensajeEnvio = "Correo enviado correctamente"
            Return True
        Catch ex As Exception
            strMensajeEnvio = "Error al enviar correo: " & ex.Message
            If ex.InnerException IsNot Nothing Then
                strMensajeEnvio = strMensajeEnvio & " (" & ex.InnerException.Message & ")"
            End If
            Return False
        End Try
    End Function

    Public Function getMensajeEnvio() As String
        Return strMensajeEnvio
    End Function
End Class
