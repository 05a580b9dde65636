''' <summary>
''' Customer record. Every text field except Email starts as an empty string.
''' </summary>
Public Class clsCliente
    ''' <summary>
    ''' The customer key starts empty, and nothing in this class checks its format or whether it is
    ''' unique.
    ''' </summary>
    Private strClienteID As String = ""
    Private strNombre As String = ""
    ''' <summary>
    ''' There is no initializer, so Email is Nothing on a new instance and code reading it must
    ''' allow for that.
    ''' </summary>
    Private strEmail As String
    ''' <summary>
    ''' The tax registration is held as free text, with no format check, so separators and leading
    ''' zeros are kept exactly as entered.
    ''' </summary>
    Private strRegContribuyente As String = ""
    ''' <summary>
    ''' The constant has the same text as the one in clsArticulo but is declared separately, so
    ''' editing one leaves the other unchanged.
    ''' </summary>
    Private Const strSetupID As String = "CSM"
    ''' <summary>
    ''' Starts empty, unlike clsAlmacen, which defaults to "Activo".
    ''' </summary>
    Private strStatus As String = ""
    Private strContacto As String = ""
    Private strDireccion1 As String = ""
    Private strDireccion2 As String = ""
    Private strCiudad As String = ""
    Private strEstado As String = ""
    Private strCodigoPostal As String = ""
    Private strPais As String = ""
    Private strTelefono1 As String = ""
    Private strTelefono2 As String = ""
    ''' <summary>
    ''' Stored as given, with no range check.
    ''' </summary>
    Private decPctjeDescuento As Decimal = 0
    ''' <summary>
    ''' Whole days, and 0 on a new customer.
    ''' </summary>
    Private intDiasDeCredito As Integer = 0
    ''' <summary>
    ''' Nothing here compares the limit with CreditoDisponible, so a limit of 1000 can sit beside an
    ''' available credit of 5000.
    ''' </summary>
    Private decLimiteCredito As Decimal = 0
    ''' <summary>
    ''' Stored separately from LimiteCredito and never recalculated here. Setting LimiteCredito to
    ''' 3000 leaves an earlier CreditoDisponible of 5000 untouched.
    ''' </summary>
    Private decCreditoDisponible As Decimal = 0
    Private strComentarios As String = ""

    ''' <summary>
    ''' These properties are Public, so they are reachable from outside the assembly, unlike the
    ''' Friend properties of clsArticulo.
    ''' </summary>
    Public Property ClienteID As String
        Get
            Return strClienteID
        End Get
        Set(value As String)
            strClienteID = value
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
    ''' <summary>
    ''' The getter hands back whatever is stored, including Nothing, so calling a member such as
    ''' Length on an unset value throws a NullReferenceException; String.IsNullOrEmpty handles both
    ''' the unset and the empty case.
    ''' </summary>
    Public Property Email As String
        Get
            Return strEmail
        End Get
        Set(value As String)
            strEmail = value
        End Set
    End Property

    Public Property RegContribuyente As String
        Get
            Return strRegContribuyente
        End Get
        Set(value As String)
            strRegContribuyente = value
        End Set
    End Property

    ''' <summary>
    ''' The property is read-only, and every instance returns the same constant.
    ''' </summary>
    Public ReadOnly Property SetupID As String
        Get
            Return strSetupID
        End Get

    End Property

    ''' <summary>
    ''' Any text is accepted here. An unset customer reads as an empty string, while an unset
    ''' clsArticulo reads as "Inactivo", so the same check can give different answers for the two
    ''' types.
    ''' </summary>
    Public Property Status As String
        Get
            Return strStatus
        End Get
        Set(value As String)
            strStatus = value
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
    ''' The setter accepts negatives and values above 100 alike; for example, -5 and 150 are both
    ''' stored unchanged.
    ''' </summary>
    Public Property PctjeDescuento As Decimal
        Get
            Return decPctjeDescuento
        End Get
        Set(value As Decimal)
            decPctjeDescuento = value
        End Set
    End Property

    ''' <summary>
    ''' As an Integer it cannot hold part days, so 2.5 cannot be stored, though negative values are
    ''' accepted.
    ''' </summary>
    Public Property DiasDeCredito As Integer
        Get
            Return intDiasDeCredito
        End Get
        Set(value As Integer)
            intDiasDeCredito = value
        End Set
    End Property

    Public Property LimiteCredito As Decimal
        Get
            Return decLimiteCredito
        End Get
        Set(value As Decimal)
            decLimiteCredito = value
        End Set
    End Property

    ''' <summary>
    ''' The setter stores the value as given and does not compare it with LimiteCredito, so keeping
    ''' the two consistent falls to the code that sets them.
    ''' </summary>
    Public Property CreditoDisponible As Decimal
        Get
            Return decCreditoDisponible
        End Get
        Set(value As Decimal)
            decCreditoDisponible = value
        End Set
    End Property

    ''' <summary>
    ''' Free text with no length limit in this class; any cap would come from wherever the value is
    ''' saved.
    ''' </summary>
    Public Property Comentarios As String
        Get
            Return strComentarios
        End Get
        Set(value As String)
            strComentarios = value
        End Set
    End Property
    ''' <summary>
    ''' All fields keep their initializers, and nothing is loaded here.
    ''' </summary>
    Public Sub New()
    End Sub


End Class
