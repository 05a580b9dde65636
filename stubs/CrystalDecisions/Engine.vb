' Stand-in for the Crystal Reports runtime, which can't be had here: the report document of
' CrystalDecisions.CrystalReports.Engine with only what the program in src/ calls. A report keeps
' its declared tables and fields, its data source and its selection formula; it renders nothing
' and evaluates no formula.
Imports System.Collections.ObjectModel
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class DatabaseFieldDefinition
        Public ReadOnly Property Name As String
        Public ReadOnly Property ValueType As FieldValueType

        Friend Sub New(ByVal strNombre As String, ByVal tipo As FieldValueType)
            Name = strNombre
            ValueType = tipo
        End Sub
    End Class

    Public Class DatabaseFieldDefinitions
        Inherits ReadOnlyCollection(Of DatabaseFieldDefinition)

        Friend Sub New()
            MyBase.New(New List(Of DatabaseFieldDefinition))
        End Sub

        Friend Sub Agregar(ByVal elemento As DatabaseFieldDefinition)
            Items.Add(elemento)
        End Sub
    End Class

    Public Class Table
        Public ReadOnly Property Name As String
        Public ReadOnly Property Fields As New DatabaseFieldDefinitions

        Friend Sub New(ByVal strNombre As String)
            Name = strNombre
        End Sub

        ''' <summary>
        ''' Declares a field of this table (a column of the view). Returns the table, so calls can be chained.
        ''' </summary>
        Public Function AddField(ByVal strNombre As String, ByVal tipo As FieldValueType) As Table
            Fields.Agregar(New DatabaseFieldDefinition(strNombre, tipo))
            Return Me
        End Function
    End Class

    Public Class Tables
        Inherits ReadOnlyCollection(Of Table)

        Friend Sub New()
            MyBase.New(New List(Of Table))
        End Sub

        Friend Sub Agregar(ByVal elemento As Table)
            Items.Add(elemento)
        End Sub
    End Class

    Public Class Database
        Public ReadOnly Property Tables As New Tables
    End Class

    Public Class ReportDocument
        Inherits System.ComponentModel.Component

        Private _datos As DataSet

        Public ReadOnly Property Database As New Database

        Public Property RecordSelectionFormula As String = ""

        ''' <summary>
        ''' Keeps a copy of the data, as the caller may clear or dispose its data set afterwards.
        ''' </summary>
        Public Sub SetDataSource(ByVal dataSet As DataSet)
            _datos = dataSet.Copy()
        End Sub

        Friend ReadOnly Property DataSource As DataSet
            Get
                Return _datos
            End Get
        End Property

        ''' <summary>
        ''' Lets go of the report's data.
        ''' </summary>
        Public Sub Close()
            _datos = Nothing
        End Sub

        ''' <summary>
        ''' Declares a table of the report (the view it reads); add its fields with AddField.
        ''' </summary>
        Protected Function AddTable(ByVal strNombre As String) As Table
            Dim tabla As New Table(strNombre)
            Database.Tables.Agregar(tabla)
            Return tabla
        End Function
    End Class

    ''' <summary>
    ''' Base of the project's own report classes (rpt*), which declare their tables in their constructor.
    ''' </summary>
    Public Class ReportClass
        Inherits ReportDocument
    End Class

End Namespace
