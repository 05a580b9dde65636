Imports CrystalDecisions.Shared

''' <summary>
''' Parts circulation: quantities in and out, last movements and stock of each article.
''' View vwrptCirculacionRefacciones. Its fields are the view's columns, which frmReporteador lists
''' and filters.
''' </summary>
Public Class rptCirculacionRefacciones
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        With AddTable("vwrptCirculacionRefacciones")
            .AddField("ArticuloID", FieldValueType.StringField)
            .AddField("Descripcion", FieldValueType.StringField)
            .AddField("CategoriaID", FieldValueType.StringField)
            .AddField("UnidadDeMedidaID", FieldValueType.StringField)
            .AddField("Entradas", FieldValueType.NumberField)
            .AddField("Salidas", FieldValueType.NumberField)
            .AddField("UltimaEntrada", FieldValueType.DateTimeField)
            .AddField("UltimaSalida", FieldValueType.DateTimeField)
            .AddField("Existencia", FieldValueType.NumberField)
        End With
    End Sub
End Class
