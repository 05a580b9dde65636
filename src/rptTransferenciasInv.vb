Imports CrystalDecisions.Shared

''' <summary>
''' Inventory transfers (TR lots).
''' View vwrptTransferencias, read into the data set table vwTansaccionesInv (the name its menu
''' gives it). Its fields are the view's columns, which frmReporteador lists and filters.
''' </summary>
Public Class rptTransferenciasInv
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Builds the same layout as rptSalidas: one table with twenty-one columns whose names and
    ''' types match field for field. The same filled data set table therefore fits either report.
    ''' </summary>
    Public Sub New()
        ' The table is declared under the data set table's name rather than vwrptTransferencias,
        ' because the data is matched to the report's first table by this name.
        With AddTable("vwTansaccionesInv")
            .AddField("LoteID", FieldValueType.StringField)
            .AddField("TipoDeLote", FieldValueType.StringField)
            .AddField("Fecha", FieldValueType.DateTimeField)
            .AddField("Status", FieldValueType.StringField)
            .AddField("Manejo", FieldValueType.StringField)
            .AddField("DeAlmacen", FieldValueType.StringField)
            .AddField("AAlmacen", FieldValueType.StringField)
            .AddField("Referencia", FieldValueType.StringField)
            .AddField("ArticuloID", FieldValueType.StringField)
            .AddField("Descripcion", FieldValueType.StringField)
            .AddField("AlmacenID", FieldValueType.StringField)
            .AddField("AAlmacenID", FieldValueType.StringField)
            .AddField("LocalizacionID", FieldValueType.StringField)
            .AddField("ALocalizacionID", FieldValueType.StringField)
            ' Cantidad, CostoUnitario and Importe are the only numeric columns. Apart from the two
            ' dates, every other column is declared as text whatever it holds.
            .AddField("Cantidad", FieldValueType.NumberField)
            .AddField("UnidadDeMedidaID", FieldValueType.StringField)
            .AddField("FechaTrans", FieldValueType.DateTimeField)
            .AddField("CostoUnitario", FieldValueType.NumberField)
            .AddField("Importe", FieldValueType.NumberField)
            .AddField("StatusPartida", FieldValueType.StringField)
            .AddField("TipoDeTransaccion", FieldValueType.StringField)
        End With
    End Sub
End Class
