''' <summary>
''' Holds a supplier's master data: identifier, name, contact and address details, tax registration,
''' commercial terms (discount, credit days, credit limit, available credit) and comments.
''' Properties store and return their fields with no checks. The constructor starts every string
''' empty and every number at zero, except Status, which starts as Inactivo. No member compares
''' CreditoDisponible with LimiteCredito or recalculates it, so callers that change either figure
''' must keep the other in step.
''' </summary>
Public Class clsProveedor
    Private strProveedorID As String
    Private strNombre As String
    Private strEmail As String
    Private strRegContribuyente As String
    ''' <summary>
    ''' Declared among the instance fields but a constant, so all instances share it and it cannot
    ''' be changed.
    ''' </summary>
    Private Const strSetupID As String = "CSM"
    ''' <summary>
    ''' Defaults to Inactivo rather than empty, so a new supplier is inactive until a caller sets
    ''' another status.
    ''' </summary>
    Private strStatus As String
    Private strContacto As String
    Private strDireccion As String
    Private strDireccion2 As String
    Private strCiudad As String
    Private strEstado As String
    Private strCodigoPostal As String
    Private strPais As String
    Private strTelefono As String
    Private strTelefono2 As String
    Private decPcjteDescuento As Decimal
    Private intDiasCredido As Integer
    ''' <summary>
    ''' LimiteCredito and CreditoDisponible are separate fields. With a limit of 5000 and 1200 owed,
    ''' CreditoDisponible reads 3800 only if a caller stores 3800.
    ''' </summary>
    Private decLimiteCredito As Decimal
    Private decCreditoDisponible As Decimal
    Private strComentarios As String

    Public Property ProveedorID As String
        Get
            Return strProveedorID
        End Get
        Set(value As String)
            strProveedorID = value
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
    ''' Stored as given; nothing checks the address format.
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

    Public ReadOnly Property SetupID As String
        Get
            Return strSetupID
        End Get
    End Property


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

    Public Property Direccion As String
        Get
            Return strDireccion
        End Get
        Set(value As String)
            strDireccion = value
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

    Public Property Telefono As String
        Get
            Return strTelefono
        End Get
        Set(value As String)
            strTelefono = value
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
    ''' The property name PctjeDecuento is kept as is and backs decPcjteDescuento.
    ''' </summary>
    Public Property PctjeDecuento As Decimal
        Get
            Return decPcjteDescuento
        End Get
        Set(value As Decimal)
            decPcjteDescuento = value
        End Set
    End Property

    Public Property DiasCredito As Decimal
        Get
            Return intDiasCredido
        End Get
        Set(value As Decimal)
            intDiasCredido = value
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

    Public Property CreditoDisponible As Decimal
        Get
            Return decCreditoDisponible
        End Get
        Set(value As Decimal)
            decCreditoDisponible = value
        End Set
    End Property

    Public Property Comentarios As String
        Get
            Return strComentarios
        End Get
        Set(value As String)
            strComentarios = value
        End Set
    End Property

    Public Sub New()
        strProveedorID = ""
        strNombre = ""
        strEmail = ""
        strRegContribuyente = ""
        ' The only non-empty default besides the setup code; every other string starts empty.
        strStatus = "Inactivo"
        strContacto = ""
        strDireccion = ""
        strDireccion2 = ""
        strCiudad = ""
        strEstado = ""
        strCodigoPostal = ""
        strPais = ""
        strTelefono = ""
        strTelefono2 = ""
        ' Numeric terms start at zero until a caller sets them.
        decPcjteDescuento = 0
        intDiasCredido = 0
        decLimiteCredito = 0
        decCreditoDisponible = 0
        strComentarios = ""

    End Sub

End Class
