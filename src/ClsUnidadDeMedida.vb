''' <summary>
''' Holds a unit of measure as an identifier and a description, both empty on construction, with a
''' fixed setup code shared by every instance.
''' </summary>
Public Class ClsUnidadDeMedida
    'Variables
    Private strUnidadID As String
    Private strDescripcion As String
    Private Const strSetupID As String = "CSM"
    'Propiedades por default
    Friend Property UnidadID As String
        Get
            Return strUnidadID
        End Get
        Set(value As String)
            strUnidadID = value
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
    Friend ReadOnly Property SetupID As String
        Get
            Return strSetupID
        End Get
    End Property

    'Constructor
    Public Sub New()
        ' Empty rather than Nothing, so callers can read both strings right after construction.
        strUnidadID = ""
        strDescripcion = ""
    End Sub

End Class
