Imports CrystalDecisions.Shared

''' <summary>
''' Parts consumption: the lines of applied exit lots, by category and article, dated for the
''' period.
''' View vwrptConsumoRefacxPeriodo. Its fields are the view's columns, which frmReporteador lists
''' and filters.
''' </summary>
Public Class rptConsumoRefacXPeriodo
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        With AddTable("vwrptConsumoRefacxPeriodo")
            .AddField("CategoriaID", FieldValueType.StringField)
            .AddField("Categoria", FieldValueType.StringField)
            .AddField("ArticuloID", FieldValueType.StringField)
            .AddField("Descripcion", FieldValueType.StringField)
            .AddField("UnidadDeMedidaID", FieldValueType.StringField)
            .AddField("Fecha", FieldValueType.DateTimeField)
            .AddField("Periodo", FieldValueType.StringField)
            .AddField("LoteID", FieldValueType.StringField)
            .AddField("Referencia", FieldValueType.StringField)
            .AddField("Cantidad", FieldValueType.NumberField)
            .AddField("CostoUnitario", FieldValueType.NumberField)
            .AddField("Importe", FieldValueType.NumberField)
        End With
    End Sub
End Class
