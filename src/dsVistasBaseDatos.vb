''' <summary>
''' Data set of the report views. clsConexionABaseDeDatos.SetDeDatos fills it one table at a time,
''' each named as the report declares it (the view, or a name such as vwTansaccionesInv), and the
''' report is handed the whole set.
''' </summary>
Public Class dsVistasBaseDatos
    Inherits DataSet

    Public Sub New()
        MyBase.New("dsVistasBaseDatos")
    End Sub
End Class
