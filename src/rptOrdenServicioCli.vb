Imports CrystalDecisions.Shared

''' <summary>
''' Service order for the client (reception): order, client, vehicle and resource lines.
''' View vwrptordenserviciocli. Its fields are the view's columns, which frmReporteador lists and
''' filters.
''' </summary>
Public Class rptOrdenServicioCli
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Declares one flat table, named in lower case like the view vwrptordenserviciocli; with no
    ''' second table, each row holds the order, client and vehicle columns beside the columns of one
    ''' resource line.
    ''' </summary>
    Public Sub New()
        With AddTable("vwrptordenserviciocli")
            .AddField("OrdenDeServicioID", FieldValueType.StringField)
            .AddField("FechaDeIngreso", FieldValueType.DateTimeField)
            .AddField("Status", FieldValueType.StringField)
            .AddField("ClienteID", FieldValueType.StringField)
            .AddField("Nombre", FieldValueType.StringField)
            .AddField("RegContribuyente", FieldValueType.StringField)
            .AddField("Direccion1", FieldValueType.StringField)
            .AddField("Direccion2", FieldValueType.StringField)
            .AddField("Ciudad", FieldValueType.StringField)
            .AddField("Estado", FieldValueType.StringField)
            .AddField("CodigoPostal", FieldValueType.StringField)
            .AddField("Telefono1", FieldValueType.StringField)
            .AddField("Email", FieldValueType.StringField)
            .AddField("VehiculoID", FieldValueType.StringField)
            .AddField("Placas", FieldValueType.StringField)
            .AddField("Marca", FieldValueType.StringField)
            .AddField("Modelo", FieldValueType.StringField)
            ' Ano is a string field, while Kilometraje and Gasolina below are Int32sField
            ' integers, so a filter or sort on Ano compares text.
            .AddField("Ano", FieldValueType.StringField)
            .AddField("Color", FieldValueType.StringField)
            .AddField("VIN", FieldValueType.StringField)
            .AddField("Kilometraje", FieldValueType.Int32sField)
            .AddField("Gasolina", FieldValueType.Int32sField)
            .AddField("DescripDeServicio", FieldValueType.StringField)
            .AddField("Observaciones", FieldValueType.StringField)
            ' TipoDeRecurso through Importe describe one resource line; both CantidadRequerida and
            ' CantidadUtilizada are declared, whereas the delivery report carries only
            ' CantidadUtilizada.
            .AddField("TipoDeRecurso", FieldValueType.StringField)
            .AddField("CveDeRecurso", FieldValueType.StringField)
            .AddField("NombreRecurso", FieldValueType.StringField)
            .AddField("UnidadDeMedidaID", FieldValueType.StringField)
            .AddField("CantidadRequerida", FieldValueType.NumberField)
            .AddField("CantidadUtilizada", FieldValueType.NumberField)
            .AddField("PrecioUnitario", FieldValueType.NumberField)
            .AddField("Importe", FieldValueType.NumberField)
            ' SubTotal, ImporteDeDscto, Impuestos and TotalOrdDeServicio are order totals; in a
            ' flat table they sit in every line row, so summing them over the rows counts an order
            ' once per line: three lines with a total of 100 would sum to 300.
            .AddField("SubTotal", FieldValueType.NumberField)
            .AddField("ImporteDeDscto", FieldValueType.NumberField)
            .AddField("Impuestos", FieldValueType.NumberField)
            .AddField("TotalOrdDeServicio", FieldValueType.NumberField)
        End With
    End Sub
End Class
