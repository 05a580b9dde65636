Imports CrystalDecisions.Shared

''' <summary>
''' Aging of client balances: each invoice with a balance, the balance in its bucket of days past
''' due.
''' View vwrptantiguedadsaldosclientes, read into the data set table vwrptAntigSaldosClientes (the
''' name its menu gives it). Its fields are the view's columns, which frmReporteador lists and
''' filters.
''' </summary>
Public Class rptAntigSaldosCliente
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        With AddTable("vwrptAntigSaldosClientes")
            .AddField("ClienteID", FieldValueType.StringField)
            .AddField("Nombre", FieldValueType.StringField)
            .AddField("NoFactura", FieldValueType.StringField)
            .AddField("FechaFactura", FieldValueType.DateTimeField)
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
