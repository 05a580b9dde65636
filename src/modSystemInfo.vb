Imports System.Management
Module modSystemInfo
    ''' <summary>
    ''' Reads the volume serial of drive C: through WMI by binding a ManagementObject to that single
    ''' Win32_LogicalDisk instance; Get() loads its properties before the indexer reads them.
    ''' </summary>
    Public Function HDSerialNumber() As String

        Dim strValor As String = ""

        Dim vol As ManagementObject

        vol = New ManagementObject("Win32_LogicalDisk.DeviceID=""C:""")
        vol.Get()
        strValor = vol("VolumeSerialNumber").ToString
        ' A blank or whitespace-only serial is reported as "NA", so callers get a non-empty string
        ' in that case.
        If String.IsNullOrWhiteSpace(strValor) Then
            Return "NA"
        Else
            Return strValor
        End If

    End Function

    ''' <summary>
    ''' Enumerates every Win32_Processor instance but keeps only the first ProcessorId it reads;
    ''' once _cpuID is no longer empty, later processors on a multi-socket machine are skipped.
    ''' </summary>
    Public Function CPUID() As String

        Dim strCpuId As String = ""
        Dim _cpuID As String = String.Empty
        Dim _ProcessorID As String = String.Empty
        Dim info As ManagementClass = New ManagementClass("Win32_Processor")
        Dim infoCollection As ManagementObjectCollection = info.GetInstances()

        For Each it As ManagementObject In infoCollection
            If _cpuID = String.Empty Then
                _cpuID = it.Properties("ProcessorId").Value.ToString()
                strCpuId = _cpuID
            End If

        Next

        Return strCpuId

    End Function

    ''' <summary>
    ''' The name, version and platform come from My.Computer.Info, not from WMI.
    ''' </summary>
    Public Function OperatingSystemName() As String

        Dim strOsName As String = ""

        strOsName = My.Computer.Info.OSFullName

        Return strOsName

    End Function

    Public Function OperatingSystemVersion() As String

        Dim strOsVersion As String = ""

        strOsVersion = My.Computer.Info.OSVersion

        Return strOsVersion

    End Function

    Public Function OperatingSystemPlatform() As String

        Dim strOsPlatform As String = ""

        strOsPlatform = My.Computer.Info.OSPlatform

        Return strOsPlatform

    End Function

    Public Function EcryptionPassword() As String

        Dim EncriptonPassword As String = "ENCRYPTION_PASSWORD_PLACEHOLDER"

        Return EncriptonPassword

    End Function

End Module
