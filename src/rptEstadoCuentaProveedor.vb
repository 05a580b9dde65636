Imports CrystalDecisions.Shared

''' <summary>
''' Supplier statement of account: invoices, payments and advances with the running balance.
''' View vwrptEstadoDeCuentaProveedores. Its fields are the view's columns, which frmReporteador
''' lists and filters.
''' </summary>
Public Class rptEstadoCuentaProveedor
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        With AddTable("vwrptEstadoDeCuentaProveedores")
            .AddField("ProveedorID", FieldValueType.StringField)
            .AddField("Nombre", FieldValueType.StringField)
            .AddField("Fecha", FieldValueType.DateTimeField)
            .AddField("Movimiento", FieldValueType.StringField)
            .AddField("Documento", FieldValueType.StringField)
            .AddField("Referencia", FieldValueType.StringField)
            .AddField("Cargo", FieldValueType.NumberField)
            .AddField("Abono", FieldValueType.NumberField)
            .AddField("Saldo", FieldValueType.NumberField)
        End With
    End Sub
End Class
