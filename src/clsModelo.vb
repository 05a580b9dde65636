''' <summary>
''' Holds one vehicle model: its ID, a make ID, the model name, a first and a last year kept as
''' text, and a status code. The properties only store and return values. The parameterless
''' constructor gives empty text and status A, and the other constructor copies its six arguments
''' unchanged.
''' </summary>
Public Class clsModelo
    Private strModeloID As String
    ''' <summary>
    ''' Holds the make ID as plain text; nothing here checks it against any clsMarca.
    ''' </summary>
    Private strMarcaID As String
    Private strModelo As String
    ''' <summary>
    ''' The years are strings, so nothing here checks that they are numeric or that AnoInicial comes
    ''' before AnoFinal.
    ''' </summary>
    Private strAnoInicial As String
    Private strAnoFinal As String
    Private strStatus As String

    Property ModeloID() As String
        Get
            Return strModeloID
        End Get

        Set(ByVal Value As String)
            strModeloID = Value
        End Set
    End Property
    Property MarcaID() As String
        Get
            Return strMarcaID
        End Get

        Set(ByVal Value As String)
            strMarcaID = Value
        End Set
    End Property
    Property Modelo() As String
        Get
            Return strModelo
        End Get

        Set(ByVal Value As String)
            strModelo = Value
        End Set
    End Property
    Property AnoInicial() As String
        Get
            Return strAnoInicial
        End Get

        Set(ByVal Value As String)
            strAnoInicial = Value
        End Set
    End Property
    Property AnoFinal() As String
        Get
            Return strAnoFinal
        End Get

        Set(ByVal Value As String)
            strAnoFinal = Value
        End Set
    End Property
    Property Status() As String
        Get
            Return strStatus
        End Get

        Set(ByVal Value As String)
            strStatus = Value
        End Set
    End Property

    Public Sub New()
        Me.strModeloID = ""
        Me.strMarcaID = ""
        Me.strModelo = ""
        Me.strAnoInicial = ""
        Me.strAnoFinal = ""
        Me.strStatus = "A"

    End Sub

    Public Sub New(ByVal modeloID As String, ByVal marcaID As String, ByVal modelo As String, ByVal anoInicial As String, ByVal anoFinal As String, ByVal status As String)
        Me.strModeloID = modeloID
        Me.strMarcaID = marcaID
        Me.strModelo = modelo
        Me.strAnoInicial = anoInicial
        Me.strAnoFinal = anoFinal
        Me.strStatus = status

    End Sub

End Class
