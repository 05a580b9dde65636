' Declares, in one part of the frmOrdenDeServicio form class, its toolbar buttons, labels, buttons
' and payment grid, plus form-level fields for a MySQL connection, connection string, query text
' and several search and validation flags.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOrdenDeServicio
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdAplicarPagoAnticipo As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdVerLotePago As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' The five text columns declared next belong to this grid: lot ID, application date,
    ''' application type, advance lot and total applied.
    ''' </summary>
    Friend WithEvents dgvPagosAplicados As System.Windows.Forms.DataGridView
    Friend WithEvents LoteDePagoID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaAplicacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoAplicacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LoteAnticipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalAplicacdo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblNumeroVIN As Label
    Friend WithEvents txtVIN As Label
    Friend WithEvents cmdVerInfoCliente As Button
    Friend WithEvents cmdVerInfoVehiculo As Button

#Region "Declaración de variables generales"
    ''' <summary>
    ''' These are form-level fields, so every member of the class shares the same connection and
    ''' strings.
    ''' </summary>
    Dim objConnection As MySqlConnection
    Dim strStringDeconeccion As String
    Dim strConsultaDeSeleccion As String

    ''' <summary>
    ''' Visual Basic starts Boolean fields as False, so no pending changes are recorded until code
    ''' sets this flag.
    ''' </summary>
    Dim blnHayCambiosPedientesDeGrabar As Boolean

    Dim strUltOrdenDeServicioEncontrada As String

    Dim strUltClienteEncontrado As String
    Dim strUltimoVehiculoEncontrado As String
    Dim strUltPlantillaEncontrada As String

    Dim blnEsNumero As Boolean
    Dim blnEsComaSencilla As Boolean

    Dim strRegistroAConsultar As String

    Dim blnEsCaracterPermitido As Boolean

#End Region

End Class
