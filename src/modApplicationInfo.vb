''' <summary>
''' Returns the application's name and version as fixed text values.
''' </summary>
Module modApplicationInfo
    Function ApplicationName() As String
        Dim strName = "CarService Manager"
        Return strName
    End Function

    Function ApplicationVersion() As String
        Dim strVersion = "2.0"
        Return strVersion
    End Function

End Module
