''' <summary>
''' Holds a payment application made to a supplier as a header plus a list of nested ClsPagosProvDet
''' lines, one per invoice, each with its amount, balance and amount to pay. The header carries
''' supplier, application type, advance amounts, payment form and totals. The constructor fills
''' every field with an empty string, zero or the current time and creates an empty line list.
''' DatellesPago hands that list out by reference, so callers fill it directly. Header and lines
''' share only the PagoID string, and no member computes TotalAplicado, ImportePorAplicar or any
''' balance, so callers keep those figures consistent themselves.
''' </summary>
Public Class ClsPagosAProveedor
    Private strAplDePagoID As String
    Private fecFechaDeAplic As DateTime
    Private strProveedorID As String
    Private strTipoDeAplic As String
    Private strAnticipoID As String
    Private fecFechaAnticipo As DateTime
    ''' <summary>
    ''' Stored as Decimal despite the dbl prefix, so amounts keep exact cents.
    ''' </summary>
    Private dblImpAnticipo As Decimal
    Private dblSaldoAnticipo As Decimal
    Private strFormaDePago As String
    Private strReferencia As String
    Private dblImpPorAplicar As Decimal
    Private dblTotalAplicado As Decimal
    Private strStatus As String
    ''' <summary>
    ''' Assigned once in the constructor; with no setter on SetupID it cannot change after
    ''' construction.
    ''' </summary>
    Private strSetupID As String

    Private lstPagoDetalles As List(Of ClsPagosProvDet)
    Friend Property PagoID As String
        Get
            Return strAplDePagoID
        End Get
        Set(value As String)
            strAplDePagoID = value
        End Set
    End Property

    Friend Property Fecha As DateTime
        Get
            Return fecFechaDeAplic
        End Get
        Set(value As DateTime)
            fecFechaDeAplic = value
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

    Friend Property TipoAplicacion As String
        Get
            Return strTipoDeAplic
        End Get
        Set(value As String)
            strTipoDeAplic = value
        End Set
    End Property

    Friend Property AnticipoID As String
        Get
            Return strAnticipoID
        End Get
        Set(value As String)
            strAnticipoID = value
        End Set
    End Property

    Friend Property FechaAnticipo As DateTime
        Get
            Return fecFechaAnticipo
        End Get
        Set(value As DateTime)
            fecFechaAnticipo = value
        End Set
    End Property

    Friend Property ImporteAnticipo As Decimal
        Get
            Return dblImpAnticipo
        End Get
        Set(value As Decimal)
            dblImpAnticipo = value
        End Set
    End Property

    Friend Property SaldoAnticipo As Decimal
        Get
            Return dblSaldoAnticipo
        End Get
        Set(value As Decimal)
            dblSaldoAnticipo = value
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

    Friend Property ImportePorAplicar As Decimal
        Get
            Return dblImpPorAplicar
        End Get
        Set(value As Decimal)
            dblImpPorAplicar = value
        End Set
    End Property

    Friend Property TotalAplicado As Decimal
        Get
            Return dblTotalAplicado
        End Get
        Set(value As Decimal)
            dblTotalAplicado = value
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

    Friend ReadOnly Property SetupID As String
        Get
            Return strSetupID
        End Get
    End Property

    ''' <summary>
    ''' Both getter and setter pass the list reference itself. Assigning Nothing leaves the payment
    ''' with no list until a new one is set.
    ''' </summary>
    Friend Property DatellesPago As List(Of ClsPagosProvDet)
        Get
            Return lstPagoDetalles
        End Get
        Set(value As List(Of ClsPagosProvDet))
            lstPagoDetalles = value
        End Set
    End Property


    Public Sub New()
        strAplDePagoID = ""
        ' Each use of Now reads the clock again, so the two default dates on a fresh instance may
        ' not be identical.
        fecFechaDeAplic = Now
        strProveedorID = ""
        strTipoDeAplic = ""
        strAnticipoID = ""
        fecFechaAnticipo = Now
        dblImpAnticipo = 0
        dblSaldoAnticipo = 0
        strFormaDePago = ""
        strReferencia = ""
        ' Starts at zero. A value such as 1000, with lines whose ImportePagar values total 800, is
        ' accepted as is, because nothing here compares the two.
        dblImpPorAplicar = 0
        dblTotalAplicado = 0
        strStatus = ""
        strSetupID = "CSM"
        ' Set through the property so that a new payment always starts with an empty, usable list
        ' of lines.
        DatellesPago = New List(Of ClsPagosProvDet)
    End Sub

    ''' <summary>
    ''' Nested line type, reachable as ClsPagosAProveedor.ClsPagosProvDet. Each instance stands
    ''' alone and knows its payment only through PagoID.
    ''' </summary>
    Public Class ClsPagosProvDet
        Private intLineaID As Integer
        Private strPagoID As String
        Private strFactura As String
        Private strRef As String
        Private datFechaFactura As DateTime
        Private decImporteFactura As Decimal
        Private decSaldoFactura As Decimal
        Private decImporteAPagar As Decimal
        Private strStpID As String

        ''' <summary>
        ''' Starts at zero and is not assigned automatically, so uniqueness within a payment depends
        ''' on the caller.
        ''' </summary>
        Friend Property LineaID As Integer
            Get
                Return intLineaID
            End Get
            Set(value As Integer)
                intLineaID = value
            End Set
        End Property

        Friend Property PagoID As String
            Get
                Return strPagoID
            End Get
            Set(value As String)
                strPagoID = value
            End Set
        End Property

        Friend Property NoFactura As String
            Get
                Return strFactura
            End Get
            Set(value As String)
                strFactura = value
            End Set
        End Property

        Friend Property Refer As String
            Get
                Return strRef
            End Get
            Set(value As String)
                strRef = value
            End Set
        End Property

        Friend Property FechaFactura As DateTime
            Get
                Return datFechaFactura
            End Get
            Set(value As DateTime)
                datFechaFactura = value
            End Set
        End Property

        Friend Property ImporteFactura As Decimal
            Get
                Return decImporteFactura
            End Get
            Set(value As Decimal)
                decImporteFactura = value
            End Set
        End Property

        Friend Property SaldoFactura As Decimal
            Get
                Return decSaldoFactura
            End Get
            Set(value As Decimal)
                decSaldoFactura = value
            End Set
        End Property

        ''' <summary>
        ''' Holds what this payment applies to the invoice. Nothing here limits it to SaldoFactura
        ''' or to positive values.
        ''' </summary>
        Friend Property ImportePagar As Decimal
            Get
                Return decImporteAPagar
            End Get
            Set(value As Decimal)
                decImporteAPagar = value
            End Set
        End Property

        Friend ReadOnly Property SetupID As String
            Get
                Return strStpID
            End Get
        End Property
        Public Sub New()
            intLineaID = 0
            strPagoID = ""
            strFactura = ""
            strRef = ""
            datFechaFactura = Now
            decImporteFactura = 0
            decSaldoFactura = 0
            decImporteAPagar = 0
            ' Set only here; the read-only SetupID property exposes it.
            strStpID = "CSM"
        End Sub
    End Class
End Class
