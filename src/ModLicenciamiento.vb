Imports MySql.Data.MySqlClient
Imports System.Management
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Net
Imports Newtonsoft.Json
''' <summary>
''' Manages one license record, the `licencia` row whose SetupID is 'CSM'. It builds an encrypted
''' trial key from machine and application data, stores and reads back that key and an encrypted
''' last-use date, and slices the decrypted key's KEY=value segments into a ClsLicencia. Module
''' fields are initialized in declaration order, so objSql and objEncrypt exist before
''' strLicenciaDesencriptada is read from the database, once; the parsers that use that field never
''' see later writes. Every local query opens the shared objSql with ConectarBD and closes it with
''' CerrarBD. The remote methods post the parsed license as JSON and read a status that can blank
''' the stored key.
''' </summary>
Module ModLicenciamiento
    ''' <summary>
    ''' Shared connection used by every local query in this module; each method opens and closes it
    ''' itself, so calls should not run at the same time.
    ''' </summary>
    Dim objSql As New clsConexionABaseDeDatos
    ''' <summary>
    ''' Built once from EcryptionPassword(); methods that create their own Simple3Des use the same
    ''' password, so either cipher reads what the other wrote.
    ''' </summary>
    Dim objEncrypt As New Simple3Des(EcryptionPassword())
    ''' <summary>
    ''' Parameter list for generarPeriodoPrueba; it is cleared before each use, so earlier values
    ''' never leak into a later call.
    ''' </summary>
    Dim lstParametros As New List(Of MySqlParameter)
    ''' <summary>
    ''' Encrypted key as last read by ObtenerLicenciaGuardadaDesencriptada; llenarDatosLicencia
    ''' copies it into SerialKey.
    ''' </summary>
    Private strLicenciaEncryptada As String
    Private obLicencia As New ClsLicencia
    ''' <summary>
    ''' Read once during module initialization; saving a new key later does not refresh this cached
    ''' plain text.
    ''' </summary>
    Dim strLicenciaDesencriptada As String = ObtenerLicenciaGuardadaDesencriptada()
    ''' <summary>
    ''' Parameter list for guardarLicenciaValida, cleared on each call.
    ''' </summary>
    Dim lstMySQLParameters As New List(Of MySqlParameter)

    ''' <summary>
    ''' Returns the single shared instance that llenarDatosLicencia fills, so actulizarFechaUso and
    ''' guardarRegistroActivacionRemoto send whatever values it holds at that moment.
    ''' </summary>
    Public ReadOnly Property Licencia() As ClsLicencia
        Get
            Return obLicencia
        End Get
    End Property

    ''' <summary>
    ''' Counts all rows, blank keys included; if the connection fails, iReturn keeps its default and
    ''' 0 is returned.
    ''' </summary>
    Public Function existeRegistroLicencia() As Integer
        Dim strQuery = "select Count(*) as dato from licencia"
        Dim iReturn As Integer
        If objSql.ConectarBD Then
            iReturn = Integer.Parse(objSql.ConsultarUnDato(strQuery))
            objSql.CerrarBD()
        End If
        Return iReturn
    End Function

    ''' <summary>
    ''' The key is passed as given, not encrypted here; only today's short date is encrypted.
    ''' Declared without a return type, so the Boolean comes back as Object. True only when both the
    ''' connection and the procedure succeed.
    ''' </summary>
    Public Function guardarLicenciaValida(strKey As String)

        Dim strPass As String = EcryptionPassword()
        Dim strFechaSistema As String = Now.ToShortDateString
        Dim objEncrypFecha As New Simple3Des(strPass)
        Dim strQuery = "Call GuardarLlaveActivacionValida(@SerialKey,@FechaUso)"
        Dim strFechaUso As String = objEncrypFecha.EncryptData(strFechaSistema)
        lstMySQLParameters.Clear()
        lstMySQLParameters.Add(New MySqlParameter("@SerialKey", strKey))
        lstMySQLParameters.Add(New MySqlParameter("@FechaUso", strFechaUso))
        If objSql.ConectarBD Then
            If objSql.AgregarModifElimDatos(strQuery, lstMySQLParameters) Then
                objSql.CerrarBD()
                Return True
            Else
                objSql.CerrarBD()
                Return False
            End If
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Any exception, including an empty or undecryptable Hash or a failed CDate, yields Now, so
    ''' callers cannot tell a missing date from today.
    ''' </summary>
    Public Function UltimaFechaDeSistemaRegistrada() As DateTime
        Try
            Dim strPassword As String = EcryptionPassword()
            Dim objDecrypt As New Simple3Des(strPassword)
            Dim dtFechaEncriptada As String = ""
            Dim strQuery = "Select Hash as Dato From Licencia Where SetupId = 'CSM'"

            If objSql.ConectarBD Then
                dtFechaEncriptada = objSql.ConsultarUnDato(strQuery)
                objSql.CerrarBD()
            End If
            Return CDate(objDecrypt.DecryptData(dtFechaEncriptada))
        Catch ex As Exception
            Return Now
        End Try
    End Function
    ''' <summary>
    ''' Hash holds an encrypted date. The result is True when GetDateTime is on or after it: stored
    ''' 01/03 with today 05/03 gives True, today 28/02 gives False.
    ''' </summary>
    Public Function esPeriodoActivo() As Boolean
        Dim strFechaUso As String = ""
        Dim strQuery = "select Hash as dato from licencia where SetupID = 'CSM'"
        If objSql.ConectarBD Then
            strFechaUso = objEncrypt.DecryptData(objSql.ConsultarUnDato(strQuery))
            objSql.CerrarBD()
        End If
        ' Empty when the connection fails or the decrypted value is empty; DateTime.Parse below
        ' throws on any other non-date text.
        If strFechaUso = "" Then
            Return False
        Else
            Dim dtFechaUso As Date = DateTime.Parse(strFechaUso)
            Return If(ModFuncionesDeUsoGeneral.GetDateTime >= dtFechaUso, True, False)
        End If
    End Function

    ''' <summary>
    ''' A blank or whitespace key, as left by eliminarLicenciaVencida, counts as no license; a
    ''' failed connection also gives False.
    ''' </summary>
    Public Function ValidarExistenciaDeLicenciaCliente() As Boolean
        Dim strlicencia As String = ""
        Dim strQuery = "select llavedeactivacion as dato from licencia where SetupID = 'CSM'"
        If objSql.ConectarBD Then
            strlicencia = objSql.ConsultarUnDato(strQuery)
            objSql.CerrarBD()
        End If
        Return If(Trim(strlicencia) <> "", True, False)
    End Function

    ''' <summary>
    ''' Side effect: the module field strLicenciaEncryptada is overwritten. If the connection fails,
    ''' the previous value is kept and decrypted. An unset field compares equal to "" in VB, so it
    ''' is returned without decrypting.
    ''' </summary>
    Public Function ObtenerLicenciaGuardadaDesencriptada() As String
        Dim strPassword As String = EcryptionPassword()
        Dim objDecrypt As New Simple3Des(strPassword)
        Dim strQuery = "Select LlaveDeActivacion as Dato From Licencia Where SetupId = 'CSM'"
        If objSql.ConectarBD Then
            strLicenciaEncryptada = objSql.ConsultarUnDato(strQuery)
            objSql.CerrarBD()
        End If
        If strLicenciaEncryptada = "" Then
            Return strLicenciaEncryptada
        Else
            Return objDecrypt.DecryptData(strLicenciaEncryptada)
        End If
    End Function

    ''' <summary>
    ''' Builds the plain trial key in a fixed field order that the parsers below rely on, because
    ''' each field ends where the next marker starts. Example: started on 15/01,
    ''' BEGINDATE=15/01/yyyy and ENDDATE=14/02/yyyy, thirty days later.
    ''' </summary>
    Public Function generarPeriodoPrueba(strCliente As String, strCorreo As String) As Boolean

        Dim strLicencia As String
        Dim strLicenciaEncryptada As String
        Dim dtFechaPruebaUso As Date = Now
        Dim strQuery = "Call GenerarPeriodoPrueba(@Key,@Date)"

        ' Segments are joined with "&", which the parsers drop by ending each slice one character
        ' before the next marker. A client name or email that contains a marker such as "EMAIL="
        ' would move the slice boundaries.
        strLicencia = "PRUEBACOM=PRBCSM" &
                        "&CLIENT=" & strCliente &
                        "&EMAIL=" & strCorreo &
                        "&APPNAME=" & ApplicationName() &
                        "&APPVERSION=" & ApplicationVersion() &
                        "&CPUID=" & CPUID() &
                        "&HDSN=" & HDSerialNumber() &
                        "&OSNAME=" & OperatingSystemName() &
                        "&OSPLATFORM=" & OperatingSystemPlatform() &
                        "&OSVERSION=" & OperatingSystemVersion() &
                        "&LICENCECLASS=Para Evaluacion 30 dias" &
                        "&LICENCETYPE=Un Equipo" &
                        "&USERSNUM=1" &
                        "&BEGINDATE=" & dtFechaPruebaUso.ToString("dd/MM/yyyy") &
                        "&ENDDATE=" & dtFechaPruebaUso.AddDays(30).ToString("dd/MM/yyyy")


        ' This local variable shadows the module field of the same name, so the field is not
        ' changed by this method.
        strLicenciaEncryptada = objEncrypt.EncryptData(strLicencia)
        ' The start date is stored in dd/MM/yyyy, while the other Hash writers use
        ' ToShortDateString.
        Dim strFechaPrueba As String = objEncrypt.EncryptData(dtFechaPruebaUso.ToString("dd/MM/yyyy"))
        lstParametros.Clear()
        lstParametros.Add(New MySqlParameter("@Key", strLicenciaEncryptada))
        lstParametros.Add(New MySqlParameter("@Date", strFechaPrueba))
        ' And, unlike AndAlso, evaluates both operands, so AgregarModifElimDatos runs even when
        ' ConectarBD returns False.
        If objSql.ConectarBD And objSql.AgregarModifElimDatos(strQuery, lstParametros) Then
            objSql.CerrarBD()
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' All nine machine/key pairs must be equal for True. Version and dates are not compared. VB's
    ''' = treats Nothing and "" as equal.
    ''' </summary>
    Public Function LicenciaValida(strCPUID_Equipo As String,
                                    strCPUID_Llave As String,
                                    strPRUEBACOM_Equipo As String,
                                    strPRUEBACOM_Llave As String,
                                    strCLIENTE_Equipo As String,
                                    strCLIENTE_Llave As String,
                                    strEMAIL_Equipo As String,
                                    strEMAIL_Llave As String,
                                    strAPPNAME_Equipo As String,
                                    strAPPNAME_Llave As String,
                                    strHDSN_Equipo As String,
                                    strHDSN_Llave As String,
                                    strOSNAME_Equipo As String,
                                    strOSNAME_Llave As String,
                                    strOSPLATFORM_Equipo As String,
                                    strOSPLATFORM_Llave As String,
                                    strOSVERSION_Equipo As String,
                                    strOSVERSION_Llave As String) As Boolean
        If strCPUID_Equipo = strCPUID_Llave And
            strHDSN_Equipo = strHDSN_Llave And
            strPRUEBACOM_Equipo = strPRUEBACOM_Llave And
            strCLIENTE_Equipo = strCLIENTE_Llave And
            strEMAIL_Equipo = strEMAIL_Llave And
            strAPPNAME_Equipo = strAPPNAME_Llave And
            strOSNAME_Equipo = strOSNAME_Llave And
            strOSPLATFORM_Equipo = strOSPLATFORM_Llave And
            strOSVERSION_Equipo = strOSVERSION_Llave Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Blanks the key instead of deleting the row, so existeRegistroLicencia still counts it while
    ''' ValidarExistenciaDeLicenciaCliente turns False.
    ''' </summary>
    Public Sub eliminarLicenciaVencida()
        Dim strQuery = "update licencia set llavedeactivacion = '' where SetupID = 'CSM'"
        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strQuery)
            objSql.CerrarBD()
        End If
    End Sub

    ''' <summary>
    ''' Runs only when ValidarConexionInternet succeeds, against the remote connection. The query is
    ''' built by concatenation, so each value is escaped and Nothing becomes "". The values come
    ''' from Licencia, which must be filled by llenarDatosLicencia first.
    ''' </summary>
    Public Sub actulizarFechaUso()
        If ModFuncionesDeUsoGeneral.ValidarConexionInternet Then
            Dim objMysql As New clsMySQLRemoto
            Dim strLicencia As String = ObtenerLicenciaGuardadaDesencriptada()
            Dim strQuery = "Call actualizaUltimoUso('" & MySqlHelper.EscapeString(If(Licencia.CpuID, "")) & "','" & MySqlHelper.EscapeString(If(Licencia.Hddsn, "")) & "','" & MySqlHelper.EscapeString(If(Licencia.OS, "")) & "')"
            If objMysql.ConectarBD Then
                objMysql.AgregarModifElimDatos(strQuery)
                objMysql.CerrarBD()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each field is sliced as start = position of its marker + marker length (InStr is 1-based)
    ''' and end = position of the next marker − 1, the "&amp;". Mid takes end − start characters.
    ''' Example: "PRUEBACOM=PRBCSM&amp;CLIENT=…" gives start 11 and end 17, so 6 characters,
    ''' "PRBCSM".
    ''' </summary>
    Public Sub llenarDatosLicencia()
        If Not String.IsNullOrEmpty(strLicenciaDesencriptada) Then
            ' SerialKey keeps the encrypted form; every other field comes from the decrypted text.
            obLicencia.SerialKey = strLicenciaEncryptada
            Dim i_Inicio As Integer = InStr(1, strLicenciaDesencriptada, "PRUEBACOM=") + 10
            Dim i_Fin As Integer = InStr(1, strLicenciaDesencriptada, "CLIENT=") - 1
            obLicencia.NoCompra = Mid(strLicenciaDesencriptada, i_Inicio, i_Fin - i_Inicio)

            i_Inicio = InStr(1, strLicenciaDesencriptada, "CLIENT=") + 7
            i_Fin = InStr(1, strLicenciaDesencriptada, "EMAIL=") - 1
            obLicencia.Cliente = Mid(strLicenciaDesencriptada, i_Inicio, i_Fin - i_Inicio)

            i_Inicio = InStr(1, strLicenciaDesencriptada, "EMAIL=") + 6
            i_Fin = InStr(1, strLicenciaDesencriptada, "APPNAME=") - 1
            obLicencia.Email = Mid(strLicenciaDesencriptada, i_Inicio, i_Fin - i_Inicio)

            i_Inicio = InStr(1, strLicenciaDesencriptada, "CPUID=") + 6
            i_Fin = InStr(1, strLicenciaDesencriptada, "HDSN=") - 1
            obLicencia.CpuID = Mid(strLicenciaDesencriptada, i_Inicio, i_Fin - i_Inicio)

            i_Inicio = InStr(1, strLicenciaDesencriptada, "APPNAME=") + 8
            i_Fin = InStr(1, strLicenciaDesencriptada, "APPVERSION=") - 1
            obLicencia.Software = Mid(strLicenciaDesencriptada, i_Inicio, i_Fin - i_Inicio)

            i_Inicio = InStr(1, strLicenciaDesencriptada, "APPVERSION=") + 11
            i_Fin = InStr(1, strLicenciaDesencriptada, "CPUID=") - 1
            obLicencia.Version = Mid(strLicenciaDesencriptada, i_Inicio, i_Fin - i_Inicio)

            i_Inicio = InStr(1, strLicenciaDesencriptada, "HDSN=") + 5
            i_Fin = InStr(1, strLicenciaDesencriptada, "OSNAME=") - 1
            obLicencia.Hddsn = Mid(strLicenciaDesencriptada, i_Inicio, i_Fin - i_Inicio)

            i_Inicio = InStr(1, strLicenciaDesencriptada, "OSNAME=") + 7
            i_Fin = InStr(1, strLicenciaDesencriptada, "OSPLATFORM=") - 1
            obLicencia.OS = Mid(strLicenciaDesencriptada, i_Inicio, i_Fin - i_Inicio)

            i_Inicio = InStr(1, strLicenciaDesencriptada, "LICENCECLASS=") + 13
            i_Fin = InStr(1, strLicenciaDesencriptada, "LICENCETYPE=") - 1
            obLicencia.LicClas = Mid(strLicenciaDesencriptada, i_Inicio, i_Fin - i_Inicio)

            i_Inicio = InStr(1, strLicenciaDesencriptada, "LICENCETYPE=") + 12
            i_Fin = InStr(1, strLicenciaDesencriptada, "USERSNUM=") - 1
            obLicencia.LicType = Mid(strLicenciaDesencriptada, i_Inicio, i_Fin - i_Inicio)

            i_Inicio = InStr(1, strLicenciaDesencriptada, "BEGINDATE=") + 10
            i_Fin = InStr(1, strLicenciaDesencriptada, "ENDDATE=") - 1
            ' CDate parses the dd/MM/yyyy text with the current culture's date rules.
            obLicencia.FechaActivacion = CDate(Mid(strLicenciaDesencriptada, i_Inicio, i_Fin - i_Inicio))
            i_Inicio = InStr(1, strLicenciaDesencriptada, "ENDDATE=") + 8
            ' ENDDATE is the last segment, so the end is set one past the string and the slice
            ' runs to its end.
            i_Fin = Len(strLicenciaDesencriptada) + 1
            obLicencia.FechaTermino = CDate(Mid(strLicenciaDesencriptada, i_Inicio, i_Fin - i_Inicio))

            i_Inicio = InStr(1, strLicenciaDesencriptada, "OSPLATFORM=") + 11
            i_Fin = InStr(1, strLicenciaDesencriptada, "OSVERSION=") - 1
            obLicencia.OsPlatform = Mid(strLicenciaDesencriptada, i_Inicio, i_Fin - i_Inicio)

            i_Inicio = InStr(1, strLicenciaDesencriptada, "OSVERSION=") + 10
            i_Fin = InStr(1, strLicenciaDesencriptada, "LICENCECLASS=") - 1
            obLicencia.OsVersion = Mid(strLicenciaDesencriptada, i_Inicio, i_Fin - i_Inicio)

            i_Inicio = InStr(1, strLicenciaDesencriptada, "USERSNUM=") + 9
            i_Fin = InStr(1, strLicenciaDesencriptada, "BEGINDATE=") - 1
            ' Integer.Parse throws if the slice is not a whole number.
            obLicencia.UsNumber = Integer.Parse(Mid(strLicenciaDesencriptada, i_Inicio, i_Fin - i_Inicio))
        End If
    End Sub

    ''' <summary>
    ''' Same slicing as llenarDatosLicencia on the cached key. If a marker is absent, InStr returns
    ''' 0 and the length goes negative, which makes Mid throw ArgumentException.
    ''' </summary>
    Public Function OpertingSystemPlatform() As String
        Dim i_Inicio As Integer = InStr(1, strLicenciaDesencriptada, "OSPLATFORM=") + 11
        Dim i_Fin As Integer = InStr(1, strLicenciaDesencriptada, "OSVERSION=") - 1
        Return Mid(strLicenciaDesencriptada, i_Inicio, i_Fin - i_Inicio)
    End Function
    Public Function OpertingSystemVersion() As String
        Dim i_Inicio As Integer = InStr(1, strLicenciaDesencriptada, "OSVERSION=") + 10
        Dim i_Fin As Integer = InStr(1, strLicenciaDesencriptada, "LICENCECLASS=") - 1
        Return Mid(strLicenciaDesencriptada, i_Inicio, i_Fin - i_Inicio)
    End Function
    ''' <summary>
    ''' Returned as raw text; llenarDatosLicencia parses the same slice to an Integer.
    ''' </summary>
    Public Function USersNum() As String
        Dim i_Inicio As Integer = InStr(1, strLicenciaDesencriptada, "USERSNUM=") + 9
        Dim i_Fin As Integer = InStr(1, strLicenciaDesencriptada, "BEGINDATE=") - 1
        Return Mid(strLicenciaDesencriptada, i_Inicio, i_Fin - i_Inicio)
    End Function

    ''' <summary>
    ''' Same field layout and slicing as llenarDatosLicencia, but on a caller-supplied key that must
    ''' already be plain text, since nothing is decrypted here. Returns a new object and leaves
    ''' Licencia untouched.
    ''' </summary>
    Public Function llenarLicenciaParaActivacion(strKey As String) As ClsLicencia
        Dim strKeyDesencriptada As String = strKey
        Dim objLic As New ClsLicencia
        Dim i_Inicio As Integer = InStr(1, strKeyDesencriptada, "PRUEBACOM=") + 10
        Dim i_Fin As Integer = InStr(1, strKeyDesencriptada, "CLIENT=") - 1
        objLic.NoCompra = Mid(strKeyDesencriptada, i_Inicio, i_Fin - i_Inicio)

        i_Inicio = InStr(1, strKeyDesencriptada, "CLIENT=") + 7
        i_Fin = InStr(1, strKeyDesencriptada, "EMAIL=") - 1
        objLic.Cliente = Mid(strKeyDesencriptada, i_Inicio, i_Fin - i_Inicio)

        i_Inicio = InStr(1, strKeyDesencriptada, "EMAIL=") + 6
        i_Fin = InStr(1, strKeyDesencriptada, "APPNAME=") - 1
        objLic.Email = Mid(strKeyDesencriptada, i_Inicio, i_Fin - i_Inicio)

        i_Inicio = InStr(1, strKeyDesencriptada, "CPUID=") + 6
        i_Fin = InStr(1, strKeyDesencriptada, "HDSN=") - 1
        objLic.CpuID = Mid(strKeyDesencriptada, i_Inicio, i_Fin - i_Inicio)

        i_Inicio = InStr(1, strKeyDesencriptada, "APPNAME=") + 8
        i_Fin = InStr(1, strKeyDesencriptada, "APPVERSION=") - 1
        objLic.Software = Mid(strKeyDesencriptada, i_Inicio, i_Fin - i_Inicio)

        i_Inicio = InStr(1, strKeyDesencriptada, "APPVERSION=") + 11
        i_Fin = InStr(1, strKeyDesencriptada, "CPUID=") - 1
        objLic.Version = Mid(strKeyDesencriptada, i_Inicio, i_Fin - i_Inicio)

        i_Inicio = InStr(1, strKeyDesencriptada, "HDSN=") + 5
        i_Fin = InStr(1, strKeyDesencriptada, "OSNAME=") - 1
        objLic.Hddsn = Mid(strKeyDesencriptada, i_Inicio, i_Fin - i_Inicio)

        i_Inicio = InStr(1, strKeyDesencriptada, "OSNAME=") + 7
        i_Fin = InStr(1, strKeyDesencriptada, "OSPLATFORM=") - 1
        objLic.OS = Mid(strKeyDesencriptada, i_Inicio, i_Fin - i_Inicio)

        i_Inicio = InStr(1, strKeyDesencriptada, "LICENCECLASS=") + 13
        i_Fin = InStr(1, strKeyDesencriptada, "LICENCETYPE=") - 1
        objLic.LicClas = Mid(strKeyDesencriptada, i_Inicio, i_Fin - i_Inicio)

        i_Inicio = InStr(1, strKeyDesencriptada, "LICENCETYPE=") + 12
        i_Fin = InStr(1, strKeyDesencriptada, "USERSNUM=") - 1
        objLic.LicType = Mid(strKeyDesencriptada, i_Inicio, i_Fin - i_Inicio)

        i_Inicio = InStr(1, strKeyDesencriptada, "BEGINDATE=") + 10
        i_Fin = InStr(1, strKeyDesencriptada, "ENDDATE=") - 1
        objLic.FechaActivacion = CDate(Mid(strKeyDesencriptada, i_Inicio, i_Fin - i_Inicio))
        i_Inicio = InStr(1, strKeyDesencriptada, "ENDDATE=") + 8
        i_Fin = Len(strKeyDesencriptada) + 1
        objLic.FechaTermino = CDate(Mid(strKeyDesencriptada, i_Inicio, i_Fin - i_Inicio))

        i_Inicio = InStr(1, strKeyDesencriptada, "OSPLATFORM=") + 11
        i_Fin = InStr(1, strKeyDesencriptada, "OSVERSION=") - 1
        objLic.OsPlatform = Mid(strKeyDesencriptada, i_Inicio, i_Fin - i_Inicio)

        i_Inicio = InStr(1, strKeyDesencriptada, "OSVERSION=") + 10
        i_Fin = InStr(1, strKeyDesencriptada, "LICENCECLASS=") - 1
        objLic.OsVersion = Mid(strKeyDesencriptada, i_Inicio, i_Fin - i_Inicio)

        i_Inicio = InStr(1, strKeyDesencriptada, "USERSNUM=") + 9
        i_Fin = InStr(1, strKeyDesencriptada, "BEGINDATE=") - 1
        objLic.UsNumber = Integer.Parse(Mid(strKeyDesencriptada, i_Inicio, i_Fin - i_Inicio))
        Return objLic
    End Function

    ''' <summary>
    ''' Async Sub, so callers cannot await it, and exceptions other than WebException escape to the
    ''' synchronization context. The date is fetched on the thread pool. When that fetch fails and
    ''' the local clock is earlier than the stored date, nothing is written.
    ''' </summary>
    Public Async Sub IngresarFechaEncriptada()
        Dim dtActualizafechaUso As Date = UltimaFechaDeSistemaRegistrada()
        Dim strFechaEncriptada As String = ""
        Dim strQuery = "update licencia set Hash = @fecha where SetupID = 'CSM'"
        Dim prtmFecha As MySqlParameter
        Dim dtFinal As Date

        Try
            dtFinal = Await Task.Run(Function() GetDateTime)
        Catch exWeb As WebException
            If Now < dtActualizafechaUso Then
                Exit Sub
            End If
        End Try
        ' ToShortDateString follows the current culture, and the readers parse with CDate and
        ' DateTime.Parse under the same culture.
        strFechaEncriptada = objEncrypt.EncryptData(dtFinal.ToShortDateString())
        prtmFecha = New MySqlParameter("@fecha", strFechaEncriptada)
        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strQuery, prtmFecha)
            objSql.CerrarBD()
        End If
    End Sub

    ''' <summary>
    ''' Fire-and-forget wrapper: the server response is discarded and a WebException is swallowed.
    ''' </summary>
    Public Async Sub actualizarRegistroKeyServidor()
        Try
            Dim strKeyResponse = Await guardarRegistroActivacionRemoto()
        Catch ex As WebException

        End Try
    End Sub

    ''' <summary>
    ''' Serializes the shared Licencia with Newtonsoft and POSTs it. The stream write and
    ''' GetResponse are synchronous and only the body read is awaited, so the caller's thread blocks
    ''' until the server answers. A non-success HTTP status raises WebException from GetResponse.
    ''' </summary>
    Public Async Function guardarRegistroActivacionRemoto() As Task(Of String)
        Dim resp As String
        Dim myWebRequest = WebRequest.Create("https://licensing.example/API/licenciaActivacion.php")
        Dim json As String = JsonConvert.SerializeObject(Licencia)
        myWebRequest.Method = "POST"
        myWebRequest.ContentType = "application/json;charset=utf8"
        Dim StreamWriter As New StreamWriter(myWebRequest.GetRequestStream())
        StreamWriter.Write(json)
        StreamWriter.Flush()
        Dim response = myWebRequest.GetResponse()
        Dim myStreamreader As New StreamReader(response.GetResponseStream())
        resp = Await myStreamreader.ReadToEndAsync()
        Return resp
    End Function

    ''' <summary>
    ''' Deserializes the reply into ClsLicencia and blanks the local key when Status is "R". Only
    ''' WebException is caught, so a malformed or null reply escapes this Async Sub.
    ''' </summary>
    Public Async Sub validarStatusLicenciaActiva()
        Try
            Dim strRembolso As String = Await obtenerEstatusRembolso()
            Dim objJson As ClsLicencia = JsonConvert.DeserializeObject(Of ClsLicencia)(strRembolso)
            If objJson.Status = "R" Then
                eliminarLicenciaVencida()
            End If
        Catch ex As WebException

        End Try
    End Sub

    ''' <summary>
    ''' GET request with a fixed query string that is not built from Licencia; GetResponse blocks
    ''' before the awaited read.
    ''' </summary>
    Public Async Function obtenerEstatusRembolso() As Task(Of String)
        Dim respBusquedaArea As String
        Dim myWebRequestBusquedaArea = WebRequest.Create("https://licensing.example/API/obtenerStatusRembolso.php?SoftId=NS002&HddId=72774A66&CpuID=178BFBFF00600F20")
        Dim myWebResponseBusquedaArea = myWebRequestBusquedaArea.GetResponse()
        Dim myStreamBusquedaArea As New StreamReader(myWebResponseBusquedaArea.GetResponseStream())
        respBusquedaArea = Await myStreamBusquedaArea.ReadToEndAsync()
        Return respBusquedaArea
    End Function
End Module
