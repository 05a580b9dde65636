Imports System.IO
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Start, licence, login and the end of the session: modMain.Main as the program runs it, the licence
''' rules of ModLicenciamiento, the concurrent-user register, backups and recovery, about. Licence rows
''' are written as the program's own trial writes them (generarPeriodoPrueba), with the dates moved.
''' </summary>
Public Class InicioTests

    ''' <summary>
    ''' The Licencia row of ModLicenciamiento.generarPeriodoPrueba, beginning and ending the given days
    ''' from today, for this machine unless another CPU id is given; then a new start reads it.
    ''' </summary>
    Private Shared Sub GuardarLicenciaDePrueba(diasInicio As Integer, diasFin As Integer, Optional strCpu As String = Nothing)
        ' The licence text is &-separated key=value pairs with dd/MM/yyyy dates. CPUID defaults to
        ' this machine, so passing strCpu gives a licence for another machine.
        Dim texto = "PRUEBACOM=PRBCSM&CLIENT=Taller&EMAIL=taller@prueba.com&APPNAME=" & ApplicationName() & "&APPVERSION=" & ApplicationVersion() &
            "&CPUID=" & If(strCpu, CPUID()) & "&HDSN=" & HDSerialNumber() & "&OSNAME=" & OperatingSystemName() & "&OSPLATFORM=" & OperatingSystemPlatform() &
            "&OSVERSION=" & OperatingSystemVersion() & "&LICENCECLASS=Para Evaluacion 30 dias&LICENCETYPE=Un Equipo&USERSNUM=1" &
            "&BEGINDATE=" & Today.AddDays(diasInicio).ToString("dd/MM/yyyy") & "&ENDDATE=" & Today.AddDays(diasFin).ToString("dd/MM/yyyy")
        ' The key and the date are encrypted with the same password the program uses to read them
        ' back.
        Dim cifrado As New Simple3Des(EcryptionPassword())
        ' Cleared first so only the new licence row remains.
        Ejecutar("Delete From Licencia")
        ' The stored procedure receives the encrypted licence and today's date, encrypted as well.
        Ejecutar("Call GenerarPeriodoPrueba(@Key, @Date)", New MySqlParameter("@Key", cifrado.EncryptData(texto)), New MySqlParameter("@Date", cifrado.EncryptData(Today.ToString("dd/MM/yyyy"))))
        ' Without this step the program would keep using the licence it had already read.
        NuevoInicio()
    End Sub

    Private Shared Function Dato(strSql As String) As String
        ' Opens its own connection from the test settings, so a query runs even after another step
        ' has closed the shared one.
        Dim objSql As New clsConexionABaseDeDatos(Servidor, Puerto, Base, Usuario, Clave)
        objSql.ConectarBD()
        ' The value comes back as a string, so counts are compared with "0" and "1".
        Dato = objSql.ConsultarUnDato(strSql)
        objSql.CerrarBD()
    End Function

    Private Shared Sub Ejecutar(strSql As String, ParamArray parametros() As MySqlParameter)
        Dim objSql As New clsConexionABaseDeDatos(Servidor, Puerto, Base, Usuario, Clave)
        objSql.ConectarBD()
        ' The ParamArray becomes a list; a call without parameters passes an empty one.
        objSql.AgregarModifElimDatos(strSql, parametros.ToList)
        objSql.CerrarBD()
    End Sub

    ''' <summary>
    ''' ModLicenciamiento decrypts the stored licence once, when the program starts; this reads it
    ''' again as the next start of the program would.
    ''' </summary>
    Private Shared Sub NuevoInicio()
        ' Reflection overwrites the cached private field with a fresh read of the stored licence.
        ' If the field were renamed, GetField would return Nothing and this line would throw a
        ' NullReferenceException.
        GetType(ModLicenciamiento).GetField("strLicenciaDesencriptada", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, ObtenerLicenciaGuardadaDesencriptada())
    End Sub

    ''' <summary>
    ''' Runs accion answering its windows as a user would, from a timer on the UI thread: each message
    ''' box is accepted, the notice closed, the login cancelled, the main window, trial and activation
    ''' forms closed, unless atender takes the form (returns True); forms open before are left alone.
    ''' Returns what was seen: the text of each message box and notice, the name of each other form.
    ''' </summary>
    Private Shared Function Responder(accion As Action, Optional atender As Func(Of Form, Boolean) = Nothing) As List(Of String)
        Dim vistos As New List(Of String)
        ' Seeded with the forms already open so they are never answered. HashSet.Add returns False
        ' for a form seen before, so each form is handled once.
        Dim atendidas As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form))
        ' Message boxes are recognised by this nested form type, and their text is read from its
        ' private msgbox_text field.
        Dim caja = GetType(MessageBox).Assembly.GetType("System.Windows.Forms.MessageBox+MessageBoxForm")
        ' A Windows Forms timer ticks only while a message loop runs on this thread, such as the
        ' modal loops the action opens.
        Dim reloj As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler reloj.Tick,
            Sub()
                ' ToList takes a snapshot, because answering a form can open or close others
                ' during the loop.
                For Each forma In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible AndAlso atendidas.Add(f)).ToList
                    If caja.IsInstanceOfType(forma) Then
                        vistos.Add(CStr(caja.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(forma)))
                        ' Setting DialogResult closes the modal box with OK.
                        forma.DialogResult = DialogResult.OK
                        Continue For
                    End If
                    ' Other forms are recorded by Name, which is why tests look for "frmLogin".
                    vistos.Add(If(TypeOf forma Is frmAvisoImportante, DirectCast(forma, frmAvisoImportante).lblMensaje01.Text, forma.Name))
                    ' Acting later lets this tick end, so the next one answers any box the action opens.
                    forma.BeginInvoke(Sub()
                                          Try
                                              ' When atender returns True it has dealt with the
                                              ' form, and the defaults below are skipped.
                                              If atender IsNot Nothing AndAlso atender(forma) Then Exit Sub
                                          Catch ex As Exception
                                              ' An exception thrown by atender is recorded in the
                                              ' returned list, not raised inside the message loop.
                                              vistos.Add(ex.ToString)
                                          End Try
                                          ' The login is cancelled and the other known windows are
                                          ' closed. Any other form is left for atender.
                                          If TypeOf forma Is frmLogin Then
                                              DirectCast(forma, frmLogin).cmdCancelar.PerformClick()
                                          ElseIf TypeOf forma Is frmMarcoDeTrabajo OrElse TypeOf forma Is frmAvisoImportante OrElse TypeOf forma Is frmPeriodoPrueba OrElse TypeOf forma Is frmActivarAplicacion Then
                                              forma.Close()
                                          End If
                                      End Sub)
                Next
            End Sub
        ' Started before the action, because the action blocks in modal loops that the ticks must
        ' answer.
        reloj.Start()
        Try
            accion()
        Finally
            ' Disposed in Finally, so the timer stops even when the action throws.
            reloj.Dispose()
        End Try
        Return vistos
    End Function

    ''' <summary>
    ''' One start of the program (modMain.Main) on the test database, with the UI thread's context the
    ''' program has. The forms Main leaves open (the splash screen) close as they would at its exit.
    ''' </summary>
    Private Shared Function Iniciar(Optional atender As Func(Of Form, Boolean) = Nothing) As List(Of String)
        Dim contexto = SynchronizationContext.Current
        ' Main runs with a WindowsFormsSynchronizationContext installed for the UI thread.
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
        Try
            Return Responder(AddressOf modMain.Main, atender)
        Finally
            ' ToList, because disposing a form removes it from OpenForms.
            For Each forma In Application.OpenForms.Cast(Of Form).ToList
                forma.Dispose()
            Next
            ' Restores the context the test runner had.
            SynchronizationContext.SetSynchronizationContext(contexto)
        End Try
    End Function

    ''' <summary>Logs in as ADMIN, first with a wrong password.</summary>
    Private Shared Function EntrarComoAdmin(forma As Form) As Boolean
        Dim login = TryCast(forma, frmLogin)
        ' Any form other than the login returns False, so Responder applies its defaults.
        If login Is Nothing Then Return False
        login.txtUsuario.Text = "ADMIN"
        login.txtPassword.Text = "mala"
        ' The wrong password comes first, producing the message the session test expects.
        login.cmdAceptar.PerformClick()
        login.txtPassword.Text = "admin"
        login.cmdAceptar.PerformClick()
        ' True, so Responder does not cancel the login afterwards.
        Return True
    End Function

    Private Shared Function CarpetaNueva() As String
        ' The "N" format gives 32 hex digits without dashes, so each call gets a new folder.
        Dim strRuta = Path.Combine(Path.GetTempPath(), "csm_inicio_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(strRuta)
        Return strRuta
    End Function

    Private Shared Sub GuardarOpciones(strNombre As String, strRutaRespaldo As String)
        ' Read, changed and written back, so the other options keep their values.
        Dim opciones = modOpciones.ObtenerDatosDeOpciones()
        opciones.Nombre = strNombre
        opciones.RutaRespaldo = strRutaRespaldo
        modOpciones.ActualizarOpciones(opciones)
    End Sub

    <Fact>
    Public Sub PrimerInicioDaPeriodoDePruebaYLaActivacionRechazaUnaLlaveInventada()
        Conexion()
        ' With no licence row and the cache cleared, the start takes the first-run path.
        Ejecutar("Delete From Licencia")
        NuevoInicio()
        Dim strCodigo = ""
        Dim vistos = Iniciar(Function(forma)
                                 If TypeOf forma Is frmPeriodoPrueba Then
                                     With DirectCast(forma, frmPeriodoPrueba)
                                         .txtUsuario.Text = "Taller Nuevo"
                                         ' This address has no @, so the first accept must be
                                         ' refused with the format message.
                                         .txtCorreo.Text = "sin arroba"
                                         .cmdAceptar.PerformClick()
                                         .txtCorreo.Text = "taller@nuevo.com"
                                         .cmdAceptar.PerformClick()
                                     End With
                                 ElseIf TypeOf forma Is frmActivarAplicacion Then
                                     With DirectCast(forma, frmActivarAplicacion)
                                         .txtPruebaDeCompra.Text = "PC-1"
                                         ' Generates the installation code from the purchase proof
                                         ' and this machine's data.
                                         .cmdGenerar.PerformClick()
                                         strCodigo = .txtCodigoDeInstalacion.Text
                                         ' A made-up key is refused as badly formed.
                                         .txtLlaveDeActivacion.Text = "ABCD-1234-EFGH-5678"
                                         .cmdRegistrar.PerformClick()
                                         .Close()
                                     End With
                                 Else
                                     ' Other forms, the main window among them, get Responder's
                                     ' default handling.
                                     Return False
                                 End If
                                 Return True
                             End Function)
        Assert.Contains("El correo ingresado no tiene el formato correcto", vistos)
        Assert.Contains("Licencia con formato incorrecto", vistos)
        Assert.DoesNotContain("frmLogin", vistos)
        ' The trial form wrote exactly one licence row.
        Assert.Equal(1, existeRegistroLicencia())
        ' The installation code carries this machine's data for the activation key.
        Dim strDatos = New Simple3Des(EcryptionPassword()).DecryptData(strCodigo)
        Assert.Contains("CLIENT=Taller Nuevo&EMAIL=taller@nuevo.com", strDatos)
        Assert.Contains("&CPUID=" & CPUID() & "&HDSN=" & HDSerialNumber(), strDatos)

        ' The next start passes on the trial licence and reaches the login.
        NuevoInicio()
        ' The next start reaches the login.
        Assert.Contains("frmLogin", Iniciar())
    End Sub

    <Fact>
    Public Sub LicenciaVencidaODeOtroEquipoDetieneElInicio()
        Conexion()
        ' The licence ended 10 days ago.
        GuardarLicenciaDePrueba(-40, -10)
        Dim vistos = Iniciar()
        Assert.Contains("La licencia de uso de CarService Manager ha expirado", vistos)
        Assert.DoesNotContain("frmLogin", vistos)

        ' The dates are current but the CPU id is not this machine's, so the key check fails.
        GuardarLicenciaDePrueba(0, 30, "OTROCPU0001")
        vistos = Iniciar()
        Assert.Contains("La Llave registrada es incorrecta", vistos)
        Assert.DoesNotContain("frmLogin", vistos)
    End Sub

    <Fact>
    Public Sub SesionConAvisoDeVencimientoYRespaldoEnLaCarpetaDeOpciones()
        Conexion()
        ' Started 20 days ago and ending in 10, which produces the expiry notice checked below.
        GuardarLicenciaDePrueba(-20, 10)
        Dim strCarpeta = CarpetaNueva()
        GuardarOpciones("Taller Inicio", strCarpeta)
        ' Cleared so ADMIN is not refused by the user limit.
        Ejecutar("Delete From UsuariosConcurrentes")
        Dim enSesion As String() = {}
        Dim vistos = Iniciar(Function(forma)
                                 Dim marco = TryCast(forma, frmMarcoDeTrabajo)
                                 ' Any form other than the main window goes to EntrarComoAdmin,
                                 ' which handles only the login.
                                 If marco Is Nothing Then Return EntrarComoAdmin(forma)
                                 marco.cmdOrdenesDeServicio.PerformClick()
                                 ' Snapshot taken while the session is open: the title carries the
                                 ' options name, status item 2 the user, and the register one
                                 ' entry for ADMIN.
                                 enSesion = {marco.Text, marco.stsStatusBar.Items(2).Text, marco.lblEncabezadoModuloActivo.Text, Dato("Select Count(*) as Dato From UsuariosConcurrentes Where UsuarioID = 'ADMIN'")}
                                 ' Closing brings up the exit question, which Responder answers;
                                 ' the session entry is removed.
                                 marco.Close()
                                 Return True
                             End Function)
        Assert.Contains("La contraseña es incorrecta", vistos)
        Assert.Equal({"CarService Manager - Taller Inicio", "Usuario: ADMIN", "Ordenes de Servicio", "1"}, enSesion)
        Assert.Contains("¿Desea salir de CarService Manager?", vistos)
        Assert.Contains("La licencia de uso de CarService Manager exipirará en  10 días", vistos)
        Assert.Equal("0", Dato("Select Count(*) as Dato From UsuariosConcurrentes Where UsuarioID = 'ADMIN'"))
        ' The backup name is the day, month and four-digit year with no separators, placed in the
        ' options folder.
        Dim strRespaldo = Path.Combine(strCarpeta, "RespaldoCSM_" & Today.ToString("ddMMyyyy") & ".sql")
        Assert.Contains("CREATE DATABASE /*!32312 IF NOT EXISTS*/ `" & Base & "`", File.ReadAllText(strRespaldo))
        ' Removes the temporary folder and the backup inside it.
        Directory.Delete(strCarpeta, True)
    End Sub

    <Fact>
    Public Sub SinRutaOConRutaInvalidaNoHayRespaldoYSeAvisa()
        Conexion()
        GuardarLicenciaDePrueba(0, 30)
        Ejecutar("Delete From UsuariosConcurrentes")
        GuardarOpciones("Taller Inicio", "")
        ' An empty path gives the not-configured notice.
        Assert.Contains("No se ha configurado una ruta para la generación de respaldos automáticos de la Base de Datos, para activarlos, ir a menú Herramientas/Opciones de Configuración/Respldos de Bases de Datos y configurar una ruta valida.", Iniciar(AddressOf EntrarComoAdmin))
        ' This folder is never created, so the path is invalid and gives the second notice.
        GuardarOpciones("Taller Inicio", Path.Combine(Path.GetTempPath(), "csm_inicio_no_existe"))
        Assert.Contains("La ruta que se ha configurado para la generación de respaldos automáticos no es válida, ir a menú Herramientas/Opciones de Configuración/Respldos de Bases de Datos y configurar una ruta válida", Iniciar(AddressOf EntrarComoAdmin))
    End Sub

    <Fact>
    Public Sub BaseDeDatosAnteriorSeActualizaEnElServidor()
        Conexion()
        GuardarLicenciaDePrueba(0, 30)
        ' Sets the database version to 1.0 while the program is 1.1.
        Call New clsActualizadorVersiones(Conexion()).ActualizarVersionMySQL("1.0")
        Dim vistos = Iniciar()
        ' On this host the start updates the database itself and then reaches the login.
        Assert.Contains("La version de la aplicacion (Ver. 1.1) es superior a la versión Instalada de la base de datos (Ver.1.0), se procedera a hacer los movimientos de actualizacion", vistos)
        Assert.Contains("frmLogin", vistos)
        Assert.Equal("1.1", VersionDeBaseDeDatos())
    End Sub

    ''' <summary>
    ''' Any host other than "localhost" or "127.0.0.1" is a client install; "LOCALHOST" reaches the
    ''' same server.
    ''' </summary>
    <Fact>
    Public Sub ClienteNecesitaLicenciaGuardadaYBaseDeDatosAlDia()
        Conexion()
        Dim actualizador As New clsActualizadorVersiones(Conexion())
        Try
            Ejecutar("Delete From Licencia")
            NuevoInicio()
            Call New ClsConfiguracionBDXML().crearArchivoConfguracionXML("LOCALHOST", Puerto, Base, Usuario, Clave)
            Dim vistos = Iniciar()
            ' A client with no stored licence stops before the login.
            Assert.Contains("La version cliente de la aplicacion CarService Manager no encontro una licencia Activa", vistos)
            Assert.DoesNotContain("frmLogin", vistos)

            GuardarLicenciaDePrueba(0, 30)
            ' A client facing an older database stops and leaves the version unchanged.
            actualizador.ActualizarVersionMySQL("1.0")
            vistos = Iniciar()
            Assert.Contains("La version de la aplicacion (Ver. 1.1) es superior a la versión Instalada de la base de datos (Ver.1.0), Favor de ejecutar CarService Manager en el servidor para Actualizar", vistos)
            Assert.DoesNotContain("frmLogin", vistos)
            Assert.Equal("1.0", VersionDeBaseDeDatos())

            ' With the version current, the client reaches the login.
            actualizador.ActualizarVersionMySQL("1.1")
            Assert.Contains("frmLogin", Iniciar())
        Finally
            Conexion()
            ' Runs even on failure, so later tests find version 1.1.
            actualizador.ActualizarVersionMySQL("1.1")
        End Try
    End Sub

    <Fact>
    Public Sub LimiteDeUsuariosDeLaLicenciaYRegistroDelTemporizador()
        Conexion()
        GuardarLicenciaDePrueba(0, 30)
        ' Loads the stored licence, which allows one user.
        llenarDatosLicencia()
        Ejecutar("Delete From UsuariosConcurrentes")
        ' A new user id from the time of day, so reruns don't collide.
        Dim strOtro = "U" & Now.ToString("HHmmssfff")
        AgregarUsuario(New clsUsuario With {.UsuarioID = strOtro, .Nombre = "Otro", .Password = "otro"})
        ' A first entry for ADMIN is accepted, and a second call for ADMIN is refused.
        Assert.True(IngresaRegistroUsuarioConcurrenteValido("ADMIN", 1))
        Assert.False(IngresaRegistroUsuarioConcurrenteValido("ADMIN", 2))

        ' The trial licence allows one user: a second one can't log in.
        Dim login As New frmLogin
        login.Show()
        login.txtUsuario.Text = strOtro
        login.txtPassword.Text = "otro"
        ' ADMIN already fills the one place the licence allows, so this user is refused and the
        ' login stays open.
        Assert.Contains("Ya se alcanzo el límite de usuarios permitidos por la licencia ó ya existe una sesión activa con este usuario", Responder(AddressOf login.cmdAceptar.PerformClick))
        Assert.True(login.Visible)
        login.cmdCancelar.PerformClick()
        Assert.True(IngresaRegistroUsuarioConcurrenteValido(strOtro, 2))

        ' The main window's timer writes the session's entry again; closing the window removes it.
        EliminarRegistroUsuariosConcurrentes(strOtro)
        strUsuarioDeSesion = "ADMIN"
        Dim marco As New frmMarcoDeTrabajo
        marco.Show()
        ' Removed after Show, so only the timer can write the entry again.
        EliminarRegistroUsuariosConcurrentes("ADMIN")
        ' 100 ms makes the wait short; the loop gives up after 10 seconds.
        marco.tm_Seguimiento.Interval = 100
        Dim limite = Now.AddSeconds(10)
        Do While Dato("Select Count(*) as Dato From UsuariosConcurrentes Where UsuarioID = 'ADMIN'") = "0" AndAlso Now < limite
            ' DoEvents pumps messages so the Forms timer can tick; Sleep keeps the loop from
            ' spinning.
            Application.DoEvents()
            Thread.Sleep(50)
        Loop
        Assert.Equal("1", Dato("Select Count(*) as Dato From UsuariosConcurrentes Where UsuarioID = 'ADMIN'"))
        ' Closing through Responder answers the exit question.
        Responder(AddressOf marco.Close)
        Assert.Equal("0", Dato("Select Count(*) as Dato From UsuariosConcurrentes Where UsuarioID = 'ADMIN'"))
        BorrarUsuario(strOtro)
    End Sub

    <Fact>
    Public Sub RespaldoYRecuperacionDevuelvenUnCliente()
        Conexion()
        Dim strCarpeta = CarpetaNueva()
        GuardarOpciones("Taller Inicio", strCarpeta)
        ' A unique client id, so the restore can be checked by that client alone.
        Dim strCliente = "R" & Now.ToString("HHmmssfff")
        AgregarCliente(New clsCliente With {.ClienteID = strCliente, .Nombre = "Cliente Respaldado", .Status = "A"})

        ' The backup after a session (modMain.RealizarRespaldos) ...
        Call New frmBarraRespaldos(New clsExportar(Conexion())).ShowDialog()
        Dim strRespaldo = Path.Combine(strCarpeta, "RespaldoCSM_" & Today.ToString("ddMMyyyy") & ".sql")
        Assert.True(File.Exists(strRespaldo))
        ' Deleted, so only the restore can bring it back.
        BorrarCliente(strCliente)
        Assert.False(ExisteCLiente(strCliente))

        ' ... recovered from Herramientas / Recuperación de Base de Datos, choosing the file.
        strUsuarioDeSesion = "ADMIN"
        Dim forma As New frmExportarImportarBD
        forma.Show()
        Dim elegir = Sub(strArchivo As String) Responder(AddressOf forma.btnRuta.PerformClick,
                  Function(dialogo)
                      ' Collects every nested control breadth first: the list grows as children
                      ' are appended, and the index walks it until the end or 1000 steps.
                      Dim controles = dialogo.Controls.Cast(Of Control).ToList
                      For i = 0 To 1000
                          If i >= controles.Count Then Exit For
                          controles.AddRange(controles(i).Controls.Cast(Of Control))
                      Next
                      ' The first editable combo box is taken as the file-name box.
                      controles.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = strArchivo
                      ' The dialog's accept button confirms the chosen file.
                      DirectCast(dialogo.AcceptButton, Button).PerformClick()
                      Return True
                  End Function)
        elegir(strRespaldo)
        Assert.Equal(strRespaldo, forma.txtRutaArchivo.Text)
        ' A file this program wrote restores the deleted client.
        Assert.Contains("Proceso Finalizado", Responder(AddressOf forma.cmdRecuperarRespaldoSelecc.PerformClick))
        Assert.Equal("Cliente Respaldado", fnObtenerNombreCliente(strCliente))

        ' A file that is not SQL is reported as an error, not as finished.
        Dim strNoEsSql = Path.Combine(strCarpeta, "NoEsSQL.sql")
        ' A .sql file whose content is not valid SQL.
        File.WriteAllText(strNoEsSql, "ESTO NO ES SQL;")
        elegir(strNoEsSql)
        ' Single requires exactly one message, and it must start with "Error".
        Assert.StartsWith("Error", Responder(AddressOf forma.cmdRecuperarRespaldoSelecc.PerformClick).Single)
        forma.Dispose()
        BorrarCliente(strCliente)
        Directory.Delete(strCarpeta, True)
    End Sub

    <Fact>
    Public Sub AcercaDeMuestraLaLicenciaYLaVersion()
        Conexion()
        ' Started 5 days ago and ending in 25; the dates below must show the same.
        GuardarLicenciaDePrueba(-5, 25)
        llenarDatosLicencia()
        Dim forma As New frmAcercaDe
        forma.Show()
        ' The values come from the licence text written by GuardarLicenciaDePrueba.
        Assert.Equal({"PRBCSM", "1.1", "Para Evaluacion 30 dias", "Un Equipo", "1"}, {forma.txtPruebaDeCompra.Text, forma.txtVersion.Text, forma.txtClaseDeLicencia.Text, forma.txtPeriodoDeLicencia.Text, forma.txtNoDeUsuarios.Text})
        Assert.Equal(Today.AddDays(-5), forma.dtpFechaIniLicencia.Value.Date)
        Assert.Equal(Today.AddDays(25), forma.dtpFechaFinLicencia.Value.Date)
        forma.Dispose()
    End Sub

    <Fact>
    Public Sub LicenciaValidaExigeQueCadaDatoCoincida()
        Dim valida = Function(d As String()) LicenciaValida(d(0), d(1), d(2), d(3), d(4), d(5), d(6), d(7), d(8), d(9), d(10), d(11), d(12), d(13), d(14), d(15), d(16), d(17))
        ' Integer division makes the values equal in pairs: indexes 0 and 1 are "dato0", 2 and 3
        ' are "dato1", up to 16 and 17, "dato8".
        Dim datos = Enumerable.Range(0, 18).Select(Function(i) "dato" & i \ 2).ToArray
        Assert.True(valida(datos))
        For par = 0 To 8
            Dim otros = datos.ToArray
            ' Changes only the second of a pair; for example par 3 sets index 7 to "otro" while
            ' index 6 keeps "dato3", and the call must return False.
            otros(2 * par + 1) = "otro"
            Assert.False(valida(otros), "par " & par)
        Next
    End Sub

    <Fact>
    Public Sub LlenarDatosLicenciaLeeElPeriodoDePrueba()
        Conexion()
        Ejecutar("Delete From Licencia")
        ' The program's own trial generator writes the row.
        Assert.True(generarPeriodoPrueba("Taller Lleno", "lleno@prueba.com"))
        NuevoInicio()
        llenarDatosLicencia()
        With Licencia
            Assert.Equal({"PRBCSM", "Taller Lleno", "lleno@prueba.com", "CarService Manager", ApplicationVersion(), "Para Evaluacion 30 dias", "Un Equipo"}, {.NoCompra, .Cliente, .Email, .Software, .Version, .LicClas, .LicType})
            Assert.Equal({CPUID(), HDSerialNumber(), OperatingSystemName(), OperatingSystemPlatform(), OperatingSystemVersion()}, {.CpuID, .Hddsn, .OS, .OsPlatform, .OsVersion})
            Assert.Equal(1, .UsNumber)
            Assert.Equal(Today, .FechaActivacion)
            ' The trial lasts 30 days from today.
            Assert.Equal(Today.AddDays(30), .FechaTermino)
            ' SerialKey is the encrypted value stored in LlaveDeActivacion.
            Assert.Equal(Dato("Select LlaveDeActivacion as Dato From Licencia"), .SerialKey)
        End With

        ' Without a stored licence nothing is read.
        Ejecutar("Delete From Licencia")
        NuevoInicio()
        llenarDatosLicencia()
        ' With no stored licence, Licencia keeps what the last successful read filled in.
        Assert.Equal("Taller Lleno", Licencia.Cliente)
    End Sub

    <Fact>
    Public Sub VencimientoSeMideDesdeLaUltimaFechaRegistrada()
        Conexion()
        GuardarLicenciaDePrueba(0, 30)
        ' Right after the trial is stored, the last recorded date is today.
        Assert.Equal(Today, UltimaFechaDeSistemaRegistrada())
        ' An unreadable date counts as now.
        Ejecutar("Update Licencia Set Hash = 'no es una fecha'")
        Dim antes = Now
        ' An unreadable stored date gives the current time, which must fall between antes and the
        ' moment of the check.
        Assert.InRange(UltimaFechaDeSistemaRegistrada(), antes, Now)
    End Sub

End Class
