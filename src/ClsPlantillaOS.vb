''' <summary>
''' Holds a template keyed by PlantillaId together with a list of required resources. The header
''' pairs MarcaID, ModeloID and Anio with a description and the Seguimiento, SiguienteServicioEn and
''' SecuenciaID values. Each resource is a nested ClsPlantillaOSDetalle with its type, key, name,
''' unit and required quantity. The constructor creates an empty detail list, and
''' ListaDetallePlantilla returns that same list for callers to fill. Each detail has its own
''' PlantillaID, which nothing here copies from the header, so callers must set it on every line to
''' keep the lines linked.
''' </summary>
Public Class ClsPlantillaOS
    'Propiedades a utilizar
    Private strPlantillaID As String
    Private strNombre As String
    Private strMarcaId As String
    Private strModeloId As String
    Private strAnio As String
    Private strDescripcion As String
    Private intSeguimiento As Int16
    Private strSigServEn As String
    Private strSecuenciaId As String
    Private Const strSetupID As String = "CSM"
    ''' <summary>
    ''' Created empty by the constructor, so ListaDetallePlantilla returns an empty list rather than
    ''' Nothing until a caller replaces it.
    ''' </summary>
    Private lstDetalle As List(Of ClsPlantillaOSDetalle)

    ''' <summary>
    ''' Nested type whose private strPlantillaID and strSetupID are separate from the outer class's
    ''' fields of the same names. An instance holds no reference to its template.
    ''' </summary>
    Public Class ClsPlantillaOSDetalle
        Private strRecursoID As String
        Private strPlantillaID As String
        Private strTipoRecurso As String
        Private strCveRecurso As String
        Private strNombreRecurso As String
        Private strUnidadMedidaID As String
        ''' <summary>
        ''' Decimal, so fractional quantities such as 2.5 stay exact.
        ''' </summary>
        Private decCantidadRequerida As Decimal
        Private Const strSetupID As String = "CSM"

        Public Property RecursoID As String
            Get
                Return strRecursoID
            End Get
            Set(value As String)
                strRecursoID = value
            End Set
        End Property
        Public Property PlantillaID As String
            Get
                Return strPlantillaID
            End Get
            Set(value As String)
                strPlantillaID = value
            End Set
        End Property

        Public Property TipoRecurso As String
            Get
                Return strTipoRecurso
            End Get
            Set(value As String)
                strTipoRecurso = value
            End Set
        End Property
        Public Property ClaveRecurso As String
            Get
                Return strCveRecurso
            End Get
            Set(value As String)
                strCveRecurso = value
            End Set
        End Property

        Public Property NombreRecurso As String
            Get
                Return strNombreRecurso
            End Get
            Set(value As String)
                strNombreRecurso = value
            End Set
        End Property

        Public Property UnidadMediaID As String
            Get
                Return strUnidadMedidaID
            End Get
            Set(value As String)
                strUnidadMedidaID = value
            End Set
        End Property

        Public Property CantidadRequerida As Decimal
            Get
                Return decCantidadRequerida
            End Get
            Set(value As Decimal)
                decCantidadRequerida = value
            End Set
        End Property

        Public Property SetupID As String
            Get
                Return strSetupID
            End Get
            Set(value As String)

            End Set
        End Property

        ''' <summary>
        ''' Strings start empty and the quantity starts at zero. The setup code comes from the
        ''' constant, so it needs no assignment here.
        ''' </summary>
        Public Sub New()
            strRecursoID = ""
            strPlantillaID = ""
            strNombreRecurso = ""
            strTipoRecurso = ""
            strUnidadMedidaID = ""
            strCveRecurso = ""
            decCantidadRequerida = 0

        End Sub
    End Class
    'Getters y Setters
    Public Property PlantillaId As String
        Get
            Return strPlantillaID
        End Get
        Set(value As String)
            strPlantillaID = value
        End Set
    End Property
    Public Property Nombre As String
        Get
            Return strNombre
        End Get
        Set(value As String)
            strNombre = value
        End Set
    End Property
    Public Property MarcaID As String
        Get
            Return strMarcaId
        End Get
        Set(value As String)
            strMarcaId = value
        End Set
    End Property
    Public Property ModeloID As String
        Get
            Return strModeloId
        End Get
        Set(value As String)
            strModeloId = value
        End Set
    End Property

    ''' <summary>
    ''' Kept as text, so values such as an empty string or one with leading zeros are stored
    ''' unchanged; no numeric check is made.
    ''' </summary>
    Public Property Anio As String
        Get
            Return strAnio
        End Get
        Set(value As String)
            strAnio = value
        End Set
    End Property

    Public Property Descripcion As String
        Get
            Return strDescripcion
        End Get
        Set(value As String)
            strDescripcion = value
        End Set
    End Property
    ''' <summary>
    ''' Int16 limits Seguimiento to -32768 through 32767. A value outside that range raises an
    ''' OverflowException when it is converted for this setter.
    ''' </summary>
    Public Property Seguimiento As Int16
        Get
            Return intSeguimiento
        End Get
        Set(value As Int16)
            intSeguimiento = value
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
    Public Property SecuenciaID As String
        Get
            Return strSecuenciaId
        End Get
        Set(value As String)
            strSecuenciaId = value
        End Set
    End Property


    Public ReadOnly Property SetupID As String
        Get
            Return strSetupID
        End Get
    End Property

    ''' <summary>
    ''' Exposes the list object itself, so adding a detail through this property changes the
    ''' template directly.
    ''' </summary>
    Public Property ListaDetallePlantilla As List(Of ClsPlantillaOSDetalle)
        Get
            Return lstDetalle
        End Get
        Set(value As List(Of ClsPlantillaOSDetalle))
            lstDetalle = value
        End Set
    End Property

    'Metodos
    Public Sub New()
        'Inicia variables
        strPlantillaID = ""
        strSecuenciaId = ""
        strSigServEn = ""
        strDescripcion = ""
        strMarcaId = ""
        strModeloId = ""
        strAnio = ""
        strNombre = ""
        ' Zero is the starting Seguimiento. The constant setup code needs no assignment, and the
        ' detail list is created next.
        intSeguimiento = 0
        lstDetalle = New List(Of ClsPlantillaOSDetalle)
    End Sub

End Class
