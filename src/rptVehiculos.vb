Imports CrystalDecisions.Shared

''' <summary>
''' Vehicle catalogue.
''' View vwrptVehiculos. Its fields are the view's columns, which frmReporteador lists and filters.
''' </summary>
Public Class rptVehiculos
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        With AddTable("vwrptVehiculos")
            .AddField("VehiculoID", FieldValueType.StringField)
            .AddField("Placas", FieldValueType.StringField)
            .AddField("MarcaID", FieldValueType.StringField)
            .AddField("Marca", FieldValueType.StringField)
            .AddField("ModeloID", FieldValueType.StringField)
            .AddField("Modelo", FieldValueType.StringField)
            .AddField("Ano", FieldValueType.StringField)
            .AddField("Color", FieldValueType.StringField)
            .AddField("VIN", FieldValueType.StringField)
        End With
    End Sub
End Class
