Imports CrystalDecisions.Shared

''' <summary>
''' Profitability by part: sales, cost and profit of each article.
''' View vwrptRentabilidadPorArticulo. Its fields are the view's columns, which frmReporteador lists
''' and filters.
''' </summary>
Public Class rptRentabilidadPorArticulo
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        With AddTable("vwrptRentabilidadPorArticulo")
            .AddField("CategoriaID", FieldValueType.StringField)
            .AddField("Categoria", FieldValueType.StringField)
            .AddField("ArticuloID", FieldValueType.StringField)
            .AddField("Descripcion", FieldValueType.StringField)
            .AddField("UnidadDeMedidaID", FieldValueType.StringField)
            .AddField("CantidadVendida", FieldValueType.NumberField)
            .AddField("Ventas", FieldValueType.NumberField)
            .AddField("Costo", FieldValueType.NumberField)
            .AddField("Utilidad", FieldValueType.NumberField)
            .AddField("PctjeUtilidad", FieldValueType.NumberField)
        End With
    End Sub
End Class
