' Gathers general helpers for the forms. They cover key-code tests on KeyEventArgs, two-decimal
' truncation and rounding of doubles, copying an image from disk, network and clock checks, and
' reads of setup values from the database. The database helpers use this module's own
' clsConexionABaseDeDatos, open and close it around one query, and return an empty string when
' they cannot connect.
Imports MySql.Data.MySqlClient
Imports System.IO

Module modFuncionesDeUsoGeneral
    Dim objSql As New clsConexionABaseDeDatos
    Dim objEncrypt As New Simple3Des(EcryptionPassword())
    Dim lstParametros As New List(Of MySqlParameter)

    ''' <summary>
    ''' Reads an image file into a copy, so the file is closed on return and the image stays valid.
    ''' </summary>
    Public Function CopiaDeImagen(strRuta As String) As Image
        ' Image.FromStream needs its stream to stay open for as long as the image lives. Drawing
        ' into a new Bitmap gives an image that does not depend on the stream, so both Using
        ' blocks can dispose safely.
        Using archivo As New FileStream(strRuta, FileMode.Open, FileAccess.Read)
            Using imagen As Image = Image.FromStream(archivo)
                Return New Bitmap(imagen)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Returns True for the top-row digit keys D0–D9 and the keypad keys 0–9. Only KeyCode is
    ''' tested, so Shift+2 still counts as a digit because its KeyCode is D2.
    ''' </summary>
    Function CaracterEsNumero(ByVal sender As Object, ByVal e As KeyEventArgs) As Boolean
        CaracterEsNumero = True

        If e.KeyCode < Keys.D0 OrElse e.KeyCode > Keys.D9 Then
            If e.KeyCode < Keys.NumPad0 OrElse e.KeyCode > Keys.NumPad9 Then

                CaracterEsNumero = False

            End If
        End If
    End Function
    Function CaracterEsLetra(ByVal sender As Object, ByVal e As KeyEventArgs) As Boolean
        CaracterEsLetra = False

        Select Case e.KeyCode
            ' The Keys values from A to Z form one continuous range. Upper and lower case are not
            ' told apart, because only KeyCode is tested.
            Case Keys.A To Keys.Z
                CaracterEsLetra = True
            Case Else
        End Select
    End Function
    Function CaracterEsEspacioEnBlanco(ByVal sender As Object, ByVal e As KeyEventArgs) As Boolean
        CaracterEsEspacioEnBlanco = False

        If e.KeyCode = Keys.Space Then CaracterEsEspacioEnBlanco = True
    End Function
    Function CaracterEsBackSpace(ByVal sender As Object, ByVal e As KeyEventArgs) As Boolean
        CaracterEsBackSpace = False

        If e.KeyCode = Keys.Back Then CaracterEsBackSpace = True
    End Function
    Function CaracterEsComillaSencilla(ByVal sender As Object, ByVal e As KeyEventArgs) As Boolean
        CaracterEsComillaSencilla = False

        ' Returns True only for Keys.OemOpenBrackets. The character that key produces depends on
        ' the keyboard layout.
        If e.KeyCode = Keys.OemOpenBrackets Then CaracterEsComillaSencilla = True
    End Function

    Function VersionDeBaseDeDatos() As String
        Dim strVersion As String = ""
        ' Reads VersionID from the Version row whose SetupId is 'CSM'.
        Dim strSql As String = "Select VersionID as Dato From Version Where SetupId = 'CSM'"

        If objSql.ConectarBD Then
            strVersion = objSql.ConsultarUnDato(strSql)
            objSql.CerrarBD()
        End If

        Return strVersion
    End Function
    ''' <summary>
    ''' Cuts off digits instead of rounding, and moves toward zero. For example, 2.349 with
    ''' precision 2 gives 234.9, which truncates to 234 and then divides back to 2.34; -2.349 gives
    ''' -2.34.
    ''' </summary>
    Function TruncateDecimal(Valor As Double, Precision As Integer) As Double
        Dim stepper As Double = (10.0 ^ Precision)

        Dim tmp As Double = Math.Truncate(stepper * Valor)
        Return tmp / stepper
    End Function
    ''' <summary>
    ''' Returns 0 when the value rounds to 0 at two decimals, and otherwise returns the value
    ''' unchanged. For example, 0.004 rounds to 0 and returns 0, while 0.006 rounds to 0.01 and
    ''' returns 0.006. Math.Round rounds halves to even, so 0.005 becomes 0.00 and also returns 0.
    ''' </summary>
    Public Function ValorAjustadoACero(dblValor As Double) As Double
        Dim dblValorRedondeado As Double = Math.Round(dblValor, 2)
        Dim ValorTruncado As Double = TruncateDecimal(dblValor, 2)

        ValorAjustadoACero = dblValor

        If dblValorRedondeado = 0 Then
            ValorAjustadoACero = dblValorRedondeado
        End If

        'Validación del error de diferencia al convertir Currency
        If dblValorRedondeado = 0 Then
            ValorAjustadoACero = dblValorRedondeado
        End If

    End Function

    ''' <summary>
    ''' Falls back to the local clock when no network is available or the ping throws. Otherwise it
    ''' fetches a web page and takes the time from the Date header of the response.
    ''' </summary>
    Function GetDateTime() As Date
        Dim myDateTime As Date = Nothing

        'IsAvailable valida que hay un cable de red conectado
        If My.Computer.Network.IsAvailable = False Then
            myDateTime = Now()
            Return myDateTime
        End If
        Try
            My.Computer.Network.Ping("www.google.com")
        Catch ex As Exception
            myDateTime = Now()
            Return myDateTime
        End Try

        Dim request As System.Net.HttpWebRequest = System.Net.HttpWebRequest.Create("http://www.microsoft.com")
        request.Method = "GET"
        request.Accept = "text/html, application/xhtml+xml, */*"
        request.UserAgent = "Mozilla/5.0 (compatible; MSIE 10.0; Windows NT 6.1; Trident/6.0)"
        request.ContentType = "application/x-www-form-urlencoded"
        ' NoCacheNoStore makes the Date header come from a fresh response rather than a cached
        ' copy.
        request.CachePolicy = New System.Net.Cache.RequestCachePolicy(Net.Cache.RequestCacheLevel.NoCacheNoStore)
        Dim response As System.Net.HttpWebResponse = request.GetResponse
        Try
            If response.StatusCode = Net.HttpStatusCode.OK Then
                Dim todaysDates As String = response.Headers("date")
                ' The invariant culture lets English day and month names parse under any local
                ' culture. AssumeUniversal treats the text as UTC, and the result is converted to
                ' local time.
                myDateTime = DateTime.ParseExact(todaysDates, "ddd, dd MMM yyyy HH:mm:ss 'GMT'", System.Globalization.CultureInfo.InvariantCulture.DateTimeFormat, System.Globalization.DateTimeStyles.AssumeUniversal)
            End If
        Catch ex As Exception
            myDateTime = Now()
        Finally
            ' The response is closed whether or not parsing succeeded.
            response.Close()
        End Try

        Return myDateTime

    End Function
    ''' <summary>
    ''' Returns False when no network is available or when Ping throws an exception.
    ''' </summary>
    Public Function ValidarConexionInternet() As Boolean
        If My.Computer.Network.IsAvailable = False Then
            Return (False)
        End If
        Try
            My.Computer.Network.Ping("www.google.com")
        Catch ex As Exception
            Return (False)
        End Try
        Return (True)
    End Function

    Public Function RutaDerespaldo() As String
        Dim strRuta As String = ""
        Dim strSql As String = "select RutaRespaldo as dato from Setup where SetupID = 'CSM'"

        If objSql.ConectarBD Then
            ' Collapses doubled backslashes in the stored path, so C:\\Resp becomes C:\Resp.
            strRuta = objSql.ConsultarUnDato(strSql).Replace("\\", "\")
            objSql.CerrarBD()
        End If

        Return strRuta
    End Function
    Public Function RutaDeRespaldoValida(strRuta As String) As Boolean
        ' Directory.Exists also returns False for an empty path or one the process cannot access.
        Return Directory.Exists(strRuta)
    End Function
    Public Function ValidarAplicacionServidor() As Boolean

        Return (Trim(objSql.getServidor) = "localhost") Or (Trim(objSql.getServidor) = "127.0.0.1")

    End Function

End Module
