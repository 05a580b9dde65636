Imports CrystalDecisions.Shared

''' <summary>
''' Income against expenses: client payments, advances and other income against supplier payments,
''' advances and other expenses.
''' View vwrptIngresosEgresos. Its fields are the view's columns, which frmReporteador lists and
''' filters.
''' </summary>
Public Class rptIngresosEgresos
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        With AddTable("vwrptIngresosEgresos")
            .AddField("Fecha", FieldValueType.DateTimeField)
            .AddField("Tipo", FieldValueType.StringField)
            .AddField("Concepto", FieldValueType.StringField)
            .AddField("Documento", FieldValueType.StringField)
            .AddField("ClienteProveedorID", FieldValueType.StringField)
            .AddField("Nombre", FieldValueType.StringField)
            .AddField("FormaDePago", FieldValueType.StringField)
            .AddField("Referencia", FieldValueType.StringField)
            .AddField("Ingreso", FieldValueType.NumberField)
            .AddField("Egreso", FieldValueType.NumberField)
        End With
    End Sub
End Class
