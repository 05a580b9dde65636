Imports CrystalDecisions.Shared

''' <summary>
''' Client catalogue.
''' View vwrptClientes. Its fields are the view's columns, which frmReporteador lists and filters.
''' </summary>
Public Class rptClientes
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Declares the single table vwrptClientes; each field name must equal a column of that data
    ''' set table, and each type must fit that column's values.
    ''' </summary>
    Public Sub New()
        With AddTable("vwrptClientes")
            .AddField("ClienteID", FieldValueType.StringField)
            .AddField("Nombre", FieldValueType.StringField)
            .AddField("RegContribuyente", FieldValueType.StringField)
            .AddField("Contacto", FieldValueType.StringField)
            ' The address, phone and e-mail fields are all strings, including CodigoPostal and
            ' both phone numbers, so leading zeros are kept as typed.
            .AddField("Direccion1", FieldValueType.StringField)
            .AddField("Direccion2", FieldValueType.StringField)
            .AddField("Ciudad", FieldValueType.StringField)
            .AddField("Estado", FieldValueType.StringField)
            .AddField("CodigoPostal", FieldValueType.StringField)
            .AddField("Pais", FieldValueType.StringField)
            .AddField("Telefono1", FieldValueType.StringField)
            .AddField("Telefono2", FieldValueType.StringField)
            .AddField("Email", FieldValueType.StringField)
            .AddField("Status", FieldValueType.StringField)
            .AddField("PctjeDescuento", FieldValueType.NumberField)
            ' DiasDeCredito is the only integer field (Int32sField) here; PctjeDescuento,
            ' LimiteDeCredito and CreditoDisponible are NumberField amounts.
            .AddField("DiasDeCredito", FieldValueType.Int32sField)
            .AddField("LimiteDeCredito", FieldValueType.NumberField)
            .AddField("CreditoDisponible", FieldValueType.NumberField)
        End With
    End Sub
End Class
