Module modMain

    Private strLicenciaRegistrada As String = ""
    ''' <summary>
    ''' Shared connection created in Main from the configuration and handed to the activation,
    ''' version-update and backup objects.
    ''' </summary>
    Private objSql As clsConexionABaseDeDatos
    Private blnConexionABDExitosa As Boolean
    Private blnIntentarConexion As Boolean

    Dim fecUltFechaDeSistReg As Date
    Dim intDiasRestantesDeLicencia As Integer
    Dim formaSplashScreen As frmSplashScreen
    Dim formaConexion As frmConexion
    Dim formaLogin As frmLogin
    Dim formaAvisoVencimientoLicencia As frmAvisoImportante
    Dim strLeyenda1DeSpalshScreen As String = ""
    Dim strLeyenda2DeSpalshScreen As String = ""
    Dim strVersionAPP As String = ""
    Dim strVersionDeBaseDeDatos As String = ""

    Public Sub Main()

        Application.EnableVisualStyles()

        formaSplashScreen = New frmSplashScreen
        blnConexionABDExitosa = False
        blnIntentarConexion = True

        formaSplashScreen.Show()

        Try

            'Cargar Datos de Configuración para Conexión
            formaSplashScreen.lblInformacionDeRegistro.Text = "Iniciando Aplicación."
            formaSplashScreen.pbIniciandoApp.Value = 15

            'Establecer parámetros para la conexión con la Base de Datos del archivo de configuración
            Dim nuevaConfig As New ClsConfiguracionBDXML

            formaSplashScreen.lblInformacionDeRegistro2.Text = "Validando base de datos.."
            formaSplashScreen.pbIniciandoApp.Value = 35

            ' leerArchivoConfiguracion is called again on each pass, so the loop ends only when
            ' the file reads or when the dialog's blnIntentarConexion is False, which ends the
            ' application.
            Do While nuevaConfig.leerArchivoConfiguracion = False
                MessageBox.Show("Archivo no Encontrado, Se abrirá la ventana de conexión para especificar origen de datos", "Syvenia - Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                formaSplashScreen.Hide()
                formaConexion = New frmConexion()
                formaConexion.ShowDialog()

                If formaConexion.blnIntentarConexion = False Then
                    MessageBox.Show("No se estableció la configuración, la aplicación no iniciara", "Syvenia - Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Loop

            'Establecer parámetros para la conexión con la Base de Datos del archivo de configuración
            objSql = New clsConexionABaseDeDatos(nuevaConfig.Host, nuevaConfig.Port, nuevaConfig.DataBase, nuevaConfig.User, nuevaConfig.Password)

            'Intentar conectarse con la Base de Datos
            Do While objSql.ConectarBD = False
                ' Each failed ConectarBD lands here. The dialog's settings replace nuevaConfig and
                ' are applied to the same objSql before the loop tries ConectarBD again.
                MessageBox.Show("Los datos de conexión no son correctos, Se abrirá la ventana de conexión para especificar origen de datos", "Syvenia - Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                formaSplashScreen.Hide()
                formaConexion = New frmConexion()
                formaConexion.ShowDialog()

                If formaConexion.blnIntentarConexion = False Then
                    MessageBox.Show("No se estableció la configuración correcta, la aplicación no iniciara", "Syvenia - Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                Else
                    ' Establecer los datos de conexion tomados del Formulario de conexión
                    nuevaConfig = formaConexion.NuevoArchivoConfg
                    ' The dialog's configuration is read before its Host, Port and other
                    ' properties are used.
                    nuevaConfig.leerArchivoConfiguracion()
                    objSql.EstableceParametrosConexion(nuevaConfig.Host, nuevaConfig.Port, nuevaConfig.DataBase, nuevaConfig.User, nuevaConfig.Password)
                End If

            Loop

            ' Closes the test connection opened by the last successful ConectarBD; later calls
            ' open their own.
            objSql.CerrarBD()

            formaSplashScreen.Show()
            formaSplashScreen.pbIniciandoApp.Value = 35
            formaSplashScreen.lblInformacionDeRegistro2.Text = "Validando Licencia.."

            If Trim(objSql.getServidor) = "localhost" Or Trim(objSql.getServidor) = "127.0.0.1" Then

                If ActivarAplicacion() = False Then
                    Exit Sub
                End If

            Else

                If Not ModLicenciamiento.ValidarExistenciaDeLicenciaCliente Then
                    formaSplashScreen.Hide()
                    MessageBox.Show("La version cliente de la aplicacion CarService Manager no encontro una licencia Activa", "Mensaje - CSM", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                Else
                    ModLicenciamiento.llenarDatosLicencia()
                End If

            End If

            formaSplashScreen.pbIniciandoApp.Value = 85
            formaSplashScreen.lblInformacionDeRegistro2.Text = "Validando Vigencia de Licencia.."

            ' Validar la última fecha de actualización de la Tabla DatosEmpresa y verificar con la fecha de Término de Licencia
            If ModLicenciamiento.UltimaFechaDeSistemaRegistrada() >= ModLicenciamiento.Licencia.FechaTermino Then

                formaSplashScreen.Hide()

                formaAvisoVencimientoLicencia = New frmAvisoImportante
                formaAvisoVencimientoLicencia.lblMensaje01.Text = "La licencia de uso de CarService Manager ha expirado"
                formaAvisoVencimientoLicencia.lblMensaje02.Text = "Fecha de expiración de licencia: " + ModLicenciamiento.Licencia.FechaTermino.ToShortDateString
                formaAvisoVencimientoLicencia.cmdRenovarLicencia.Visible = True
                formaAvisoVencimientoLicencia.cmdReactivarLicencia.Visible = True
                formaAvisoVencimientoLicencia.ShowDialog()

                Exit Sub

            Else
                ' Only a license still in force reaches these two updates, which run before the
                ' version check.
                ModLicenciamiento.actualizarRegistroKeyServidor()
                ModLicenciamiento.actulizarFechaUso()
            End If

            formaSplashScreen.pbIniciandoApp.Value = 90
            formaSplashScreen.lblInformacionDeRegistro2.Text = "Validando Version.."

            ' Obtener el número de versión de DatosEmpresa()
            strVersionDeBaseDeDatos = VersionDeBaseDeDatos()

            ' Obtener el número de versión de la Aplicación
            strVersionAPP = My.Application.Info.Version.Major.ToString + "." + My.Application.Info.Version.Minor.ToString

            ' Only Major and Minor are compared, as trimmed strings. Version 3.2.5 gives "3.2" and
            ' matches a database value of "3.2", but would not match "3.20".
            If Trim(strVersionAPP) <> Trim(strVersionDeBaseDeDatos) Then

                ' Any mismatch, in either direction, updates the database on the server
                ' application and stops start-up on a client.
                If ValidarAplicacionServidor() Then ' Si es la aplicación Servidor
                    ActualizarVersionBD()
                Else
                    MsgBox("La version de la aplicacion (Ver. " + Trim(strVersionAPP) + ") es superior a la versión Instalada de la base de datos (Ver." + Trim(strVersionDeBaseDeDatos) + "), Favor de ejecutar CarService Manager en el servidor para Actualizar", MsgBoxStyle.Exclamation, "Aviso")
                    Exit Sub
                End If

            End If

            formaSplashScreen.pbIniciandoApp.Value = 100
            formaSplashScreen.lblInformacionDeRegistro2.Text = "Cargando.."
            formaSplashScreen.Close()

            '' Mostrar forma de Login
            formaLogin = New frmLogin
            formaLogin.ShowDialog()

            ' Start-up ends unless the login form reports both an existing user and a correct
            ' password.
            If formaLogin.blnExisteUsuario = False Or formaLogin.blnPasswordCorrecto = False Then
                Exit Sub
            End If

            ' Application.Run blocks until the main window closes, so every step after it runs at
            ' shutdown, not at start-up.
            Application.Run(New frmMarcoDeTrabajo)

            ' Mostrar Ventana de aviso si la licencia esta a punto de ser renovada (Licencia por vencer)

            EstablecerDatosAvisoTerminoDeLicencia()

            ' Realizar Respaldos automáticos
            RealizarRespaldos()

            ' Desconectarse de la Base de Datos
            objSql.CerrarBD()
            objSql = Nothing

        Catch ex As Exception
            ' Any exception not handled inside the called routines ends up here and ends Main, so
            ' the application closes after the message.
            MessageBox.Show("Error " + ex.Message, "Mensaje - CarService Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Handles the database-host path. With no license record, it runs the trial registration form
    ''' and, if that form's data are correct, the activation form prefilled with the user and
    ''' e-mail. With a record but no SerialKey, it goes straight to activation. With a key, it
    ''' checks the license status and compares this machine with the stored license. Returns True
    ''' only after a completed activation or a matching license.
    ''' </summary>
    Private Function ActivarAplicacion() As Boolean

        Try

            If ModLicenciamiento.existeRegistroLicencia = 0 Then
                formaSplashScreen.Hide()
                Dim fActivacion As New frmPeriodoPrueba(objSql)
                fActivacion.ShowDialog()

                If fActivacion.getDatosCorrectos Then
                    Dim forma As New frmActivarAplicacion

                    forma.setUsuario(fActivacion.getUsuario)
                    forma.setCorreo(fActivacion.getCorreo)
                    forma.ShowDialog()

                    Return forma.getAplicacionActivada
                Else
                    Return False
                End If
            Else
                'funcion para llenar la licencia 
                ModLicenciamiento.llenarDatosLicencia()

                If ModLicenciamiento.Licencia.SerialKey = "" Then
                    Dim forma As New frmActivarAplicacion
                    forma.ShowDialog()

                    Return forma.getAplicacionActivada
                Else
                    ModLicenciamiento.validarStatusLicenciaActiva()

                    ' Each current machine value (CPU ID, application name, disk serial, OS name,
                    ' platform and version) is passed next to its stored license counterpart;
                    ' three pairs are passed as empty strings.
                    If ModLicenciamiento.LicenciaValida(CPUID(), ModLicenciamiento.Licencia.CpuID, "", "", "", "", "", "",
                    ApplicationName(), ModLicenciamiento.Licencia.Software, HDSerialNumber(), ModLicenciamiento.Licencia.Hddsn,
                    OperatingSystemName(), ModLicenciamiento.Licencia.OS, OperatingSystemPlatform(), ModLicenciamiento.Licencia.OsPlatform,
                    OperatingSystemVersion(), ModLicenciamiento.Licencia.OsVersion) Then

                        ' On a match, the licensed user count is published and the splash is shown
                        ' again, since an earlier dialog may have hidden it. The encrypted date is
                        ' recorded before returning True.
                        intNumUsuariosPermitidos = ModLicenciamiento.Licencia.UsNumber
                        formaSplashScreen.pbIniciandoApp.Value = 75
                        formaSplashScreen.lblInformacionDeRegistro2.Text = "Licencia validada.."
                        formaSplashScreen.Show()
                        ModLicenciamiento.IngresarFechaEncriptada()
                        Return True

                    Else
                        ' A mismatch falls through to the final Return False.
                        MsgBox("La Llave registrada es incorrecta")
                    End If
                End If
            End If

        Catch ex As System.Security.Cryptography.CryptographicException
            ' Only decryption failures are caught here; other exceptions propagate to Main's
            ' handler.
            MsgBox("The data could not be decrypted with the password.")
        End Try

        Return False

    End Function

    Private Sub EstablecerDatosAvisoTerminoDeLicencia()

        fecUltFechaDeSistReg = ModLicenciamiento.UltimaFechaDeSistemaRegistrada
        ' Days truncates partial days: 15.9 days left gives 15 and shows the warning, while 16.2
        ' gives 16 and does not.
        intDiasRestantesDeLicencia = ModLicenciamiento.Licencia.FechaTermino.Subtract(fecUltFechaDeSistReg).Days

        If intDiasRestantesDeLicencia <= 15 Then

            formaAvisoVencimientoLicencia = New frmAvisoImportante
            formaAvisoVencimientoLicencia.lblMensaje01.Text = "La licencia de uso de CarService Manager exipirará en " + Str(intDiasRestantesDeLicencia) + " días"
            formaAvisoVencimientoLicencia.lblMensaje02.Text = "Fecha de expiración de licencia: " + ModLicenciamiento.Licencia.FechaTermino.ToShortDateString
            formaAvisoVencimientoLicencia.cmdRenovarLicencia.Visible = True
            ' Unlike the expired notice in Main, only renewal is offered here.
            formaAvisoVencimientoLicencia.cmdReactivarLicencia.Visible = False
            formaAvisoVencimientoLicencia.ShowDialog()
            formaAvisoVencimientoLicencia.Dispose()

        End If


    End Sub

    Private Sub ActualizarVersionBD()

        Cursor.Current = Cursors.WaitCursor

        ' Mostrar mensaje de Actualizando la Versión
        MsgBox("La version de la aplicacion (Ver. " + Trim(strVersionAPP) + ") es superior a la versión Instalada de la base de datos (Ver." + Trim(strVersionDeBaseDeDatos) + "), se procedera a hacer los movimientos de actualizacion", MsgBoxStyle.Exclamation, "Aviso")

        ' Realizar la Operación de Actualización de la Aplicación
        Dim ActualizarBD As New clsActualizadorVersiones(objSql)
        ' The update script runs on the shared objSql connection. Errors are not caught here and
        ' reach Main's handler.
        ActualizarBD.ImportarScriptActualización()

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Backups run only on the server application. The path from clsExportar must be non-empty, and
    ''' RutaDerespaldo() must pass RutaDeRespaldoValida, before the progress form runs the backup.
    ''' Otherwise one of the two messages says which setting is missing or invalid.
    ''' </summary>
    Private Sub RealizarRespaldos()

        Dim bd As New clsExportar(objSql)

        If ValidarAplicacionServidor() Then
            If bd.ObtenerRutaRespaldo <> "" Then
                If RutaDeRespaldoValida(RutaDerespaldo()) Then
                    Dim forma As New frmBarraRespaldos(bd)
                    Cursor.Current = Cursors.WaitCursor
                    forma.ShowDialog()
                    Cursor.Current = Cursors.Default

                    bd = Nothing
                    ' Leaving here after the backup skips the invalid-path message below.
                    Exit Sub

                End If
                MsgBox("La ruta que se ha configurado para la generación de respaldos automáticos no es válida, ir a menú Herramientas/Opciones de Configuración/Respldos de Bases de Datos y configurar una ruta válida", MsgBoxStyle.Exclamation)
                Exit Sub

            End If
            MsgBox("No se ha configurado una ruta para la generación de respaldos automáticos de la Base de Datos, para activarlos, ir a menú Herramientas/Opciones de Configuración/Respldos de Bases de Datos y configurar una ruta valida.", MsgBoxStyle.Exclamation)

        End If
    End Sub

End Module
