''' <summary>
''' Holds a CategoriaID, a description and a PorcentajeUT decimal, with the setup identifier fixed
''' to "CSM". Every field has a default, so an empty instance has empty strings and a zero
''' percentage.
''' </summary>
Public Class clsCategoria
    Private strCategoriaID As String = ""
    Private strDescripcion As String = ""
    Private decPorcentajeUt As Decimal = 0
    Private Const strSetupID As String = "CSM"

    Public Property CategoriaID As String
        Get
            Return strCategoriaID
        End Get
        Set(value As String)
            strCategoriaID = value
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
    Public Property PorcentajeUT As Decimal
        Get
            Return decPorcentajeUt
        End Get
        Set(value As Decimal)
            decPorcentajeUt = value
        End Set
    End Property
    Public ReadOnly Property SetupID As String
        Get
            Return strSetupID
        End Get
    End Property
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Copies the three arguments straight into the fields; porcUtilidad has no range check, so
    ''' negative or very large values are stored unchanged.
    ''' </summary>
    Public Sub New(ByVal categoriaID As String, ByVal descr As String, ByVal porcUtilidad As Decimal)
        strCategoriaID = categoriaID
        strDescripcion = descr
        decPorcentajeUt = porcUtilidad
    End Sub

End Class
