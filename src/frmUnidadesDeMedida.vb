''' <summary>
''' Lists the units of measure. New and Edit open frmAgregarEditarUnidadDeMedida, which does the
''' saving; Delete refuses a unit that other records still use.
''' </summary>
Public Class frmUnidadesDeMedida

    Dim blnpermiso As Boolean = True

    Public Sub New()

        ' This call is required by the designer.
        Call InitializeComponent()
        ' The form is still built when access code "403" is denied; callers must check
        ' blnTienePermiso before showing it.
        If Not (UsuarioTieneAccesoA(strUsuarioDeSesion, "403")) Then
            blnpermiso = False
        End If

    End Sub

    Public Function blnTienePermiso() As Boolean
        Return blnpermiso
    End Function

    ''' <summary>
    ''' ClsUnidadDeMedida keeps its properties Friend, so they cannot be bound; the rows are added
    ''' one by one into the two designer columns.
    ''' </summary>
    Private Sub RefrescarGrid()

        DataGridView1.Rows.Clear()
        For Each objUnidad As ClsUnidadDeMedida In ObtenerUnidadesMedidaEnSistema()
            DataGridView1.Rows.Add(objUnidad.UnidadID, objUnidad.Descripcion)
        Next
        DataGridView1.Refresh()

        ' Edit and delete state is recomputed because a reload can leave the grid empty.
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

    Private Sub frmUnidadesDeMedida_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call RefrescarGrid()
    End Sub

    Private Sub cmdNuevo_Click(sender As Object, e As EventArgs) Handles cmdNuevo.Click
        Dim Form As frmAgregarEditarUnidadDeMedida

        Form = New frmAgregarEditarUnidadDeMedida
        Form.ShowDialog()
        Call RefrescarGrid()

    End Sub

    Private Sub cmdEditar_Click(sender As Object, e As EventArgs) Handles cmdEditar.Click
        Dim Form As frmAgregarEditarUnidadDeMedida
        Form = New frmAgregarEditarUnidadDeMedida
        ' With MultiSelect off and full-row selection, SelectedRows(0) is the single selected row.
        Form.strUnidadDeMedidaSeleccionada = DataGridView1.SelectedRows(0).Cells(0).Value
        Form.strDescripcionSeleccionada = DataGridView1.SelectedRows(0).Cells(1).Value
        Form.txtUnidadDeMedidaID.Text = Form.strUnidadDeMedidaSeleccionada
        Form.txtDescripcion.Text = Form.strDescripcionSeleccionada
        ' The ID is locked so an edit keeps the row's key.
        Form.txtUnidadDeMedidaID.Enabled = False

        Form.ShowDialog()

        Call RefrescarGrid()

    End Sub

    Private Sub cmdBorrar_Click(sender As Object, e As EventArgs) Handles cmdBorrar.Click
        Dim strUnidadDeMedidaID As String

        strUnidadDeMedidaID = DataGridView1.SelectedRows(0).Cells(0).Value

        ' The reference check runs before confirmation, so the user is never asked to confirm a
        ' delete that would be refused.
        If UnidadDeMedidaReferenciadoEnOtrasTablas(strUnidadDeMedidaID) Then
            MsgBox("El registro no puede ser eliminado porque se utlizó para crear otros registros", MsgBoxStyle.Exclamation, "Avíso")
        Else
            If MsgBox("La unidad de medida " & Trim(strUnidadDeMedidaID) & " se eliminará permanentemente ¿desea continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Mensaje") = MsgBoxResult.Yes Then
                BorrarUnidadDeMedida(strUnidadDeMedidaID)
                Call RefrescarGrid()
            End If
        End If

    End Sub

    Private Sub DataGridView1_DoubleClick(sender As Object, e As EventArgs) Handles DataGridView1.DoubleClick
        ' Editing needs a row, so double-click follows the Edit button's state.
        If cmdEditar.Enabled = True Then
            cmdEditar_Click(sender, e)
        End If

    End Sub

End Class
