''' <summary>
''' Holds one labour item: an ID, a description and a cost, plus the fixed 'CSM' setup key. The
''' properties only store values, and the constructor starts with empty text and zero cost.
''' </summary>
Public Class clsManoDeObra

    Private strID As String
    Private strDescripcion As String
    Private decCosto As Decimal
    Private Const strSetupId As String = "CSM"
    Public Property ID() As String
        Get
            Return strID
        End Get
        Set(value As String)
            strID = value
        End Set
    End Property
    Public Property Descripcion() As String
        Get
            Return strDescripcion
        End Get
        Set(value As String)
            strDescripcion = value
        End Set
    End Property
    Public Property Costo() As Decimal
        Get
            Return decCosto
        End Get
        Set(value As Decimal)
            decCosto = value
        End Set
    End Property
    Public ReadOnly Property SetupID() As String
        Get
            Return strSetupId
        End Get
    End Property
    Public Sub New()
        strID = ""
        strDescripcion = ""
        ' Goes through the property, which only stores the value, so this is the same as assigning
        ' decCosto.
        Costo = 0
    End Sub

End Class
