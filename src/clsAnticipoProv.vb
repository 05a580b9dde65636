''' <summary>
''' Holds an advance for a ProveedorID: registration date, payment form, reference, amount,
''' remaining balance and status. All members are Friend, so only code in the same assembly can read
''' or set them. The setup identifier is the constant "CSM" and cannot be changed.
''' </summary>
Public Class ClsAnticipoProv
    Private strAnticipoID As String = ""
    Private detFechaRegistro As Date
    Private strProveedorID As String = ""
    ''' <summary>
    ''' Unlike the ID, supplier and status fields, the payment form and reference have no
    ''' initializer and stay Nothing until set.
    ''' </summary>
    Private strFormaDePago As String
    Private strReferencia As String
    Private decImporte As Decimal
    Private decSaldo As Decimal
    Private strStatus As String = ""
    Private Const strSetupID As String = "CSM"

    Friend Property AnticipoID As String
        Get
            Return strAnticipoID
        End Get
        Set(value As String)
            strAnticipoID = value
        End Set
    End Property
    Friend Property FechaRegistro As Date
        Get
            Return detFechaRegistro
        End Get
        Set(value As Date)
            detFechaRegistro = value
        End Set
    End Property
    Friend Property ProveedorID As String
        Get
            Return strProveedorID
        End Get
        Set(value As String)
            strProveedorID = value
        End Set
    End Property
    Friend Property FormaDePago As String
        Get
            Return strFormaDePago
        End Get
        Set(value As String)
            strFormaDePago = value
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
    Friend Property Importe As Decimal
        Get
            Return decImporte
        End Get
        Set(value As Decimal)
            decImporte = value
        End Set
    End Property
    Friend Property Saldo As Decimal
        Get
            Return decSaldo
        End Get
        Set(value As Decimal)
            decSaldo = value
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
    ''' <summary>
    ''' Typed as Object although it always returns the String constant, so callers that need a
    ''' String must convert it.
    ''' </summary>
    Friend ReadOnly Property SetupID As Object
        Get
            Return strSetupID
        End Get
    End Property

    ''' <summary>
    ''' Stamps FechaRegistro with the current local date and time, and starts Importe and Saldo at
    ''' zero; nothing here keeps Saldo tied to Importe afterwards.
    ''' </summary>
    Public Sub New()
        detFechaRegistro = Now
        decImporte = 0
        decSaldo = 0
    End Sub
End Class
