Imports CrystalDecisions.Shared

''' <summary>
''' Service order at delivery: resource lines, totals and the order's mechanics.
''' View vwrptordenserventrega and table ordenesdeserviciomec, the two data set tables that
''' frmOrdenDeServicio fills for this print.
''' </summary>
Public Class rptOrdenServicioEntrega
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Declares two tables: vwrptordenserventrega holds the order and its resource lines as one
    ''' flat row set, and ordenesdeserviciomec holds the mechanics; both carry OrdenDeServicioID.
    ''' </summary>
    Public Sub New()
        With AddTable("vwrptordenserventrega")
            .AddField("OrdenDeServicioID", FieldValueType.StringField)
            ' FechaDeIngreso, FechaDeCierre, FechaDeEntrega and FechaProxServicio are all
            ' DateTimeField, whereas the reception report declares only FechaDeIngreso.
            .AddField("FechaDeIngreso", FieldValueType.DateTimeField)
            .AddField("FechaDeCierre", FieldValueType.DateTimeField)
            .AddField("FechaDeEntrega", FieldValueType.DateTimeField)
            .AddField("FechaProxServicio", FieldValueType.DateTimeField)
            .AddField("Status", FieldValueType.StringField)
            .AddField("ClienteID", FieldValueType.StringField)
            .AddField("Nombre", FieldValueType.StringField)
            .AddField("Direccion1", FieldValueType.StringField)
            .AddField("Ciudad", FieldValueType.StringField)
            .AddField("Telefono1", FieldValueType.StringField)
            .AddField("Placas", FieldValueType.StringField)
            .AddField("Marca", FieldValueType.StringField)
            .AddField("Modelo", FieldValueType.StringField)
            .AddField("Ano", FieldValueType.StringField)
            .AddField("Color", FieldValueType.StringField)
            ' Kilometraje is the only integer field in the first table; Ano stays a string, as in
            ' rptOrdenServicioCli.
            .AddField("Kilometraje", FieldValueType.Int32sField)
            .AddField("DescripDeServicio", FieldValueType.StringField)
            .AddField("Observaciones", FieldValueType.StringField)
            .AddField("TipoDeRecurso", FieldValueType.StringField)
            .AddField("CveDeRecurso", FieldValueType.StringField)
            .AddField("NombreRecurso", FieldValueType.StringField)
            .AddField("UnidadDeMedidaID", FieldValueType.StringField)
            .AddField("CantidadUtilizada", FieldValueType.NumberField)
            .AddField("PrecioUnitario", FieldValueType.NumberField)
            .AddField("Importe", FieldValueType.NumberField)
            ' From TotalRefacciones to Saldo the fields are order-level amounts, so they repeat on
            ' each resource-line row, and summing them across rows counts an order once per line.
            .AddField("TotalRefacciones", FieldValueType.NumberField)
            .AddField("TotalManoDeObra", FieldValueType.NumberField)
            .AddField("TotalOtrosGastos", FieldValueType.NumberField)
            .AddField("SubTotal", FieldValueType.NumberField)
            .AddField("ImporteDeDscto", FieldValueType.NumberField)
            .AddField("SubTotalConDcto", FieldValueType.NumberField)
            .AddField("Impuestos", FieldValueType.NumberField)
            .AddField("TotalOrdDeServicio", FieldValueType.NumberField)
            ' TotalPagos and Saldo appear only in this report, not in rptOrdenServicioCli.
            .AddField("TotalPagos", FieldValueType.NumberField)
            .AddField("Saldo", FieldValueType.NumberField)
        End With
        ' The mechanics table is declared after the main one and has its own Nombre field,
        ' separate from the client Nombre above; a field reference in the report must therefore
        ' name its table.
        With AddTable("ordenesdeserviciomec")
            .AddField("OrdenDeServicioID", FieldValueType.StringField)
            .AddField("MecanicosID", FieldValueType.StringField)
            .AddField("Nombre", FieldValueType.StringField)
        End With
    End Sub
End Class
