''' <summary>
''' Holds an advance for a ClienteID: registration date, payment form, reference, amount, balance
''' and status. Members are Protected Friend, so the same assembly and derived classes can use them.
''' The setup identifier is fixed to "CSM".
''' </summary>
Public Class ClsAnticiposClientes
    Private strAnticipoID As String = ""
    ''' <summary>
    ''' The initializer runs for every new instance before the constructor body, so each object gets
    ''' its own creation time, not one shared value.
    ''' </summary>
    Private datFechaRegistro As Date = Now
    Private strClienteID As String = ""
    Private strFormaPago As String
    Private strReferencia As String
    Private decImporte As Decimal
    Private decSaldo As Decimal
    ''' <summary>
    ''' Has no initializer of its own; its starting value comes only from the constructor.
    ''' </summary>
    Private strStatus As String
    Private Const strSetupID As String = "CSM"
    Protected Friend Property AnticipoID As String
        Get
            Return strAnticipoID
        End Get
        Set(value As String)
            strAnticipoID = value
        End Set
    End Property
    Protected Friend Property FechaRegistro As Date
        Get
            Return datFechaRegistro
        End Get
        Set(value As Date)
            datFechaRegistro = value
        End Set
    End Property
    Protected Friend Property ClienteID As String
        Get
            Return strClienteID
        End Get
        Set(value As String)
            strClienteID = value
        End Set
    End Property
    Protected Friend Property FormaPago As String
        Get
            Return strFormaPago
        End Get
        Set(value As String)
            strFormaPago = value
        End Set
    End Property
    Protected Friend Property Referencia As String
        Get
            Return strReferencia
        End Get
        Set(value As String)
            strReferencia = value
        End Set
    End Property
    Protected Friend Property Importe As Decimal
        Get
            Return decImporte
        End Get
        Set(value As Decimal)
            decImporte = value
        End Set
    End Property
    Protected Friend Property Saldo As Decimal
        Get
            Return decSaldo
        End Get
        Set(value As Decimal)
            decSaldo = value
        End Set
    End Property
    Protected Friend Property Status As String
        Get
            Return strStatus
        End Get
        Set(value As String)
            strStatus = value
        End Set
    End Property
    Protected Friend ReadOnly Property SetupID As String
        Get
            Return strSetupID
        End Get
    End Property

    ''' <summary>
    ''' Starts Importe and Saldo at zero and Status at "En Captura", whereas the supplier advance
    ''' leaves its status empty.
    ''' </summary>
    Public Sub New()
        Importe = 0
        Saldo = 0
        Status = "En Captura"
    End Sub
End Class
