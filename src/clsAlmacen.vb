''' <summary>
''' Plain data holder for an AlmacenID, a name and a status; status starts as "Activo", and the
''' setup identifier is fixed to "CSM" and exposed read-only.
''' </summary>
Public Class clsAlmacen
    Private propAlmacenID As String = ""
    Private propNombre As String = ""
    Private propStatus As String = "Activo"
    Private Const propSetupID As String = "CSM"

    Public Property AlmacenID As String
        Get
            Return propAlmacenID
        End Get
        Set(value As String)
            propAlmacenID = value
        End Set
    End Property

    Public Property Nombre As String
        Get
            Return propNombre
        End Get
        Set(value As String)
            propNombre = value
        End Set
    End Property

    Public Property Status As String
        Get
            Return propStatus
        End Get
        Set(value As String)
            propStatus = value
        End Set
    End Property

    Public ReadOnly Property SetupID As String
        Get
            Return propSetupID
        End Get
    End Property

    ''' <summary>
    ''' Keeps the field defaults, so the ID and name are empty and the status is "Activo".
    ''' </summary>
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Overwrites all three defaults, so passing Nothing for status replaces "Activo" instead of
    ''' keeping it.
    ''' </summary>
    Public Sub New(ByVal almacenID As String, ByVal nombre As String, ByVal status As String)
        propAlmacenID = almacenID
        propNombre = nombre
        propStatus = status
    End Sub
End Class
