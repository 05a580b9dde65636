''' <summary>
''' Holds one miscellaneous income record tied to a customer identifier, as a data object with no
''' behaviour of its own. The constructor gives every string an empty value, the date the current
''' local time and the amount zero. A fresh instance therefore never returns Nothing from a string
''' property until a caller assigns Nothing. Each property simply stores or returns its field;
''' amounts, status values and identifiers are neither validated nor derived here.
''' </summary>
Public Class ClsOtrosIngresos
    'Propiedades
    Private strIngresoID As String
    Private detFecha As DateTime
    Private strStatus As String
    Private strClienteID As String
    Private strConcepto As String
    Private strFormaPago As String
    Private strReferencia As String
    Private strObservaciones As String
    Private decImporte As Decimal
    ''' <summary>
    ''' Compile-time constant shared by all instances and exposed only through the read-only
    ''' SetupID.
    ''' </summary>
    Private Const strSetupID As String = "CSM"

    Friend Property IngresoID As String
        Get
            Return strIngresoID
        End Get
        Set(value As String)
            strIngresoID = value
        End Set
    End Property

    Friend Property Fecha As DateTime
        Get
            Return detFecha
        End Get
        Set(value As DateTime)
            detFecha = value
        End Set
    End Property

    Friend Property Status As String
        Get
            Return strStatus
        End Get
        Set(value As String)
            strStatus = value
        End Set
    End Property

    Friend Property ClienteID As String
        Get
            Return strClienteID
        End Get
        Set(value As String)
            strClienteID = value
        End Set
    End Property

    Friend Property Concepto As String
        Get
            Return strConcepto
        End Get
        Set(value As String)
            strConcepto = value
        End Set
    End Property

    Friend Property FormaPago As String
        Get
            Return strFormaPago
        End Get
        Set(value As String)
            strFormaPago = value
        End Set
    End Property

    Friend Property Referencia As String
        Get
            Return strReferencia
        End Get
        Set(value As String)
            strReferencia = value
        End Set
    End Property

    Friend Property Observaciones As String
        Get
            Return strObservaciones
        End Get
        Set(value As String)
            strObservaciones = value
        End Set
    End Property

    ''' <summary>
    ''' Decimal keeps exact base-ten cents, so adding 0.10 and 0.20 gives exactly 0.30 with no
    ''' binary rounding error.
    ''' </summary>
    Friend Property Importe As Decimal
        Get
            Return decImporte
        End Get
        Set(value As Decimal)
            decImporte = value
        End Set
    End Property

    Friend ReadOnly Property SetupID As String
        Get
            Return strSetupID
        End Get
    End Property
    'Metodos
    Public Sub New()
        'Inicializar las variables
        strClienteID = ""
        strConcepto = ""
        strFormaPago = ""
        strIngresoID = ""
        strObservaciones = ""
        strReferencia = ""
        strStatus = ""
        ' Evaluated once per construction, so two instances created a moment apart carry different
        ' default dates.
        detFecha = Now
        decImporte = 0
    End Sub

End Class
