''' <summary>
''' Carries one software licence record: serial key, product and version, customer and email,
''' machine identifiers, licence class and type, activation, expiry and last-use dates, purchase
''' number, status and a user count. Properties declared without an access modifier are public by
''' Visual Basic default, and each one only reads or writes its backing field. The constructor fills
''' the strings with empty text, the three dates with one fixed value and the status with V.
''' </summary>
Public Class ClsLicencia
    Private strSerialKey As String
    Private strSoftwareId As String
    Private strVersionID As String
    Private strCliente As String
    Private strEmail As String
    Private strCpuID As String
    Private strHddSN As String
    Private strOpSystem As String
    Private strLicClass As String
    Private strLicType As String
    Private dtFechaActivacion As Date
    Private dtFechaTermino As Date
    Private dtFechaUltUso As Date
    Private strNumCompra As String
    Private strStatus As String
    Private strOsPlatform As String
    Private strOsVersion As String
    Private intNumUsers As Integer

    Property SerialKey() As String
        Get
            Return strSerialKey
        End Get
        Set(ByVal Value As String)
            strSerialKey = Value
        End Set
    End Property

    Property Software() As String
        Get
            Return strSoftwareId
        End Get
        Set(ByVal Value As String)
            strSoftwareId = Value
        End Set
    End Property

    Property Version() As String
        Get
            Return strVersionID
        End Get
        Set(ByVal Value As String)
            strVersionID = Value
        End Set
    End Property

    Property Cliente() As String
        Get
            Return strCliente
        End Get
        Set(ByVal Value As String)
            strCliente = Value
        End Set
    End Property

    Property Email() As String
        Get
            Return strEmail
        End Get
        Set(ByVal Value As String)
            strEmail = Value
        End Set
    End Property

    ''' <summary>
    ''' CpuID, Hddsn and OS hold whatever text the caller supplies; this class does not read the
    ''' machine itself.
    ''' </summary>
    Property CpuID() As String
        Get
            Return strCpuID
        End Get
        Set(ByVal Value As String)
            strCpuID = Value
        End Set
    End Property

    Property Hddsn() As String
        Get
            Return strHddSN
        End Get
        Set(ByVal Value As String)
            strHddSN = Value
        End Set
    End Property

    Property OS() As String
        Get
            Return strOpSystem
        End Get
        Set(ByVal Value As String)
            strOpSystem = Value
        End Set
    End Property

    Property LicClas() As String
        Get
            Return strLicClass
        End Get
        Set(ByVal Value As String)
            strLicClass = Value
        End Set
    End Property

    Property LicType() As String
        Get
            Return strLicType
        End Get
        Set(ByVal Value As String)
            strLicType = Value
        End Set
    End Property

    Property FechaActivacion() As Date
        Get
            Return dtFechaActivacion
        End Get
        Set(ByVal Value As Date)
            dtFechaActivacion = Value
        End Set
    End Property

    Property FechaTermino() As Date
        Get
            Return dtFechaTermino
        End Get
        Set(ByVal Value As Date)
            dtFechaTermino = Value
        End Set
    End Property

    ''' <summary>
    ''' Like the other dates, this starts at the fixed constructor value, not the current date.
    ''' </summary>
    Property Ultfechauso() As Date
        Get
            Return dtFechaUltUso
        End Get
        Set(ByVal Value As Date)
            dtFechaUltUso = Value
        End Set
    End Property

    Property NoCompra() As String
        Get
            Return strNumCompra
        End Get
        Set(ByVal Value As String)
            strNumCompra = Value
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

    Property OsPlatform() As String
        Get
            Return strOsPlatform
        End Get
        Set(ByVal Value As String)
            strOsPlatform = Value
        End Set
    End Property

    Property OsVersion() As String
        Get
            Return strOsVersion
        End Get
        Set(ByVal Value As String)
            strOsVersion = Value
        End Set
    End Property

    ''' <summary>
    ''' Never assigned in the constructor, so it starts at the Integer default of zero.
    ''' </summary>
    Property UsNumber() As Integer
        Get
            Return intNumUsers
        End Get
        Set(ByVal Value As Integer)
            intNumUsers = Value
        End Set
    End Property

    Public Sub New()
        Me.strSerialKey = ""
        Me.strSoftwareId = ""
        Me.strVersionID = ""
        Me.strCliente = ""
        Me.strEmail = ""
        Me.strCpuID = ""
        Me.strHddSN = ""
        Me.strOpSystem = ""
        Me.strLicClass = ""
        Me.strLicType = ""
        ' A string literal assigned to a Date field is converted at run time using the current
        ' culture's date rules. Day and month are equal here, so the result does not depend on
        ' their order.
        Me.dtFechaActivacion = "01/01/2000"
        Me.dtFechaTermino = "01/01/2000"
        Me.dtFechaUltUso = "01/01/2000"
        Me.strNumCompra = ""
        ' Starts as V, unlike the empty strings around it, so a new object already carries a
        ' status.
        Me.strStatus = "V"
        ' Set through the properties instead of the fields; the setters only store the value, so
        ' the effect is the same.
        Me.OsPlatform = ""
        Me.OsVersion = ""

    End Sub

End Class
