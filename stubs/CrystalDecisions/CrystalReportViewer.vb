' Stand-in for the Crystal Reports runtime, which can't be had here: the report viewer control of
' CrystalDecisions.Windows.Forms. It shows the report's data in a grid and its selection formula
' as text; it does not lay out the report nor evaluate the formula.
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly dgvDatos As New DataGridView
        Private ReadOnly lblFormula As New Label
        Private _reportSource As Object

        Public Sub New()
            dgvDatos.Dock = DockStyle.Fill
            dgvDatos.ReadOnly = True
            dgvDatos.AllowUserToAddRows = False
            dgvDatos.AllowUserToDeleteRows = False
            lblFormula.Dock = DockStyle.Top
            lblFormula.AutoSize = False
            lblFormula.Visible = False
            Controls.Add(dgvDatos)
            Controls.Add(lblFormula)
        End Sub

        Public Property ActiveViewIndex As Integer

        Public Property ReportSource As Object
            Get
                Return _reportSource
            End Get
            Set(ByVal value As Object)
                _reportSource = value
                MostrarReporte()
            End Set
        End Property

        ''' <summary>
        ''' Shows the data table named as the report's first table, else the first table of its data.
        ''' </summary>
        Private Sub MostrarReporte()
            Dim reporte As ReportDocument = TryCast(_reportSource, ReportDocument)
            Dim datos As DataSet = Nothing
            Dim tabla As DataTable = Nothing

            If reporte IsNot Nothing Then datos = reporte.DataSource
            If datos IsNot Nothing AndAlso datos.Tables.Count > 0 Then
                If reporte.Database.Tables.Count > 0 AndAlso datos.Tables.Contains(reporte.Database.Tables(0).Name) Then
                    tabla = datos.Tables(reporte.Database.Tables(0).Name)
                Else
                    tabla = datos.Tables(0)
                End If
            End If
            dgvDatos.DataSource = tabla

            lblFormula.Text = If(reporte Is Nothing, "", reporte.RecordSelectionFormula)
            lblFormula.Visible = Not String.IsNullOrEmpty(lblFormula.Text)
        End Sub
    End Class

End Namespace
