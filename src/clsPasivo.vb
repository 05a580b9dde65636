''' <summary>
''' Holds one payable document for a supplier: number and series, VieneDeOS, dates, credit days, the
''' amount chain from SubTotal through discount and tax to Total, payments made, balance, reception
''' lot and status. Every value is stored exactly as given, and no amount, due date or balance is
''' computed here. The caller must therefore keep them consistent; for example, SubTotal 1000 with
''' PctjeDescuento 10 needs ImporteDescuento 100 and SubTotalConDesc 900 set explicitly. The
''' constructor clears every field and leaves both dates at the default Date value.
''' </summary>
Public Class clsPasivo

    Private strNoPasivo As String
    Private strSerie As String
    Private strVieneOs As String
    Private strProveedorID As String
    ''' <summary>
    ''' Date and DateTime are the same type in Visual Basic, so the DateTime properties below read
    ''' and write these fields with no conversion.
    ''' </summary>
    Private dateFechaPasivo As Date
    Private dateFechaVencimiento As Date
    Private strReferencia As String
    Private strComentarios As String
    ''' <summary>
    ''' Kept separately from FechaVencimiento; changing one does not move the other.
    ''' </summary>
    Private intDiasCredito As Integer
    Private decSubTotal As Decimal
    Private decPctjeDesc As Decimal
    Private decImporteDesc As Decimal
    Private decSubTotalConDesc As Decimal
    ''' <summary>
    ''' Setting PctjeImpuesto never updates Impuesto or Total; each of the three is stored exactly
    ''' as the caller gives it.
    ''' </summary>
    Private decPctjeImpuesto As Decimal
    Private decImpuesto As Decimal
    Private decTotal As Decimal
    Private decTotalPagos As Decimal
    ''' <summary>
    ''' Not derived from Total minus TotalPagos. With Total 1160 and TotalPagos 400, Saldo keeps its
    ''' last assigned value until a caller sets 760.
    ''' </summary>
    Private decSaldo As Decimal
    Private strLoteRec As String
    Private strStatus As String
    Private Const strSetupID As String = "CSM"

    ''' <summary>
    ''' Keeps its mixed-case name NoPAsivo. Visual Basic ignores case, so NoPasivo in calling code
    ''' refers to the same member.
    ''' </summary>
    Public Property NoPAsivo As String
        Get
            Return strNoPasivo
        End Get
        Set(value As String)
            strNoPasivo = value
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


    Public Property ProveedorID As String
        Get
            Return strProveedorID
        End Get
        Set(value As String)
            strProveedorID = value
        End Set
    End Property

    Public Property FechaPasivo As DateTime
        Get
            Return dateFechaPasivo
        End Get
        Set(value As DateTime)
            dateFechaPasivo = value
        End Set
    End Property

    Public Property FechaVencimiento As DateTime
        Get
            Return dateFechaVencimiento
        End Get
        Set(value As DateTime)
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

    Public Property LoteRecepcion As String
        Get
            Return strLoteRec
        End Get
        Set(value As String)
            strLoteRec = value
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

    Public ReadOnly Property SetupID As String
        Get
            Return strSetupID
        End Get
    End Property

    Public Sub New()
        strNoPasivo = ""
        strSerie = ""
        strVieneOs = ""
        strProveedorID = ""
        ' Assigning Nothing to a Date gives the type's default, the minimum DateTime, not a null,
        ' so an unset date still reads as a real value.
        dateFechaPasivo = Nothing
        dateFechaVencimiento = Nothing
        strReferencia = ""
        strComentarios = ""
        ' Numbers start at zero, and no property rejects negative values later.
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
        strLoteRec = ""
        strStatus = ""
    End Sub

End Class
