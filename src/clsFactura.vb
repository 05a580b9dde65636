''' <summary>
''' Holds one invoice in memory: identifiers, customer, issue and due dates, credit days, and the
''' amounts from subtotal through discount and tax to total, then payments and balance, plus a
''' LoteSalida value and a status. Every property is a plain get/set over its own field, so none of
''' the amounts is derived from another here. Code that changes SubTotal or a percentage must set
''' the dependent amounts and Saldo itself. SetupID is fixed to the same 'CSM' key that clsExportar
''' uses to query the setup table, and the constructor puts every field in a known empty or zero
''' state.
''' </summary>
Public Class clsFactura
    Private strFacturaID As String
    Private strSerie As String
    Private strVieneOs As String
    Private strClienteID As String
    Private dateFecha As Date
    Private dateFechaVencimiento As Date
    Private strReferencia As String
    Private strComentarios As String
    ''' <summary>
    ''' Credit days and FechaVencimiento are independent fields; setting one does not move the
    ''' other.
    ''' </summary>
    Private intDiasCredito As Integer
    Private decSubTotal As Decimal
    Private decPctjeDesc As Decimal
    Private decImporteDesc As Decimal
    ''' <summary>
    ''' No property keeps this equal to the subtotal minus the discount amount; it holds whatever
    ''' value was last assigned.
    ''' </summary>
    Private decSubTotalConDesc As Decimal
    Private decPctjeImpuesto As Decimal
    Private decImpuesto As Decimal
    Private decTotal As Decimal
    Private decTotalPagos As Decimal
    ''' <summary>
    ''' Stored rather than computed from Total and TotalPagos, so it goes stale if either of those
    ''' changes without Saldo being reassigned.
    ''' </summary>
    Private decSaldo As Decimal
    Private strLoteSalida As String
    Private strStatus As String
    ''' <summary>
    ''' A constant rather than a field, so every invoice reports the same setup key and no instance
    ''' can change it.
    ''' </summary>
    Private Const strSetupID As String = "CSM"

    Public Property FacturaID As String
        Get
            Return strFacturaID
        End Get
        Set(value As String)
            strFacturaID = value
        End Set
    End Property
    Public Property Serie As String
        Get
            Return strSerie
        End Get
        Set(value As String)
            strSerie = value
        End Set
    End Property
    Public Property VieneDeOS As String
        Get
            Return strVieneOs
        End Get
        Set(value As String)
            strVieneOs = value
        End Set
    End Property
    Public Property ClienteID As String
        Get
            Return strClienteID
        End Get
        Set(value As String)
            strClienteID = value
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
    Public Property FechaVencimiento As Date
        Get
            Return dateFechaVencimiento
        End Get
        Set(value As Date)
            dateFechaVencimiento = value
        End Set
    End Property
    Public Property Referencia As String
        Get
            Return strReferencia
        End Get
        Set(value As String)
            strReferencia = value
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
    Public Property DiasCredito As Integer
        Get
            Return intDiasCredito
        End Get
        Set(value As Integer)
            intDiasCredito = value
        End Set
    End Property
    Public Property SubTotal As Decimal
        Get
            Return decSubTotal
        End Get
        Set(value As Decimal)
            decSubTotal = value
        End Set
    End Property
    Public Property PctjeDescuento As Decimal
        Get
            Return decPctjeDesc
        End Get
        Set(value As Decimal)
            decPctjeDesc = value
        End Set
    End Property


    Public Property ImporteDescuento As Decimal
        Get
            Return decImporteDesc
        End Get
        Set(value As Decimal)
            decImporteDesc = value
        End Set
    End Property
    Public Property SubTotalConDesc As Decimal
        Get
            Return decSubTotalConDesc
        End Get
        Set(value As Decimal)
            decSubTotalConDesc = value
        End Set
    End Property
    Public Property PctjeImpuesto As Decimal
        Get
            Return decPctjeImpuesto
        End Get
        Set(value As Decimal)
            decPctjeImpuesto = value
        End Set
    End Property
    Public Property Impuesto As Decimal
        Get
            Return decImpuesto
        End Get
        Set(value As Decimal)
            decImpuesto = value
        End Set
    End Property
    Public Property Total As Decimal
        Get
            Return decTotal
        End Get
        Set(value As Decimal)
            decTotal = value
        End Set
    End Property
    Public Property TotalPagos As Decimal
        Get
            Return decTotalPagos
        End Get
        Set(value As Decimal)
            decTotalPagos = value
        End Set
    End Property
    Public Property Saldo As Decimal
        Get
            Return decSaldo
        End Get
        Set(value As Decimal)
            decSaldo = value
        End Set
    End Property
    Public Property LoteSalida As String
        Get
            Return strLoteSalida
        End Get
        Set(value As String)
            strLoteSalida = value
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
    ''' <summary>
    ''' Read-only, and the only property in this class without a setter.
    ''' </summary>
    Public ReadOnly Property SetupID As String
        Get
            Return strSetupID
        End Get
    End Property
    ''' <summary>
    ''' Strings start as empty text rather than Nothing, so callers can concatenate or compare them
    ''' without null checks; numbers start at zero.
    ''' </summary>
    Public Sub New()
        strFacturaID = ""
        strSerie = ""
        strVieneOs = ""
        strClienteID = ""
        ' New Date() is the minimum Date value, not the current date, so both dates stay there
        ' until a caller sets them.
        dateFecha = New Date()
        dateFechaVencimiento = New Date()
        strReferencia = ""
        strComentarios = ""
        intDiasCredito = 0
        decSubTotal = 0
        decPctjeDesc = 0
        decImporteDesc = 0
        decSubTotalConDesc = 0
        decPctjeImpuesto = 0
        decImpuesto = 0
        decTotal = 0
        decTotalPagos = 0
        decSaldo = 0
        strLoteSalida = ""
        strStatus = ""
    End Sub
End Class
