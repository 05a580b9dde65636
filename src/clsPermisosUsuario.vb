''' <summary>
''' Pairs a user identifier with one element identifier, module, name and element type. It can be
''' built empty or in one call with all five values.
''' </summary>
Public Class clsPermisosUsuario

    Private strUsuarioID As String
    Private strElementoID As String
    Private strModulo As String
    Private strNombre As String
    Private strTipoElemento As String

    Public Property UsuarioID As String
        Get
            Return strUsuarioID
        End Get
        Set(value As String)
            strUsuarioID = value
        End Set
    End Property

    ''' <summary>
    ''' Spelled ElemntoID; callers must use this exact name, which reads and writes strElementoID.
    ''' </summary>
    Public Property ElemntoID As String
        Get
            Return strElementoID
        End Get
        Set(value As String)
            strElementoID = value
        End Set
    End Property

    Public Property Modulo As String
        Get
            Return strModulo
        End Get
        Set(value As String)
            strModulo = value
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

    Public Property TipoElemento As String
        Get
            Return strTipoElemento
        End Get
        Set(value As String)
            strTipoElemento = value
        End Set
    End Property

    ''' <summary>
    ''' Every string starts empty, never Nothing.
    ''' </summary>
    Public Sub New()
        strUsuarioID = ""
        strElementoID = ""
        strModulo = ""
        strNombre = ""
        strTipoElemento = ""
    End Sub

    ''' <summary>
    ''' Arguments are stored in the order user, element, module, name, type, with no trimming or
    ''' null check, so passing Nothing leaves that property Nothing.
    ''' </summary>
    Public Sub New(ByVal usID As String, ByVal elementoID As String, ByVal modulo As String, ByVal nombre As String, ByVal tipo As String)
        strUsuarioID = usID
        strElementoID = elementoID
        strModulo = modulo
        strNombre = nombre
        strTipoElemento = tipo
    End Sub

End Class
