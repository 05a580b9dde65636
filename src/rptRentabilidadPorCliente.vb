Imports CrystalDecisions.Shared

''' <summary>
''' Profitability by client: sales, cost and profit of each client.
''' View vwrptRentabilidadPorCliente. Its fields are the view's columns, which frmReporteador lists
''' and filters.
''' </summary>
Public Class rptRentabilidadPorCliente
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        With AddTable("vwrptRentabilidadPorCliente")
            .AddField("ClienteID", FieldValueType.StringField)
            .AddField("Nombre", FieldValueType.StringField)
            .AddField("NumOrdenes", FieldValueType.Int32sField)
            .AddField("NumFacturas", FieldValueType.Int32sField)
            .AddField("Ventas", FieldValueType.NumberField)
            .AddField("Costo", FieldValueType.NumberField)
            .AddField("Utilidad", FieldValueType.NumberField)
            .AddField("PctjeUtilidad", FieldValueType.NumberField)
        End With
    End Sub
End Class
