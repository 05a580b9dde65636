''' <summary>
''' Holds a vehicle's identifier, plates, make and model identifiers, year, colour and VIN as
''' strings, with a fixed setup code. It can be built empty or with all seven values at once.
''' </summary>
Public Class clsVehiculo
    'Atributos de la clase
    Dim propVehiculoID As String
    Dim propPlacas As String
    Dim propMarcaID As String
    Dim propModeloID As String
    Dim propAno As String
    Dim propColor As String
    Dim propVIN As String
    ''' <summary>
    ''' Constant, so every vehicle reports the same SetupID.
    ''' </summary>
    Private Const propSetupID As String = "CSM"
    'Getters y Setters
    Public Property VehiculoID As String
        Get
            Return propVehiculoID
        End Get
        Set(value As String)
            propVehiculoID = value
        End Set
    End Property
    Public Property Placas As String
        Get
            Return propPlacas
        End Get
        Set(value As String)
            propPlacas = value
        End Set
    End Property
    Public Property MarcaID As String
        Get
            Return propMarcaID
        End Get
        Set(value As String)
            propMarcaID = value
        End Set
    End Property
    Public Property ModeloID As String
        Get
            Return propModeloID
        End Get
        Set(value As String)
            propModeloID = value
        End Set
    End Property
    ''' <summary>
    ''' Kept as text, so the year is stored exactly as written, including an empty string; no range
    ''' or format check is made.
    ''' </summary>
    Public Property Ano As String
        Get
            Return propAno
        End Get
        Set(value As String)
            propAno = value
        End Set
    End Property
    Public Property Color As String
        Get
            Return propColor
        End Get
        Set(value As String)
            propColor = value
        End Set
    End Property
    Public Property VIN As String
        Get
            Return propVIN
        End Get
        Set(value As String)
            propVIN = value
        End Set
    End Property
    Public ReadOnly Property SetupID As String
        Get
            Return propSetupID
        End Get
    End Property
    '---------------------------------------------------------
    Public Sub New()
        propVehiculoID = ""
        propPlacas = ""
        propMarcaID = ""
        propModeloID = ""
        propAno = ""
        propColor = ""
        propVIN = ""
    End Sub
    ''' <summary>
    ''' Parameters come in the order identifier, plates, make, model, year, colour, VIN. Because all
    ''' are String, swapping two arguments compiles without any warning.
    ''' </summary>
    Public Sub New(ByVal vehiculoID As String, ByVal placas As String, ByVal marcaID As String, ByVal modeloID As String, ByVal ano As String, ByVal color As String, ByVal vin As String)
        propVehiculoID = vehiculoID
        propPlacas = placas
        propMarcaID = marcaID
        propModeloID = modeloID
        propAno = ano
        propColor = color
        propVIN = vin
    End Sub

End Class
