''' <summary>
''' Stock item. Setters store values as given. Nothing here keeps Minimo at or below Maximo, and
''' nothing derives Precio from Costo and PctjeDeUtilidad.
''' </summary>
Public Class clsArticulo
    ''' <summary>
    ''' The item key starts empty, and nothing in this class checks its format or whether it is
    ''' unique.
    ''' </summary>
    Private strArticuloID As String = ""
    Private strDescripcion As String = ""
    Private strCategoriaID As String = ""
    Private strUnidadDeMedidaID As String = ""
    ''' <summary>
    ''' The default warehouse and default location are separate plain strings, so nothing here
    ''' checks that the location belongs to that warehouse.
    ''' </summary>
    Private strAlmacenDefault As String = ""
    Private strLocalizacionDefault As String = ""
    ''' <summary>
    ''' Barcodes and factory codes are kept as text, so leading zeros survive; for example, "0012"
    ''' stays "0012" rather than becoming 12.
    ''' </summary>
    Private strCodigoDeBarras As String = ""
    Private strCodigoDeFabrica As String = ""
    ''' <summary>
    ''' Decimal keeps money amounts exact in base ten, so a cost of 0.10 adds up without the drift a
    ''' Double would show.
    ''' </summary>
    Private decCosto As Decimal = 0
    ''' <summary>
    ''' Held as a String flag rather than a Boolean, and empty on a new item.
    ''' </summary>
    Private strAplicarPctjeUtil As String = ""
    ''' <summary>
    ''' No scale is fixed here, so a margin of 25 and one of 0.25 are both stored as given, and
    ''' readers must agree on which is meant.
    ''' </summary>
    Private decPctjeDeUtilidad As Decimal = 0
    Private decPrecio As Decimal = 0
    Private decMinimo As Decimal = 0
    Private decMaximo As Decimal = 0
    ''' <summary>
    ''' New items start "Inactivo", unlike clsAlmacen, whose default is "Activo".
    ''' </summary>
    Private strStatus As String = "Inactivo"
    ''' <summary>
    ''' The constant has the same text as the one in clsCliente, but each class declares its own, so
    ''' a change to one leaves the other as it was.
    ''' </summary>
    Private Const strSetupID As String = "CSM"
    ''' <summary>
    ''' Every property in this class is Friend, so it is visible only inside its own assembly,
    ''' unlike the Public properties of clsCliente.
    ''' </summary>
    Friend Property ArticuloID As String
        Get
            Return strArticuloID
        End Get
        Set(value As String)
            strArticuloID = value
        End Set
    End Property
    Friend Property Descripcion As String
        Get
            Return strDescripcion
        End Get
        Set(value As String)
            strDescripcion = value
        End Set
    End Property
    Friend Property CategoriaID As String
        Get
            Return strCategoriaID
        End Get
        Set(value As String)
            strCategoriaID = value
        End Set
    End Property
    Friend Property UnidadDeMedidaID As String
        Get
            Return strUnidadDeMedidaID
        End Get
        Set(value As String)
            strUnidadDeMedidaID = value
        End Set
    End Property
    Friend Property AlmacenDefault As String
        Get
            Return strAlmacenDefault
        End Get
        Set(value As String)
            strAlmacenDefault = value
        End Set
    End Property
    Friend Property LocalizacionDefault As String
        Get
            Return strLocalizacionDefault
        End Get
        Set(value As String)
            strLocalizacionDefault = value
        End Set
    End Property
    Friend Property CodigoDeBarras As String
        Get
            Return strCodigoDeBarras
        End Get
        Set(value As String)
            strCodigoDeBarras = value
        End Set
    End Property
    Friend Property CodigoDeFabrica As String
        Get
            Return strCodigoDeFabrica
        End Get
        Set(value As String)
            strCodigoDeFabrica = value
        End Set
    End Property
    Friend Property Costo As Decimal
        Get
            Return decCosto
        End Get
        Set(value As Decimal)
            decCosto = value
        End Set
    End Property
    Friend Property AplicarPctjeUtil As String
        Get
            Return strAplicarPctjeUtil
        End Get
        Set(value As String)
            strAplicarPctjeUtil = value
        End Set
    End Property
    Friend Property PctjeDeUtilidad As Decimal
        Get
            Return decPctjeDeUtilidad
        End Get
        Set(value As Decimal)
            decPctjeDeUtilidad = value
        End Set
    End Property
    Friend Property Precio As Decimal
        Get
            Return decPrecio
        End Get
        Set(value As Decimal)
            decPrecio = value
        End Set
    End Property
    Friend Property Minimo As Decimal
        Get
            Return decMinimo
        End Get
        Set(value As Decimal)
            decMinimo = value
        End Set
    End Property
    Friend Property Maximo As Decimal
        Get
            Return decMaximo
        End Get
        Set(value As Decimal)
            decMaximo = value
        End Set
    End Property
    ''' <summary>
    ''' Any text is accepted, not only "Activo" or "Inactivo", and no other field changes when it is
    ''' set.
    ''' </summary>
    Friend Property Status As String
        Get
            Return strStatus
        End Get
        Set(value As String)
            strStatus = value
        End Set
    End Property
    ''' <summary>
    ''' There is no setter, so every instance returns the same constant.
    ''' </summary>
    Friend ReadOnly Property SetupID As String
        Get
            Return strSetupID
        End Get
    End Property

    ''' <summary>
    ''' Every field keeps its initializer: empty strings, zero amounts and "Inactivo".
    ''' </summary>
    Public Sub New()

    End Sub
End Class
