Imports CrystalDecisions.Shared

''' <summary>
''' Aging of supplier balances: each supplier invoice with a balance, the balance in its bucket of
''' days past due.
''' View vwrptAntiguedadSaldosProveedores. Its fields are the view's columns, which frmReporteador
''' lists and filters.
''' </summary>
Public Class rptAntigSaldosProveedor
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        With AddTable("vwrptAntiguedadSaldosProveedores")
            .AddField("ProveedorID", FieldValueType.StringField)
            .AddField("Nombre", FieldValueType.StringField)
            .AddField("NoPasivo", FieldValueType.StringField)
            .AddField("FechaPasivo", FieldValueType.DateTimeField)
            .AddField("FechaVencimiento", FieldValueType.DateTimeField)
            .AddField("Total", FieldValueType.NumberField)
            .AddField("Saldo", FieldValueType.NumberField)
            .AddField("DiasVencidos", FieldValueType.Int32sField)
            .AddField("PorVencer", FieldValueType.NumberField)
            .AddField("De1a30", FieldValueType.NumberField)
            .AddField("De31a60", FieldValueType.NumberField)
            .AddField("De61a90", FieldValueType.NumberField)
            .AddField("MasDe90", FieldValueType.NumberField)
        End With
    End Sub
End Class
