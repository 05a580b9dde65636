''' <summary>
''' Holds one service order in memory. It keeps the order ID; intake, closing and delivery dates;
''' status; customer and vehicle IDs with plates, make, model, year, colour and VIN; the service
''' template and description; follow-up fields and the next-service date; Gasolina and Kilometraje;
''' notes; the money totals from parts, other costs and labour through discount and tax to total,
''' payments and balance; and an invoice ID. Every property except FechaProxServicio only reads or
''' writes its field, so no total is computed from another here. SetupID has no setter and is fixed
''' to 'CSM' by the constructor.
''' </summary>
Public Class clsOrdenServicio
    Private strOrdenServicioID As String
    Private dateFechaIngreso As Date
    Private dateFechaCierre As Date
    Private dateFechaEntrega As Date
    Private strStatus As String
    Private strClienteID As String
    Private strVehiculoID As String
    Private strPlacas As String
    ''' <summary>
    ''' Make and model are kept as plain text IDs, and nothing here checks that the model belongs to
    ''' the make.
    ''' </summary>
    Private strMarcaID As String
    Private strModeloID As String
    ''' <summary>
    ''' The year is text, unlike the numeric Gasolina and Kilometraje.
    ''' </summary>
    Private strAno As String
    Private strColor As String
    Private strVIN As String
    Private strPlantillaOSID As String
    Private strNombrePlantillaOS As String
    Private strDescripcionServicio As String
    ''' <summary>
    ''' SeguimientoCte is an Integer while the next two follow-up fields are text; no code here
    ''' interprets or validates any of them.
    ''' </summary>
    Private intSeguimientoCte As Integer
    Private strSigServEn As String
    Private strTipoSecuenciaSeg As String
    ''' <summary>
    ''' Unlike the other dates, this one is stored as text; the FechaProxServicio property converts
    ''' it to and from Date.
    ''' </summary>
    Private dateFechaProxServicio As String
    Private intGasolina As Integer
    Private intKilometraje As Integer
    Private strObservaciones As String
    Private decTotalRef As Decimal
    Private decTotalOtrosGastos As Decimal
    Private decTotalManoObra As Decimal
    ''' <summary>
    ''' The subtotal, discount, tax and total fields are independent. Whatever changes
    ''' TotalRefacciones, TotalOtrosGastos or TotalManoObra must also reassign SubTotal and every
    ''' amount after it, down to Saldo.
    ''' </summary>
    Private decSubTotal As Decimal
    Private decPctjeDescuento As Decimal
    Private decImporteDescuento As Decimal
    Private decSubTotalConDescuento As Decimal
    Private decPctjeImpuesto As Decimal
    Private decImpuestos As Decimal
    Private decTotalOrdServicio As Decimal
    Private decTotalPagos As Decimal
    Private decSaldo As Decimal
    ''' <summary>
    ''' A field rather than a constant as in the other classes; with no setter it can change only
    ''' inside this class, and the constructor sets it to 'CSM'.
    ''' </summary>
    Private strSetupID As String
    Private strFacturaID As String

    Public Property OrdendeServicioID As String
        Get
            Return strOrdenServicioID
        End Get
        Set(value As String)
            strOrdenServicioID = value
        End Set
    End Property
    Public Property FechaIngreso As Date
        Get
            Return dateFechaIngreso
        End Get
        Set(value As Date)
            dateFechaIngreso = value
        End Set
    End Property
    Public Property FechaCierre As Date
        Get
            Return dateFechaCierre
        End Get
        Set(value As Date)
            dateFechaCierre = value
        End Set
    End Property
    Public Property FechaEntrega As Date
        Get
            Return dateFechaEntrega
        End Get
        Set(value As Date)
            dateFechaEntrega = value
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
    Public Property ClienteID As String
        Get
            Return strClienteID
        End Get
        Set(value As String)
            strClienteID = value
        End Set
    End Property
    Public Property VehiculoID As String
        Get
            Return strVehiculoID
        End Get
        Set(value As String)
            strVehiculoID = value
        End Set
    End Property
    Public Property Placas As String
        Get
            Return strPlacas
        End Get
        Set(value As String)
            strPlacas = value
        End Set
    End Property
    Public Property MarcaID As String
        Get
            Return strMarcaID
        End Get
        Set(value As String)
            strMarcaID = value
        End Set
    End Property
    Public Property ModeloID As String
        Get
            Return strModeloID
        End Get
        Set(value As String)
            strModeloID = value
        End Set
    End Property
    Public Property Ano As String
        Get
            Return strAno
        End Get
        Set(value As String)
            strAno = value
        End Set
    End Property
    Public Property Color As String
        Get
            Return strColor
        End Get
        Set(value As String)
            strColor = value
        End Set
    End Property
    Public Property VIN As String
        Get
            Return strVIN
        End Get
        Set(value As String)
            strVIN = value
        End Set
    End Property
    Public Property PlantillaOSID As String
        Get
            Return strPlantillaOSID
        End Get
        Set(value As String)
            strPlantillaOSID = value
        End Set
    End Property
    Public Property NombrePlantillaOS As String
        Get
            Return strNombrePlantillaOS
        End Get
        Set(value As String)
            strNombrePlantillaOS = value
        End Set
    End Property
    ''' <summary>
    ''' The property names DescripcionDeServicio and Impuesto differ from their fields
    ''' strDescripcionServicio and decImpuestos, so a search by one name will not find the other.
    ''' </summary>
    Public Property DescripcionDeServicio As String
        Get
            Return strDescripcionServicio
        End Get
        Set(value As String)
            strDescripcionServicio = value
        End Set
    End Property
    Public Property SeguimientoCte As Integer
        Get
            Return intSeguimientoCte
        End Get
        Set(value As Integer)
            intSeguimientoCte = value
        End Set
    End Property
    Public Property SiguienteServicioEn As String
        Get
            Return strSigServEn
        End Get
        Set(value As String)
            strSigServEn = value
        End Set
    End Property
    Public Property TipoDeSecuenciaSeg As String
        Get
            Return strTipoSecuenciaSeg
        End Get
        Set(value As String)
            strTipoSecuenciaSeg = value
        End Set
    End Property
    ''' <summary>
    ''' The setter turns the Date into text with CStr and the getter parses it back with CDate, both
    ''' using the current culture. The round trip drops fractions of a second. A culture change
    ''' between set and get can make the getter throw or read day and month in the other order.
    ''' </summary>
    Public Property FechaProxServicio As Date
        Get
            Return CDate(dateFechaProxServicio)
        End Get
        Set(value As Date)
            dateFechaProxServicio = CStr(value)
        End Set
    End Property
    Public Property Gasolina As Integer
        Get
            Return intGasolina
        End Get
        Set(value As Integer)
            intGasolina = value
        End Set
    End Property
    ''' <summary>
    ''' An Integer, so it cannot hold a fractional reading or go beyond the Integer range.
    ''' </summary>
    Public Property Kilometraje As Integer
        Get
            Return intKilometraje
        End Get
        Set(value As Integer)
            intKilometraje = value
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
    Public Property TotalRefacciones As Decimal
        Get
            Return decTotalRef
        End Get
        Set(value As Decimal)
            decTotalRef = value
        End Set
    End Property
    Public Property TotalOtrosGastos As Decimal
        Get
            Return decTotalOtrosGastos
        End Get
        Set(value As Decimal)
            decTotalOtrosGastos = value
        End Set
    End Property
    Public Property TotalManoObra As Decimal
        Get
            Return decTotalManoObra
        End Get
        Set(value As Decimal)
            decTotalManoObra = value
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
            Return decPctjeDescuento
        End Get
        Set(value As Decimal)
            decPctjeDescuento = value
        End Set
    End Property
    Public Property ImporteDescuento As Decimal
        Get
            Return decImporteDescuento
        End Get
        Set(value As Decimal)
            decImporteDescuento = value
        End Set
    End Property
    Public Property SubTotalConDescuento As Decimal
        Get
            Return decSubTotalConDescuento
        End Get
        Set(value As Decimal)
            decSubTotalConDescuento = value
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
            Return decImpuestos
        End Get
        Set(value As Decimal)
            decImpuestos = value
        End Set
    End Property
    Public Property TotalOrdenDeServicio As Decimal
        Get
            Return decTotalOrdServicio
        End Get
        Set(value As Decimal)
            decTotalOrdServicio = value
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
    ''' <summary>
    ''' Read-only, and the only property in this class without a setter.
    ''' </summary>
    Public ReadOnly Property SetupID As String
        Get
            Return strSetupID
        End Get

    End Property
    ''' <summary>
    ''' Starts empty; nothing in this class checks it against any invoice.
    ''' </summary>
    Public Property FacturaID As String
        Get
            Return strFacturaID
        End Get
        Set(value As String)
            strFacturaID = value
        End Set
    End Property
    ''' <summary>
    ''' Every string field gets a value here, so none is Nothing after construction. Status and
    ''' SetupID start non-empty, and every number starts at zero.
    ''' </summary>
    Public Sub New()
        strOrdenServicioID = ""
        ' New Date() is the minimum Date value, so intake, closing and delivery dates stay there
        ' until a caller sets them.
        dateFechaIngreso = New Date()
        dateFechaCierre = New Date()
        ' Goes through its property while the other dates use fields; the setter only stores, so
        ' the result is the same.
        FechaEntrega = New Date()
        ' A new order starts with the status En Proceso rather than empty text.
        strStatus = "En Proceso"
        strClienteID = ""
        strVehiculoID = ""
        strPlacas = ""
        strMarcaID = ""
        strModeloID = ""
        strAno = ""
        strColor = ""
        strVIN = ""
        strPlantillaOSID = ""
        strNombrePlantillaOS = ""
        strDescripcionServicio = ""
        intSeguimientoCte = 0
        strSigServEn = ""
        strTipoSecuenciaSeg = ""
        ' Starts from the minimum Date value turned into text, the same way the setter stores
        ' dates.
        dateFechaProxServicio = CStr(New Date())
        intGasolina = 0
        intKilometraje = 0
        strObservaciones = ""
        decTotalRef = 0
        decTotalOtrosGastos = 0
        decTotalManoObra = 0
        decSubTotal = 0
        decPctjeDescuento = 0
        decImporteDescuento = 0
        decSubTotalConDescuento = 0
        decPctjeImpuesto = 0
        decImpuestos = 0
        decTotalOrdServicio = 0
        decTotalPagos = 0
        decSaldo = 0
        strSetupID = "CSM"
        strFacturaID = ""
    End Sub
End Class
