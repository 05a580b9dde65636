Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Management
Imports System.Security
Imports System.Security.Cryptography
Imports Microsoft.Win32
Imports System.Text.RegularExpressions

''' <summary>
''' Builds an installation code and checks an activation key so the application can be activated.
''' The purchase proof, customer name and email are joined with application and machine details,
''' encrypted with Simple3Des under the EcryptionPassword() secret, and shown for the user to copy.
''' cmdRegistrar decrypts the pasted key with that same secret and turns it into a ClsLicencia
''' through llenarLicenciaParaActivacion. LicenciaValida then compares it against the current
''' machine and form values, and on success the key is saved, copied into ModLicenciamiento.Licencia
''' and the form closes. Callers preset user and email with setUsuario/setCorreo before the form
''' loads, and read getAplicacionActivada afterwards. Each text box's KeyDown/KeyPress pair shares
''' blnEsCaracterPermitido to drop keys that CaracterEsComillaSencilla flags.
''' </summary>
Public Class frmActivarAplicacion


    Private objSql As New clsConexionABaseDeDatos
    ''' <summary>
    ''' Starts False and becomes True only after the key passes LicenciaValida and
    ''' guardarLicenciaValida succeeds.
    ''' </summary>
    Private blnAplicacionActivada As Boolean
    Private strHashCode As String
    Private cipherHashCode As String
    ''' <summary>
    ''' Read only once, in the Load handler, so setUsuario must be called before the form is shown.
    ''' </summary>
    Private strUsuario As String

    Private strcorreo As String

    Private Declare Sub GetMem1 Lib "msvbvm60" (ByVal MemAddress As Long, ByVal Var As Byte)


    ''' <summary>
    ''' Shared by three text boxes: KeyDown sets it for the current key and the KeyPress that
    ''' follows reads it.
    ''' </summary>
    Private blnEsCaracterPermitido As Boolean

    Public Function getAplicacionActivada() As Boolean

        getAplicacionActivada = blnAplicacionActivada

    End Function

    Public Sub setUsuario(ByVal strParametro As String)

        strUsuario = strParametro

    End Sub

    Public Sub setCorreo(ByVal strParametro As String)

        strcorreo = strParametro

    End Sub

    Private Function IsValidEmail(ByVal email As String) As Boolean
        ' Empty input is rejected before the regex runs.
        If email = String.Empty Then Return False
        Dim objRegex As Regex = New Regex("^[\w._%-]+@[\w.-]+\.[a-zA-Z]{2,4}$")
        ' A failed match has no captures, so a count of zero means the pattern did not match.
        Dim matches As CaptureCollection = objRegex.Match(email).Captures
        Return (matches.Count <> 0)
    End Function


    ''' <summary>
    ''' Genera el código de instalación a partir de los datos de la
    ''' prueba de compra y la información del sistema
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GenerarCodigoDeInstalacion()

        Dim strCodigoDeInstalacion As String
        Dim strInfoJuntaEnCodigoDeInstalacion As String
        Dim strPasswordDeEncripcion As String
        Dim sd As Simple3Des
        Dim strInfoJuntaEncriptada As String

        Me.Cursor = Cursors.WaitCursor

        'Junta la información de la licencia y el sistema para generar el código de instalación
        strInfoJuntaEnCodigoDeInstalacion = "PRUEBACOM=" & Trim(txtPruebaDeCompra.Text) &
                                            "&CLIENT=" & Trim(txtUsuario.Text) &
                                            "&EMAIL=" & Trim(txtCorreo.Text) &
                                            "&APPNAME=" & ApplicationName() &
                                            "&APPVERSION=" & ApplicationVersion() &
                                            "&CPUID=" & CPUID() &
                                            "&HDSN=" & HDSerialNumber() &
                                            "&OSNAME=" & OperatingSystemName() &
                                            "&OSPLATFORM=" & OperatingSystemPlatform() &
                                            "&OSVERSION=" & OperatingSystemVersion()

        'Encripta la cadena para generar el código de instalación
        strPasswordDeEncripcion = EcryptionPassword()
        ' Keys are decrypted with this same secret in cmdRegistrar_Click, so the two must stay in
        ' step.
        sd = New Simple3Des(strPasswordDeEncripcion)
        strInfoJuntaEncriptada = sd.EncryptData(strInfoJuntaEnCodigoDeInstalacion)

        ' The ciphertext is shown as returned, with no further formatting.
        strCodigoDeInstalacion = strInfoJuntaEncriptada

        'Despliega el código de instalación generado
        txtCodigoDeInstalacion.Text = strCodigoDeInstalacion

        Me.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Every license field is copied onto the shared ModLicenciamiento.Licencia so the rest of the
    ''' application sees the new license; SerialKey holds the encrypted key text.
    ''' </summary>
    Private Sub AplicarCambiosLicencia(ByVal obLicencia As ClsLicencia)

        With ModLicenciamiento.Licencia
            .CpuID = obLicencia.CpuID
            .Cliente = obLicencia.Cliente
            .Email = obLicencia.Email
            .SerialKey = obLicencia.SerialKey
            .Software = obLicencia.Software
            .OS = obLicencia.OS
            .FechaActivacion = obLicencia.FechaActivacion
            .FechaTermino = obLicencia.FechaTermino
            .Hddsn = obLicencia.Hddsn
            .LicClas = obLicencia.LicClas
            .LicType = obLicencia.LicType
            .NoCompra = obLicencia.NoCompra
            .OsPlatform = obLicencia.OsPlatform
            .OsVersion = obLicencia.OsVersion
            .Status = obLicencia.Status
            .Ultfechauso = obLicencia.Ultfechauso
            .UsNumber = obLicencia.UsNumber
            .Version = obLicencia.Version
        End With


    End Sub

    Private Sub frmActivarAplicacion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The boxes are unlocked only when both values are empty; if just one was preset, both are
        ' copied in and one stays blank.
        If strUsuario = "" And strcorreo = "" Then

            txtUsuario.ReadOnly = False
            txtUsuario.TabStop = True

            txtCorreo.ReadOnly = False
            txtCorreo.TabStop = True

        Else

            txtUsuario.Text = strUsuario
            txtCorreo.Text = strcorreo

        End If

    End Sub


    Private Sub cmdGenerar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGenerar.Click

        ' Any of the three fields being blank blocks generation, even though the message mentions
        ' only the purchase proof.
        If Trim(txtPruebaDeCompra.Text) = "" Or Trim(txtUsuario.Text) = "" Or Trim(txtCorreo.Text) = "" Then

            MsgBox("Debe ingresar una Prueba de Compra", vbExclamation, "Aviso")

            Exit Sub

        End If
        'Genera el codigo de activación
        GenerarCodigoDeInstalacion()



    End Sub

    Private Sub cmdRegistrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegistrar.Click


        ' Rejects a key whose trimmed length equals the installation code's, for example the
        ' installation code pasted back into the key box.
        If Trim(txtCodigoDeInstalacion.Text).Length = Trim(txtLlaveDeActivacion.Text).Length Then

            MessageBox.Show("Licencia incorrecta", "Mensaje - Sistema", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Exit Sub

        End If

        Dim strSecret As String
        Dim s As Simple3Des

        strSecret = EcryptionPassword()
        s = New Simple3Des(strSecret)

        Try

            ' Decryption uses the untrimmed text, and a wrong or corrupt key raises the
            ' CryptographicException handled below.
            Dim DesEncriptado As String = s.DecryptData(Me.txtLlaveDeActivacion.Text)

            If DesEncriptado = "" Then

                MsgBox("Licencia sin formato correcto", vbExclamation, "Aviso")

                blnAplicacionActivada = False

                Exit Sub

            End If


            Dim objLicenciaActivacion As ClsLicencia

            objLicenciaActivacion = llenarLicenciaParaActivacion(DesEncriptado)

            ' The encrypted key as pasted, not the decrypted text, is what gets saved and stored
            ' on the license.
            objLicenciaActivacion.SerialKey = Me.txtLlaveDeActivacion.Text


            ' Pairs each current value with its counterpart from the decrypted license: CPU,
            ' purchase proof, customer, email, application name, disk serial and OS name, platform
            ' and version. The application version goes into the installation code but is not
            ' compared here.
            If LicenciaValida(CPUID(),
                        objLicenciaActivacion.CpuID,
                        Trim(txtPruebaDeCompra.Text),
                        objLicenciaActivacion.NoCompra,
                        Trim(txtUsuario.Text),
                        objLicenciaActivacion.Cliente,
                        Trim(txtCorreo.Text),
                        objLicenciaActivacion.Email,
                        ApplicationName(),
                        objLicenciaActivacion.Software,
                        HDSerialNumber(),
                        objLicenciaActivacion.Hddsn,
                        OperatingSystemName(),
                        objLicenciaActivacion.OS,
                        OperatingSystemPlatform(),
                        objLicenciaActivacion.OsPlatform,
                        OperatingSystemVersion(),
                        objLicenciaActivacion.OsVersion) = True Then


                'Actualiza los datos de la licencia
                Me.txtNombreDeProducto.Text = objLicenciaActivacion.Software
                Me.txtClaseDeLicencia.Text = objLicenciaActivacion.LicClas
                Me.txtPeriodoDeLicencia.Text = objLicenciaActivacion.LicType
                Me.txtNoDeUsuarios.Text = objLicenciaActivacion.UsNumber
                Me.dtpFechaIniLicencia.Value = objLicenciaActivacion.FechaActivacion
                Me.dtpFechaFinLicencia.Value = objLicenciaActivacion.FechaTermino

                'Guarda la licencia válida en el registro
                If guardarLicenciaValida(objLicenciaActivacion.SerialKey) Then

                    MessageBox.Show("Aplicacion activada con éxito")

                    ' If guardarLicenciaValida returns False, nothing is shown, the flag keeps its
                    ' value and the form stays open.
                    blnAplicacionActivada = True

                    'cargar  propiedades nuevo
                    AplicarCambiosLicencia(objLicenciaActivacion)

                    ' The form closes only after the flag and ModLicenciamiento.Licencia are set,
                    ' so the caller sees both once the form is gone.
                    Me.Close()

                End If

            Else

                MsgBox("Licencia Invalida")
                blnAplicacionActivada = False

            End If

        Catch ex As CryptographicException

            ' A decryption failure counts as an invalid key rather than an error.
            MsgBox("Licencia con formato incorrecto")
            blnAplicacionActivada = False

        End Try


    End Sub

    Private Sub cmdCopiarCodigoDeActivacion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopiarCodigoDeActivacion.Click

        txtCodigoDeInstalacion.SelectAll()

        ' In VB an empty string equals Nothing, so an empty box skips the copy and
        ' Clipboard.SetText never gets an empty string.
        If txtCodigoDeInstalacion.SelectedText <> Nothing Then

            Clipboard.SetText(txtCodigoDeInstalacion.SelectedText)

        End If

    End Sub

    Private Sub cmdPegarLlaveActivacion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPegarLlaveActivacion.Click


        ' Replaces the whole key text, and an empty or non-text clipboard leaves the box empty.
        txtLlaveDeActivacion.Text = Clipboard.GetText

    End Sub

    Private Sub txtCorreo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCorreo.Validating
        ' An empty field is allowed here; bad text is cleared and focus stays in the box because
        ' Cancel is set.
        If (txtCorreo.TextLength > 0) And (Not IsValidEmail(txtCorreo.Text)) Then

            MessageBox.Show("El correo ingresado no tiene el formato correcto", "Mensaje - Sistema", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            txtCorreo.Text = ""
            e.Cancel = True
        End If
    End Sub

    Private Sub txtUsuario_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUsuario.KeyDown

        ' Reset on every key so that one rejected key does not block later ones.
        blnEsCaracterPermitido = True

        If CaracterEsComillaSencilla(sender, e) Then
            blnEsCaracterPermitido = False
        End If


    End Sub

    Private Sub txtUsuario_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUsuario.KeyPress
        If blnEsCaracterPermitido = False Then
            ' KeyDown cannot stop a character from being typed; marking KeyPress handled keeps it
            ' out of the box.
            e.Handled = True
        End If
    End Sub

    Private Sub txtCorreo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCorreo.KeyDown
        ' Same KeyDown/KeyPress filtering as the user box, sharing the one flag.
        blnEsCaracterPermitido = True

        If CaracterEsComillaSencilla(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub txtCorreo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCorreo.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtPruebaDeCompra_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPruebaDeCompra.KeyDown
        ' Same filter for the purchase proof, whose trimmed text goes into the installation code
        ' and the license comparison.
        blnEsCaracterPermitido = True

        If CaracterEsComillaSencilla(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub txtPruebaDeCompra_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPruebaDeCompra.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

End Class
