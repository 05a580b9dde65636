''' <summary>
''' Holds one miscellaneous expense record as a plain data object. The constructor sets every string
''' to an empty string, the date to the current moment and the amount to zero. Each property then
''' reads or writes its backing field with no validation or conversion. Nothing here computes,
''' persists or checks values, so callers that fill the object must keep any rule about status,
''' payment form or amount sign.
''' </summary>
Public Class ClsOtrosEgresos
    'Propiedades
    Private strEgresoID As String
    Private detFecha As DateTime
    Private strStatus As String
    Private strProveedorID As String
    Private strConcepto As String
    Private strFormaPago As String
    Private strReferencia As String
    Private strObservaciones As String
    Private decImporte As Decimal
    ''' <summary>
    ''' Fixed at compile time, so every instance reports the same SetupID and no caller can change
    ''' it. The read-only property below is its only outlet.
    ''' </summary>
    Private Const strSetupID As String = "CSM"

    ''' <summary>
    ''' Friend members are visible only inside this assembly, even though the class itself is
    ''' Public.
    ''' </summary>
    Friend Property EgresoID As String
        Get
            Return strEgresoID
        End Get
        Set(value As String)
            strEgresoID = value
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

    Friend Property ProveedorID As String
        Get
            Return strProveedorID
        End Get
        Set(value As String)
            strProveedorID = value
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

    Public Sub New()
        strProveedorID = ""
        strConcepto = ""
        strFormaPago = ""
        strEgresoID = ""
        strObservaciones = ""
        strReferencia = ""
        strStatus = ""
        ' Uses the local clock at construction, so an unassigned Fecha shows when the object was
        ' created rather than a stored value.
        detFecha = Now
        decImporte = 0
    End Sub
End Class
