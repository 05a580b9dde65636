Imports CrystalDecisions.Shared

''' <summary>
''' Article catalogue with each article's total stock.
''' View vwrptArticulos. Its fields are the view's columns, which frmReporteador lists and filters.
''' </summary>
Public Class rptArticulos
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Declares one table whose name must match the data set table vwrptArticulos, and one field
    ''' per view column; a column added or renamed in the view needs the same change here, with a
    ''' matching FieldValueType.
    ''' </summary>
    Public Sub New()
        With AddTable("vwrptArticulos")
            .AddField("ArticuloID", FieldValueType.StringField)
            .AddField("Descripcion", FieldValueType.StringField)
            .AddField("CategoriaID", FieldValueType.StringField)
            .AddField("Categoria", FieldValueType.StringField)
            .AddField("UnidadDeMedidaID", FieldValueType.StringField)
            .AddField("CodigoDeBarras", FieldValueType.StringField)
            .AddField("CodigoDeFabrica", FieldValueType.StringField)
            .AddField("AlmacenDefault", FieldValueType.StringField)
            .AddField("LocalizacionDefault", FieldValueType.StringField)
            ' Costo, PctjeDeUtilidad, Precio, Minimo, Maximo and Existencia are the numeric fields
            ' of this table; every other field, Status included, is a string.
            .AddField("Costo", FieldValueType.NumberField)
            .AddField("PctjeDeUtilidad", FieldValueType.NumberField)
            .AddField("Precio", FieldValueType.NumberField)
            .AddField("Minimo", FieldValueType.NumberField)
            .AddField("Maximo", FieldValueType.NumberField)
            ' Existencia is the article's total stock, not stock per warehouse;
            ' rptExistenciaInventarios carries the figure per warehouse and location.
            .AddField("Existencia", FieldValueType.NumberField)
            .AddField("Status", FieldValueType.StringField)
        End With
    End Sub
End Class
