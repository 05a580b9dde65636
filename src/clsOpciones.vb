''' <summary>
''' Shop settings held in the setup row keyed "CSM".
''' </summary>
Public Class clsOpciones
    ''' <summary>
    ''' The setup key is a constant and SetupID has no setter, so every instance reports the same
    ''' key and no caller can point one at another setup row.
    ''' </summary>
    Private Const strSetupID As String = "CSM"
    ''' <summary>
    ''' Each field backs the property of the same name without its type prefix. Only the
    ''' RutaRespaldo setter changes what it is given; every other setter stores the value as passed.
    ''' </summary>
    Private strNombre As String
    Private strEmail As String
    Private strContacto As String
    Private strContribuyenteID As String
    Private strDireccion1 As String
    Private strDireccion2 As String
    Private strCiudad As String
    Private strEstado As String
    Private strCodigoPostal As String
    Private strPais As String
    Private strTelefono1 As String
    Private strTelefono2 As String
    Private strSMTP_ActivarSeguimiento As String
    Private strSMTP_Email As String
    ''' <summary>
    ''' The password is kept and returned as the same string it was given; nothing in this class
    ''' encodes or hides it.
    ''' </summary>
    Private strSMTP_Password As String
    Private strSMTP_TipoDeCuenta As String
    Private strSMTP_Puerto As String
    Private strIMP_Nombre As String
    ''' <summary>
    ''' No range check is made, so any Decimal, including a negative value or one above 100, is
    ''' stored.
    ''' </summary>
    Private decIMP_Porcentaje As Decimal
    Private strRutaRespaldo As String

    ''' <summary>
    ''' Returns the constant, so the value is the same before and after the constructor runs.
    ''' </summary>
    Public ReadOnly Property SetupID As String
        Get
            Return strSetupID
        End Get
    End Property
    Public Property Nombre As String
        Get
            Return strNombre
        End Get
        Set(value As String)
            ' A Nothing value is stored as is, and the getter then returns Nothing instead of the
            ' "" the constructor set.
            strNombre = value
        End Set
    End Property
    Public Property Email As String
        Get
            Return strEmail
        End Get
        Set(value As String)
            strEmail = value
        End Set
    End Property
    Public Property Contacto As String
        Get
            Return strContacto
        End Get
        Set(value As String)
            strContacto = value
        End Set
    End Property
    Public Property ContribuyenteID As String
        Get
            Return strContribuyenteID
        End Get
        Set(value As String)
            strContribuyenteID = value
        End Set
    End Property
    Public Property Direccion1 As String
        Get
            Return strDireccion1
        End Get
        Set(value As String)
            strDireccion1 = value
        End Set
    End Property
    Public Property Direccion2 As String
        Get
            Return strDireccion2
        End Get
        Set(value As String)
            strDireccion2 = value
        End Set
    End Property
    Public Property Ciudad As String
        Get
            Return strCiudad
        End Get
        Set(value As String)
            strCiudad = value
        End Set
    End Property
    Public Property Estado As String
        Get
            Return strEstado
        End Get
        Set(value As String)
            strEstado = value
        End Set
    End Property
    Public Property CodigoPostal As String
        Get
            Return strCodigoPostal
        End Get
        Set(value As String)
            strCodigoPostal = value
        End Set
    End Property
    Public Property Pais As String
        Get
            Return strPais
        End Get
        Set(value As String)
            strPais = value
        End Set
    End Property
    Public Property Telefono1 As String
        Get
            Return strTelefono1
        End Get
        Set(value As String)
            strTelefono1 = value
        End Set
    End Property
    Public Property Telefono2 As String
        Get
            Return strTelefono2
        End Get
        Set(value As String)
            strTelefono2 = value
        End Set
    End Property
    ''' <summary>
    ''' Stored as free text. The accepted values are not checked here.
    ''' </summary>
    Public Property SMTP_ActivarSeguimiento As String
        Get
            Return strSMTP_ActivarSeguimiento
        End Get
        Set(value As String)
            ' Any text is kept as given, including "" and Nothing.
            strSMTP_ActivarSeguimiento = value
        End Set
    End Property

    Public Property SMTP_Email As String
        Get
            Return strSMTP_Email
        End Get
        Set(value As String)
            strSMTP_Email = value
        End Set
    End Property
    Public Property SMTP_Password As String
        Get
            Return strSMTP_Password
        End Get
        Set(value As String)
            ' This is replaced on each set, and an empty string is stored like any other value.
            strSMTP_Password = value
        End Set
    End Property
    Public Property SMTP_TipoDeCuenta As String
        Get
            Return strSMTP_TipoDeCuenta
        End Get
        Set(value As String)
            strSMTP_TipoDeCuenta = value
        End Set
    End Property
    ''' <summary>
    ''' The port is kept as a string, so it is not validated as a number.
    ''' </summary>
    Public Property SMTP_Puerto As String
        Get
            Return strSMTP_Puerto
        End Get
        Set(value As String)
            ' A value such as "abc" or "" is kept unchanged, so callers must parse it and handle
            ' failure themselves.
            strSMTP_Puerto = value
        End Set
    End Property
    Public Property IMP_Nombre As String
        Get
            Return strIMP_Nombre
        End Get
        Set(value As String)
            ' This is the tax name paired with IMP_Porcentaje, but the two are set separately and
            ' nothing keeps them consistent.
            strIMP_Nombre = value
        End Set
    End Property
    Public Property IMP_Porcentaje As Decimal
        Get
            ' As a Decimal this can never be Nothing, so a fresh instance returns 0.
            Return decIMP_Porcentaje
        End Get
        Set(value As Decimal)
            decIMP_Porcentaje = value
        End Set
    End Property
    ''' <summary>
    ''' The setter rewrites the value, but the constructor fills the field directly. Only values set
    ''' through this property are normalised.
    ''' </summary>
    Public Property RutaRespaldo As String
        Get
            ' Replace makes one left-to-right pass over separate pairs, so three backslashes come
            ' back as two and four come back as two.
            Return strRutaRespaldo
        End Get
        Set(value As String)
            ' Collapses doubled backslashes, so C:\\Respaldos\\ becomes C:\Respaldos\. A Nothing
            ' value throws here.
            strRutaRespaldo = value.Replace("\\", "\")
        End Set
    End Property
    ''' <summary>
    ''' Every string starts as "", so no getter returns Nothing unless a setter is given Nothing.
    ''' </summary>
    Public Sub New()
        ' The fields are filled in declaration order, and none of these assignments depends on
        ' another.
        strNombre = ""
        strEmail = ""
        strContacto = ""
        strContribuyenteID = ""
        strDireccion1 = ""
        strDireccion2 = ""
        strCiudad = ""
        strEstado = ""
        strCodigoPostal = ""
        strPais = ""
        strTelefono1 = ""
        strTelefono2 = ""
        strSMTP_ActivarSeguimiento = ""
        strSMTP_Email = ""
        strSMTP_Password = ""
        strSMTP_TipoDeCuenta = ""
        strSMTP_Puerto = ""
        strIMP_Nombre = ""
        ' The Decimal field would already be 0, so this only states the starting rate.
        decIMP_Porcentaje = 0
        ' Assigning the field directly skips the setter's Replace call, which is harmless here
        ' because "" contains no backslashes.
        strRutaRespaldo = ""
    End Sub
End Class
