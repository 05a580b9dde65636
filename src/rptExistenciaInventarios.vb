Imports CrystalDecisions.Shared

''' <summary>
''' Stock by warehouse and location, valued at cost.
''' View vwrptExistenciasInventario. Its fields are the view's columns, which frmReporteador lists
''' and filters.
''' </summary>
Public Class rptExistenciaInventarios
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Declares the single table vwrptExistenciasInventario, whose rows carry a warehouse, a
    ''' location and an article together, so an article stocked in two locations appears in two
    ''' rows.
    ''' </summary>
    Public Sub New()
        With AddTable("vwrptExistenciasInventario")
            .AddField("AlmacenID", FieldValueType.StringField)
            .AddField("NombreAlmacen", FieldValueType.StringField)
            .AddField("LocalizacionID", FieldValueType.StringField)
            .AddField("NombreLocalizacion", FieldValueType.StringField)
            .AddField("ArticuloID", FieldValueType.StringField)
            .AddField("Descripcion", FieldValueType.StringField)
            .AddField("CategoriaID", FieldValueType.StringField)
            .AddField("UnidadDeMedidaID", FieldValueType.StringField)
            ' Existencia, Costo, ValorInventario, Minimo and Maximo are the numeric fields; every
            ' identifier and name before them is a string.
            .AddField("Existencia", FieldValueType.NumberField)
            .AddField("Costo", FieldValueType.NumberField)
            .AddField("ValorInventario", FieldValueType.NumberField)
            .AddField("Minimo", FieldValueType.NumberField)
            .AddField("Maximo", FieldValueType.NumberField)
        End With
    End Sub
End Class
