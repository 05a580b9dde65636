Imports CrystalDecisions.Shared

''' <summary>
''' Profit by period: sales, cost and profit of each closed or invoiced service order.
''' View vwrptUtilidadXPeriodo. Its fields are the view's columns, which frmReporteador lists and
''' filters.
''' </summary>
Public Class rptUtilidadXPeriodo
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        ' Here the table name is the view's own, so the data set table filled for this report must
        ' be named vwrptUtilidadXPeriodo to be matched to it.
        With AddTable("vwrptUtilidadXPeriodo")
            .AddField("OrdenDeServicioID", FieldValueType.StringField)
            .AddField("FechaDeCierre", FieldValueType.DateTimeField)
            ' Periodo is declared as text while FechaDeCierre is a date, so the filter screen gets
            ' StringField for one and DateTimeField for the other.
            .AddField("Periodo", FieldValueType.StringField)
            .AddField("Status", FieldValueType.StringField)
            .AddField("ClienteID", FieldValueType.StringField)
            .AddField("Nombre", FieldValueType.StringField)
            .AddField("Placas", FieldValueType.StringField)
            ' The totals, costs, Utilidad and PctjeUtilidad arrive already worked out from the
            ' view. The report only declares them as NumberField and computes none of them.
            .AddField("TotalRefacciones", FieldValueType.NumberField)
            .AddField("TotalManoDeObra", FieldValueType.NumberField)
            .AddField("TotalOtrosGastos", FieldValueType.NumberField)
            .AddField("ImporteDeDscto", FieldValueType.NumberField)
            .AddField("Ventas", FieldValueType.NumberField)
            .AddField("CostoRefacciones", FieldValueType.NumberField)
            .AddField("CostoManoDeObra", FieldValueType.NumberField)
            .AddField("CostoOtrosGastos", FieldValueType.NumberField)
            .AddField("CostoTotal", FieldValueType.NumberField)
            .AddField("Utilidad", FieldValueType.NumberField)
            .AddField("PctjeUtilidad", FieldValueType.NumberField)
        End With
    End Sub
End Class
