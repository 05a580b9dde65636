''' <summary>
''' Holds the header of an inventory transaction: identifier, type, date, status, Manejo, source and
''' destination warehouses, total quantity, total amount, creation date and observations. Values are
''' stored as given. The totals are plain fields, not sums of any lines, and nothing here checks
''' that the warehouses differ or that the dates are in order. The constructor clears the strings,
''' zeroes the totals and leaves both dates at the default Date value.
''' </summary>
Public Class clsTranssaccionesInventario
    'Propiedades a utilizar
    Private strID As String
    Private strTipoTransaccion As String
    Private dateFecha As Date
    Private strStatus As String
    Private strManejo As String
    Private strAlmacenOrigen As String
    Private strAlmacenDestino As String
    ''' <summary>
    ''' Decimal totals keep exact fractions, so 0.5 plus 0.25 is stored as exactly 0.75.
    ''' </summary>
    Private decTotalCantidad As Decimal
    Private decTotalImporte As Decimal
    ''' <summary>
    ''' Separate from Fecha; nothing here copies one into the other, so both must be assigned.
    ''' </summary>
    Private dateFechaCreacion As Date
    Private Const strSetupID As String = "CSM"
    Private strObservaciones As String


    'Getters y Setters
    Public Property ID As String
        Get
            Return strID
        End Get
        Set(value As String)
            strID = value
        End Set
    End Property

    Public Property TipoTransaccion As String
        Get
            Return strTipoTransaccion
        End Get
        Set(value As String)
            strTipoTransaccion = value
        End Set
    End Property

    Public Property Fecha As Date
        Get
            Return dateFecha
        End Get
        Set(value As Date)
            dateFecha = value
        End Set
    End Property

    Public Property Status As String
        Get
            Return strStatus
        End Get
        Set(value As String)
            strStatus = value
        End Set
    End Property

    Public Property Manejo As String
        Get
            Return strManejo
        End Get
        Set(value As String)
            strManejo = value
        End Set
    End Property

    Public Property AlmacenOrigen As String
        Get
            Return strAlmacenOrigen
        End Get
        Set(value As String)
            strAlmacenOrigen = value
        End Set
    End Property

    Public Property AlmacenDestino As String
        Get
            Return strAlmacenDestino
        End Get
        Set(value As String)
            strAlmacenDestino = value
        End Set
    End Property

    Public Property TotalCantidad As Decimal
        Get
            Return decTotalCantidad
        End Get
        Set(value As Decimal)
            decTotalCantidad = value
        End Set
    End Property

    Public Property TotalImporte As Decimal
        Get
            Return decTotalImporte
        End Get
        Set(value As Decimal)
            decTotalImporte = value
        End Set
    End Property

    Public Property FechaCreacion As Date
        Get
            Return dateFechaCreacion
        End Get
        Set(value As Date)
            dateFechaCreacion = value
        End Set
    End Property

    Public Property Observaciones As String
        Get
            Return strObservaciones
        End Get
        Set(value As String)
            strObservaciones = value
        End Set
    End Property

    Public ReadOnly Property SetupID As String
        Get
            Return strSetupID
        End Get
    End Property


    Public Sub New()
        'inicializa variables
        strID = ""
        strTipoTransaccion = ""
        ' Nothing gives a Date its default minimum value, not a null, so by type alone an
        ' unassigned date cannot be told apart from that value.
        dateFecha = Nothing
        strStatus = ""
        strManejo = ""
        strAlmacenOrigen = ""
        strAlmacenDestino = ""
        decTotalCantidad = 0
        decTotalImporte = 0
        dateFechaCreacion = Nothing
        ' Set through the Observaciones property, whose setter only stores the value in
        ' strObservaciones, so the result matches a direct field assignment.
        Observaciones = ""
    End Sub

End Class
