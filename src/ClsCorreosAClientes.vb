''' <summary>
''' A lot of programmed e-mails to customers (ProgEnvCorreoACtesHdr) with its recipients
''' (ProgEnvCorreoACtesDet) in DetalleCorreosClientes.
''' </summary>
Public Class ClsCorreosAClientes
    Private strLoteEnvioID As String
    Private strStatus As String
    Private fecFechaCreacion As DateTime
    Private strSecuenciaID As String
    ''' <summary>
    ''' The two options are Boolean because the form assigns them from and to RadioButton.Checked.
    ''' </summary>
    Private blnOpFechaEspecifica As Boolean
    Private fecFechaEspecifica As DateTime
    Private blnOpCumpleanosDeCte As Boolean
    ''' <summary>
    ''' Only the constructor writes this, so SetupID stays "CSM" for the object's life.
    ''' </summary>
    Private strSetupID As String

    Private lstDetalle As List(Of ClsCorreosAClientesDetalle)

    Friend Property LoteEnvioID As String
        Get
            Return strLoteEnvioID
        End Get
        Set(value As String)
            strLoteEnvioID = value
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

    Friend Property Fecha As DateTime
        Get
            Return fecFechaCreacion
        End Get
        Set(value As DateTime)
            fecFechaCreacion = value
        End Set
    End Property

    Friend Property SecuenciaSeguimiento As String
        Get
            Return strSecuenciaID
        End Get
        Set(value As String)
            strSecuenciaID = value
        End Set
    End Property

    Friend Property OpcionFechaEspecifica As Boolean
        Get
            Return blnOpFechaEspecifica
        End Get
        Set(value As Boolean)
            blnOpFechaEspecifica = value
        End Set
    End Property

    Friend Property FechaEspecifica As DateTime
        Get
            Return fecFechaEspecifica
        End Get
        Set(value As DateTime)
            fecFechaEspecifica = value
        End Set
    End Property

    Friend Property OpcionCumpleCliente As Boolean
        Get
            Return blnOpCumpleanosDeCte
        End Get
        Set(value As Boolean)
            blnOpCumpleanosDeCte = value
        End Set
    End Property

    Friend ReadOnly Property SetupID As String
        Get
            Return strSetupID
        End Get
    End Property

    Friend Property DetalleCorreosClientes As List(Of ClsCorreosAClientesDetalle)
        Get
            Return lstDetalle
        End Get
        Set(value As List(Of ClsCorreosAClientesDetalle))
            lstDetalle = value
        End Set
    End Property

    Public Sub New()
        strLoteEnvioID = ""
        strStatus = ""
        fecFechaCreacion = Now
        strSecuenciaID = ""
        blnOpFechaEspecifica = False
        fecFechaEspecifica = Now
        blnOpCumpleanosDeCte = False
        strSetupID = "CSM"
        ' The list starts empty so recipients can be added right away without a null check.
        lstDetalle = New List(Of ClsCorreosAClientesDetalle)
    End Sub

    ''' <summary>
    ''' One recipient of a lot. Its LoteEnvioID is its own field and is not kept in step with the
    ''' lot's, so whoever builds the line must set it.
    ''' </summary>
    Public Class ClsCorreosAClientesDetalle
        Private strLoteEnvioID As String
        Private strClienteID As String
        Private strNombre As String
        ''' <summary>
        ''' Only the constructor writes this, so the recipient's SetupID is always "CSM".
        ''' </summary>
        Private strStpID As String

        Friend Property LoteEnvioID As String
            Get
                Return strLoteEnvioID
            End Get
            Set(value As String)
                strLoteEnvioID = value
            End Set
        End Property

        Friend Property ClienteID As String
            Get
                Return strClienteID
            End Get
            Set(value As String)
                strClienteID = value
            End Set
        End Property

        Friend Property Nombre As String
            Get
                Return strNombre
            End Get
            Set(value As String)
                strNombre = value
            End Set
        End Property

        Friend ReadOnly Property SetupId As String
            Get
                Return strStpID
            End Get
        End Property

        Public Sub New()
            strLoteEnvioID = ""
            strClienteID = ""
            strNombre = ""
            strStpID = "CSM"
        End Sub
    End Class
End Class
