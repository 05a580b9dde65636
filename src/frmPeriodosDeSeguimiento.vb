' Windows form that lists follow-up periods from the PeriodosDeSeguimiento table, leaving out the
' 'NINGUNO' row, and lets the user add, edit or delete them. Load opens the database connection,
' fills the grid and sets the column layout, and Closing closes that connection. Adding and
' editing open frmAgregarEditarPeriodosSeg as a modal dialog, and deleting asks for confirmation
' first; after each of these, RefrescarGrid reloads the table. The constructor checks the session
' user against access code "601" and exposes the result through blnTienePermiso; the form itself
' does not act on that result.
Imports MySql.Data.MySqlClient


Public Class frmPeriodosDeSeguimiento

    Private objConnection As MySqlConnection
    Private objSql As New clsConexionABaseDeDatos
    Private tblPeriodosDeSeguimiento As New DataTable
    Private objDataView As New DataView

    Private strStringDeconeccion As String
    Private strConsultaDeSeleccion As String

    ''' <summary>
    ''' Starts as True and is cleared only in the constructor, when the user lacks access code
    ''' "601".
    ''' </summary>
    Private blnpermiso As Boolean = True

    Public Function blnTienePermiso() As Boolean
        Return blnpermiso
    End Function


    ''' <summary>
    ''' Edit and delete read SelectedRows(0), so they stay disabled while the grid has no rows.
    ''' </summary>
    Private Sub HabilitarDesabilitarPantalla()
        If DataGridView1.RowCount > 0 Then
            cmdEditar.Enabled = True
            cmdBorrar.Enabled = True
        Else
            cmdEditar.Enabled = False
            cmdBorrar.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Runs the same filtered query as Load, binds a new DataView and then updates the button
    ''' states to match the new row count.
    ''' </summary>
    Private Sub RefrescarGrid()
        tblPeriodosDeSeguimiento = objSql.ObtenerDatos("Select  PeriodoID, Descripcion, NumDiasEnPeriodo From PeriodosDeSeguimiento Where PeriodoID <> 'NINGUNO' order by PeriodoID")
        objDataView = New DataView(tblPeriodosDeSeguimiento)
        DataGridView1.DataSource = objDataView
        DataGridView1.Refresh()
        HabilitarDesabilitarPantalla()



    End Sub


    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If Not UsuarioTieneAccesoA(strUsuarioDeSesion, "601") Then
            blnpermiso = False

        End If

    End Sub


    Private Sub frmPeriodosDeSeguimiento_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' If the connection fails, the table stays the empty one created with the field, so the
        ' grid shows no rows and edit and delete stay disabled.
        If objSql.ConectarBD Then
            tblPeriodosDeSeguimiento = objSql.ObtenerDatos("Select PeriodoID, Descripcion, NumDiasEnPeriodo From PeriodosDeSeguimiento Where PeriodoID <> 'NINGUNO' order by PeriodoID")

        End If


        objDataView = New DataView(tblPeriodosDeSeguimiento)

        With DataGridView1
            .AutoGenerateColumns = True
            .DataSource = objDataView
            ' Sets default widths of 100 for the first column and 150 for the rest; the block
            ' below overrides them when there are at least three columns.
            For intColIterator As Integer = 0 To .ColumnCount - 1
                .Columns(intColIterator).Width =
                    IIf(intColIterator = 0, 100, 150)
            Next intColIterator
            ' Guard, because the settings below index columns 0 to 2.
            If .ColumnCount > 2 Then
                .Columns(0).Width = 150

                .Columns(0).HeaderText = "Periodo ID"
                .Columns(1).Width = 300
                .Columns(1).HeaderText = "Descripción"
                .Columns(2).Width = 150

                .Columns(2).HeaderText = "Dias en Periodo"
                ' "N0" shows the day count as a whole number with group separators.
                .Columns(2).DefaultCellStyle.Format = "N0"
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End If


        End With

        HabilitarDesabilitarPantalla()


    End Sub

    Private Sub frmPeriodosDeSeguimiento_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing


        objSql.CerrarBD()

    End Sub


    Private Sub cmdBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBorrar.Click
        ' The first cell holds PeriodoID, the key used for the reference check and the delete.
        Dim strSeEliminara As String = CType(DataGridView1.SelectedRows(0).Cells(0).Value, String)
        ' Refuses the delete while the period is still referenced by other records.
        If PeriodoReferenciadoEnOtrasTablas(strSeEliminara) Then
            MsgBox("El registro no puede ser eliminado porque se utlizó para crear otros registros", MsgBoxStyle.Exclamation, "Avíso")
        Else
            If MsgBox("El Periodo de Seguimiento " & Trim(strSeEliminara) & " se eliminará permanentemente ¿desea continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Mensaje") = MsgBoxResult.Yes Then
                BorrarPeriodoDeSeguimiiento(strSeEliminara)
                RefrescarGrid()
            End If
        End If
    End Sub

    Private Sub cmdEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditar.Click
        Dim FEditarPeriodo As New frmAgregarEditarPeriodosSeg
        FEditarPeriodo.txtPeriodoID.Text = CType(DataGridView1.SelectedRows(0).Cells(0).Value, String)
        FEditarPeriodo.txtDescripcion.Text = CType(DataGridView1.SelectedRows(0).Cells(1).Value, String)
        FEditarPeriodo.numDiasEnPeriodo.Value = CType(DataGridView1.SelectedRows(0).Cells(2).Value, Decimal)
        ' Locks the ID so the edit dialog can change only the description and day count.
        FEditarPeriodo.txtPeriodoID.Enabled = False
        FEditarPeriodo.ShowDialog()
        RefrescarGrid()
    End Sub

    Private Sub cmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo.Click
        Dim FEditarPeriodo As New frmAgregarEditarPeriodosSeg
        FEditarPeriodo.ShowDialog()

        tblPeriodosDeSeguimiento = objSql.ObtenerDatos("Select  PeriodoID, Descripcion, NumDiasEnPeriodo From PeriodosDeSeguimiento  order by PeriodoID")
        RefrescarGrid()
    End Sub

    Private Sub DataGridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.DoubleClick
        ' Double-clicking acts as Edit, but only when the Edit button is enabled.
        If cmdEditar.Enabled Then
            cmdEditar_Click(sender, e)
        End If
    End Sub
End Class
