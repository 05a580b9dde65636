' Shows article categories in a grid and lets the user add, edit or delete them, using
' frmCapturaCategoriaArt as the capture dialog. On load it connects through objSql, fills
' tblCategorias and binds a DataView over that table to the grid. Later refreshes reload rows into
' that same bound table, so the grid keeps its binding and column styling. The Edit and Delete
' buttons follow whether the grid has rows, and the connection is closed when the form closes.
Imports System.ComponentModel

Public Class frmCategoriasDeArticulos

    Dim objSql As New clsConexionABaseDeDatos
    Dim tblCategorias As New DataTable
    Dim strStringDeconeccion As String
    Dim strConsultaDeSeleccion As String
    Dim objDataView As New DataView
    Dim blnpermiso As Boolean = True


    Public Sub New()

        ' This call is required by the designer.
        Call InitializeComponent()
        ' Access code "402" is checked for the session user; the result is only stored, the form
        ' still builds, and callers read it through blnTienePermiso.
        If Not (UsuarioTieneAccesoA(strUsuarioDeSesion, "402")) Then
            blnpermiso = False
        End If

    End Sub

    Public Function blnTienePermiso() As Boolean
        Return blnpermiso
    End Function

    Private Sub RefrescarGrid()

        tblCategorias = objSql.ObtenerDatos("Select CategoriaID, Descripcion, PctjeUtilidad From CategoriasDeArticulos  order by CategoriaID")

        ' The view's table is the one bound in Load, not the newly fetched tblCategorias, so its
        ' rows are cleared and the fresh rows merged in to keep the grid's binding and columns.
        objDataView.Table.Clear()
        objDataView.Table.Merge(tblCategorias)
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

    Private Sub frmCategoriasDeArticulos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '+++++++++++++++ Cargar datos y aplicar estilos
        Dim myDataGridView As DataGridView
        Dim intCol As Int32
        ' If the connection fails, tblCategorias stays the empty table created with the form, so
        ' the grid binds with no columns and the ColumnCount check below skips the header setup.
        If objSql.ConectarBD() Then

            tblCategorias = objSql.ObtenerDatos("Select CategoriaID, Descripcion, PctjeUtilidad From CategoriasDeArticulos  order by CategoriaID")

        End If

        objDataView = New DataView(tblCategorias)

        myDataGridView = DataGridView1
        myDataGridView.AutoGenerateColumns = True
        myDataGridView.DataSource = objDataView

        ' The first column gets 100 and the others 150; with three or more columns these widths
        ' are then replaced below.
        For intCol = 0 To myDataGridView.ColumnCount - 1
            myDataGridView.Columns(intCol).Width = IIf(intCol = 0, 100, 150)
        Next intCol

        If myDataGridView.ColumnCount >= 3 Then
        myDataGridView.Columns(0).Width = 100
        myDataGridView.Columns(0).HeaderText = "Categoría"

        myDataGridView.Columns(1).Width = 330
        myDataGridView.Columns(1).HeaderText = "Descripción"

        myDataGridView.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        myDataGridView.Columns(2).HeaderText = "% de Utilidad"
        myDataGridView.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        myDataGridView.Columns(2).DefaultCellStyle.Format = "N2"
        End If

        '++++++++++++++++++++
        Call HabilitarDesabilitarPantalla()

    End Sub

    Private Sub cmdNuevo_Click(sender As Object, e As EventArgs) Handles cmdNuevo.Click
        Dim Form As frmCapturaCategoriaArt

        Form = New frmCapturaCategoriaArt
        Form.ShowDialog()
        tblCategorias = objSql.ObtenerDatos("Select CategoriaID, Descripcion, PctjeUtilidad From CategoriasDeArticulos  order by CategoriaID")
        Call RefrescarGrid()


    End Sub

    Private Sub frmCategoriasDeArticulos_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' Closes the connection opened in the Load handler.
        objSql.CerrarBD()
    End Sub

    Private Sub cmdEditar_Click(sender As Object, e As EventArgs) Handles cmdEditar.Click
        Dim Form As frmCapturaCategoriaArt
        Form = New frmCapturaCategoriaArt
        ' Cells are read by position from the first selected row, in the order of the SELECT: ID,
        ' description, then percentage.
        Form.txtCategoriaID.Text = DataGridView1.SelectedRows(0).Cells(0).Value
        Form.txtDescripcion.Text = DataGridView1.SelectedRows(0).Cells(1).Value
        Form.numPctjeUtilidad.Value = DataGridView1.SelectedRows(0).Cells(2).Value
        ' The ID is locked so the dialog changes the existing category instead of keying a
        ' different one.
        Form.txtCategoriaID.Enabled = False

        Form.ShowDialog()

        Call RefrescarGrid()


    End Sub

    Private Sub cmdBorrar_Click(sender As Object, e As EventArgs) Handles cmdBorrar.Click
        Dim strCategoriaID As String

        strCategoriaID = DataGridView1.SelectedRows(0).Cells(0).Value

        ' Categories used by other records are never deleted; the user only gets a warning.
        If CategoriaReferenciadoEnOtrasTablas(strCategoriaID) Then
            MsgBox("El registro no puede ser eliminado porque se utlizó para crear otros registros", MsgBoxStyle.Exclamation, "Avíso")
        Else
            If MsgBox("La categoria " & Trim(strCategoriaID) & " se eliminará permanentemente ¿desea continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Mensaje") = MsgBoxResult.Yes Then
                BorrarCategoria(strCategoriaID)
                Call RefrescarGrid()
            End If
        End If


    End Sub

    Private Sub DataGridView1_DoubleClick(sender As Object, e As EventArgs) Handles DataGridView1.DoubleClick
        ' Tying double-click to the Edit button's state means an empty grid never opens the editor
        ' with no selected row.
        If cmdEditar.Enabled = True Then
            cmdEditar_Click(sender, e)
        End If

    End Sub

End Class
