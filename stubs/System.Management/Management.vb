' Stand-in for System.Management (WMI), which throws NotImplementedException under Mono. Only the
' members the program in src/ calls. It answers from this machine: Win32_Processor.ProcessorId from
' /proc/cpuinfo and, for drive C: (the root filesystem), Win32_LogicalDisk.VolumeSerialNumber from
' the root filesystem's UUID (udev data) or else the machine id. Other classes and properties give
' no instances or no value.

Namespace System.Management

    Public Class PropertyData
        Public ReadOnly Property Name As String
        Public ReadOnly Property Value As Object

        Friend Sub New(ByVal strNombre As String, ByVal objValor As Object)
            Name = strNombre
            Value = objValor
        End Sub
    End Class

    Public Class PropertyDataCollection
        Private ReadOnly _valores As Dictionary(Of String, Object)

        Friend Sub New(ByVal valores As Dictionary(Of String, Object))
            _valores = valores
        End Sub

        ''' <summary>
        ''' In this stub, an unknown property gives a PropertyData whose Value is Nothing, and the
        ''' object indexer below returns that Nothing too. System.Management instead throws a
        ''' ManagementException for a property name the object does not have.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal propertyName As String) As PropertyData
            Get
                Dim objValor As Object = Nothing
                _valores.TryGetValue(propertyName, objValor)
                Return New PropertyData(propertyName, objValor)
            End Get
        End Property
    End Class

    Public Class ManagementBaseObject
        Friend ReadOnly Valores As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Public ReadOnly Property Properties As PropertyDataCollection
            Get
                Return New PropertyDataCollection(Valores)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                Return Properties(propertyName).Value
            End Get
        End Property
    End Class

    Public Class ManagementObject
        Inherits ManagementBaseObject

        Protected ReadOnly Ruta As String

        Friend Sub New()
        End Sub

        ''' <summary>
        ''' A path such as Win32_LogicalDisk.DeviceID="C:"; its values are read by Get.
        ''' </summary>
        Public Sub New(ByVal path As String)
            Ruta = path
        End Sub

        ''' <summary>
        ''' In this stub, Get loads nothing but VolumeSerialNumber for drive C: and leaves every
        ''' other path without values. System.Management's Get binds the object and loads all of its
        ''' properties from WMI.
        ''' </summary>
        Public Sub [Get]()
            Dim intPunto As Integer = Ruta.IndexOf("."c)
            If intPunto < 0 Then Return
            Dim strClase As String = Ruta.Substring(0, intPunto)
            Dim strLlave() As String = Ruta.Substring(intPunto + 1).Split("="c)
            Dim strDispositivo As String = strLlave(strLlave.Length - 1).Trim(""""c)

            ' Drive C: is the root filesystem.
            If strClase.Equals("Win32_LogicalDisk", StringComparison.OrdinalIgnoreCase) AndAlso
               strLlave(0).Equals("DeviceID", StringComparison.OrdinalIgnoreCase) AndAlso
               strDispositivo.Equals("C:", StringComparison.OrdinalIgnoreCase) Then
                Dim strSerie As String = SerieVolumenRaiz()
                If strSerie <> "" Then Valores("VolumeSerialNumber") = strSerie
            End If
        End Sub

        ''' <summary>
        ''' First 8 hex digits of the root filesystem's UUID as udev recorded it, else of the machine id.
        ''' </summary>
        Private Shared Function SerieVolumenRaiz() As String
            Dim strTexto As String = ""
            If File.Exists("/proc/self/mountinfo") Then
                For Each strLinea As String In File.ReadAllLines("/proc/self/mountinfo")
                    Dim strCampos() As String = strLinea.Split(" "c)
                    If strCampos.Length > 4 AndAlso strCampos(4) = "/" Then
                        Dim strUdev As String = "/run/udev/data/b" & strCampos(2)
                        If File.Exists(strUdev) Then
                            For Each strDato As String In File.ReadAllLines(strUdev)
                                If strDato.StartsWith("E:ID_FS_UUID=") Then strTexto = strDato.Substring(13)
                            Next
                        End If
                    End If
                Next
            End If
            For Each strArchivo As String In {"/etc/machine-id", "/var/lib/dbus/machine-id"}
                If strTexto = "" AndAlso File.Exists(strArchivo) Then strTexto = File.ReadAllText(strArchivo)
            Next
            Dim strHex As String = New String(strTexto.Where(AddressOf Uri.IsHexDigit).ToArray())
            If strHex.Length < 8 Then Return ""
            Return strHex.Substring(0, 8).ToUpperInvariant()
        End Function
    End Class

    Public Class ManagementObjectCollection
        Implements IEnumerable

        Private ReadOnly _objetos As List(Of ManagementObject)

        Friend Sub New(ByVal objetos As List(Of ManagementObject))
            _objetos = objetos
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _objetos.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _objetos.GetEnumerator()
        End Function
    End Class

    Public Class ManagementClass
        Inherits ManagementObject

        Public Sub New(ByVal path As String)
            MyBase.New(path)
        End Sub

        Public Function GetInstances() As ManagementObjectCollection
            Dim objetos As New List(Of ManagementObject)
            If Ruta.Equals("Win32_Processor", StringComparison.OrdinalIgnoreCase) Then
                objetos.AddRange(Procesadores())
            End If
            Return New ManagementObjectCollection(objetos)
        End Function

        ' CPUID leaf 1 EDX feature bits, by the flag names /proc/cpuinfo gives them.
        Private Shared ReadOnly BitsEdx() As String = {"fpu", "vme", "de", "pse", "tsc", "msr", "pae", "mce", "cx8", "apic", "",
            "sep", "mtrr", "pge", "mca", "cmov", "pat", "pse36", "pn", "clflush", "", "dts", "acpi", "mmx", "fxsr", "sse",
            "sse2", "ss", "ht", "tm", "ia64", "pbe"}

        ''' <summary>
        ''' One instance per physical processor. ProcessorId is CPUID leaf 1 EDX then EAX (16 hex digits),
        ''' rebuilt from the flags, family, model and stepping that /proc/cpuinfo lists.
        ''' </summary>
        Private Shared Function Procesadores() As List(Of ManagementObject)
            Dim objetos As New List(Of ManagementObject)
            Dim vistos As New HashSet(Of String)
            If Not File.Exists("/proc/cpuinfo") Then Return objetos

            For Each strBloque As String In File.ReadAllText("/proc/cpuinfo").Split({vbLf & vbLf}, StringSplitOptions.RemoveEmptyEntries)
                Dim datos As New Dictionary(Of String, String)
                For Each strLinea As String In strBloque.Split(ChrW(10))
                    Dim intDosPuntos As Integer = strLinea.IndexOf(":"c)
                    If intDosPuntos > 0 Then datos(strLinea.Substring(0, intDosPuntos).Trim()) = strLinea.Substring(intDosPuntos + 1).Trim()
                Next
                Dim strFisico As String = If(datos.ContainsKey("physical id"), datos("physical id"), "0")
                If Not datos.ContainsKey("cpu family") OrElse Not vistos.Add(strFisico) Then Continue For

                Dim objeto As New ManagementObject()
                If datos.ContainsKey("model") AndAlso datos.ContainsKey("stepping") AndAlso datos.ContainsKey("flags") Then
                    Dim intFamilia As Integer = CInt(datos("cpu family"))
                    Dim intModelo As Integer = CInt(datos("model"))
                    Dim lngEax As Long = CInt(datos("stepping"))
                    If intFamilia >= 15 Then
                        lngEax = lngEax Or (15 << 8) Or ((intFamilia - 15) << 20)
                    Else
                        lngEax = lngEax Or (intFamilia << 8)
                    End If
                    If intFamilia = 6 OrElse intFamilia >= 15 Then
                        lngEax = lngEax Or ((intModelo And 15) << 4) Or ((intModelo >> 4) << 16)
                    Else
                        lngEax = lngEax Or (intModelo << 4)
                    End If
                    Dim banderas() As String = datos("flags").Split(" "c)
                    Dim lngEdx As Long = 0
                    For intBit As Integer = 0 To 31
                        If BitsEdx(intBit) <> "" AndAlso banderas.Contains(BitsEdx(intBit)) Then lngEdx = lngEdx Or (1L << intBit)
                    Next
                    objeto.Valores("ProcessorId") = lngEdx.ToString("X8") & lngEax.ToString("X8")
                End If
                objetos.Add(objeto)
            Next
            Return objetos
        End Function
    End Class

End Namespace
