''' <summary>
''' Holds one vehicle make: its ID, its name and a status code, with plain get/set properties. The
''' parameterless constructor gives empty text and status A; the other constructor copies its three
''' arguments as given, without checks.
''' </summary>
Public Class clsMarca
    Private strMarcaID As String
    Private strMarca As String
    Private strStatus As String


    Property MarcaID() As String
        Get
            Return strMarcaID
        End Get

        Set(ByVal Value As String)
            strMarcaID = Value
        End Set
    End Property
    Property Marca() As String
        Get
            Return strMarca
        End Get

        Set(ByVal Value As String)
            strMarca = Value
        End Set
    End Property
    Property Status() As String
        Get
            Return strStatus
        End Get

        Set(ByVal Value As String)
            strStatus = Value
        End Set
    End Property

    Public Sub New()
        Me.strMarcaID = ""
        Me.strMarca = ""
        Me.strStatus = "A"      'Activo
    End Sub

    ''' <summary>
    ''' Copies each argument unchanged, including Nothing or any status text.
    ''' </summary>
    Public Sub New(ByVal marcaID As String, ByVal marca As String, ByVal status As String)
        Me.strMarcaID = marcaID
        Me.strMarca = marca
        Me.strStatus = status
    End Sub

End Class
