' Windows form that lists labor records (ID, description and cost) from the ManoDeObra table in a
' grid, and lets the user add, edit or delete them. On load it connects through objSql, binds a
' DataView over the query result and formats the columns. Closing the form closes that connection.
' Add and edit open frmCapturaManoDeObra modally, then RefrescarGrid reloads the rows into the
' same bound table. Edit and delete are enabled only while the grid has rows.
Imports MySql.Data.MySqlClient
Public Class frmManoDeObra
    Dim objConnection As MySqlConnection

    Dim objSql As New clsConexionABaseDeDatos
    Dim tblManoDeObra As New DataTable
    Dim strStringDeconeccion, strConsultaDeSeleccion As String
    Dim objDataView As New DataView
    Dim blnpermiso As Boolean = True


    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Access is checked once, at construction, and the result is exposed only through
        ' blnTienePermiso.
        If UsuarioTieneAccesoA(strUsuarioDeSesion, "305") = False Then
            blnpermiso = False
        End If

    End Sub

    Public Function blnTienePermiso() As Boolean
        blnTienePermiso = blnpermiso
    End Function

    Private Sub RefrescarGrid()

        tblManoDeObra = objSql.ObtenerDatos("Select  ManoDeObraID, Descripcion, Costo From ManoDeObra  order by ManoDeObraID")
        ' The view's existing table is cleared and refilled rather than replaced, so the grid
        ' stays bound to the same table and keeps the column formatting set in Load.
        objDataView.Table.Clear()
        objDataView.Table.Merge(tblManoDeObra)
        DataGridView1.Refresh()
        HabilitarDesabilitarPantalla()

    End Sub

    Private Sub HabilitarDesabilitarPantalla()
        If DataGridView1.RowCount > 0 Then
            cmdEditar.Enabled = True
            cmdBorrar.Enabled = True
        Else
            cmdEditar.Enabled = False
            cmdBorrar.Enabled = False
        End If
    End Sub

    Private Sub frmManoDeObra_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim i As Integer

        If objSql.ConectarBD Then
            'BINDING DE DATOS

            tblManoDeObra = objSql.ObtenerDatos("Select ManoDeObraID, Descripcion, Costo From ManoDeObra  order by ManoDeObraID")

        End If
        ' If ConectarBD fails, tblManoDeObra is still the empty DataTable created with the field,
        ' so the grid gets no columns.
        objDataView = New DataView(tblManoDeObra)
        With DataGridView1
            .AutoGenerateColumns = True
            .DataSource = objDataView

            For i = 0 To .ColumnCount - 1
                .Columns(i).Width = IIf(i = 0, 100, 150)
            Next i

            ' This step relies on the query returning ID, description and cost in that order. It
            ' is skipped when there are no columns, as after a failed connection.
            If .ColumnCount > 0 Then
            .Columns(0).Width = 150
            .Columns(0).HeaderText = "Mano de Obra ID"

            .Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Columns(1).HeaderText = "Descripción"

            .Columns(2).Width = 100
            .Columns(2).HeaderText = "Costo"
            .Columns(2).DefaultCellStyle.Format = "N2"
            .Columns(2).DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
            End If

        End With

        HabilitarDesabilitarPantalla()

    End Sub

    Private Sub cmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo.Click
        Dim frmCapturaMDO As New frmCapturaManoDeObra
        frmCapturaMDO.ShowDialog()

        tblManoDeObra = objSql.ObtenerDatos("Select  ManoDeObraID, Descripcion, Costo From ManoDeObra  order by ManoDeObraID")
        RefrescarGrid()

    End Sub

    Private Sub frmManoDeObra_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        objSql.CerrarBD()
    End Sub

    Private Sub cmdEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditar.Click
        Dim frmCapture As New frmCapturaManoDeObra

        ' SelectedRows(0) assumes a selected row, which cmdEditar being enabled only with rows
        ' present is meant to ensure.
        frmCapture.txtManoDeObraID.Text = DataGridView1.SelectedRows(0).Cells(0).Value
        frmCapture.txtDescripcion.Text = DataGridView1.SelectedRows(0).Cells(1).Value

        frmCapture.numCosto.Value = DataGridView1.SelectedRows(0).Cells(2).Value
        ' The ID box is disabled so an edit keeps the record's key.
        frmCapture.txtManoDeObraID.Enabled = False
        frmCapture.ShowDialog()
        RefrescarGrid()

    End Sub

    Private Sub cmdBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBorrar.Click
        Dim strManoDeObra As String
        strManoDeObra = DataGridView1.SelectedRows(0).Cells(0).Value
        ' Rows already used by other records are never deleted. The check runs before the
        ' confirmation prompt.
        If ManoDeObraReferenciadaEnOtrasTablas(strManoDeObra) = True Then
            MsgBox("El registro no puede ser eliminado porque se utlizó para crear otros registros", MsgBoxStyle.Exclamation, "Avíso")
            Return
        End If

        If MsgBox("La Mano de Obra " & Trim(strManoDeObra) & " se eliminará permanentemente ¿desea continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Mensaje") = MsgBoxResult.Yes Then
            BorrarManoDeObra(strManoDeObra)
            RefrescarGrid()
        End If
    End Sub

    Private Sub DataGridView1_DoubleClick(sender As Object, e As EventArgs) Handles DataGridView1.DoubleClick
        ' A double-click counts as an edit only when editing is enabled, that is, when the grid
        ' has rows.
        If Me.cmdEditar.Enabled = True Then
            cmdEditar_Click(sender, e)
        End If

    End Sub
End Class
