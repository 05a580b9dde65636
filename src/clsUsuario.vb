''' <summary>
''' Holds a user identifier, name and password string, built either empty or from three arguments
''' stored exactly as passed.
''' </summary>
Public Class clsUsuario

    Private strUsuarioID As String
    Private strNombre As String
    Private strPassword As String

    Public Property UsuarioID As String
        Get
            Return strUsuarioID
        End Get
        Set(value As String)
            strUsuarioID = value
        End Set
    End Property

    Public Property Nombre As String
        Get
            Return strNombre
        End Get
        Set(value As String)
            strNombre = value
        End Set
    End Property

    Public Property Password As String
        Get
            Return strPassword
        End Get
        Set(value As String)
            strPassword = value
        End Set
    End Property

    Public Sub New()
        strUsuarioID = ""
        strNombre = ""
        strPassword = ""
    End Sub

    ''' <summary>
    ''' Arguments are taken in the order identifier, name, password and kept with no transformation,
    ''' so Password returns the same text it was given.
    ''' </summary>
    Public Sub New(ByVal usID As String, ByVal nombre As String, ByVal pass As String)
        strUsuarioID = usID
        strNombre = nombre
        strPassword = pass
    End Sub

End Class
