' Shows three linked grids: active brands, the active models of the selected brand, and the years
' covered by the selected model. It opens the brand and model dialogs to add, edit or delete
' entries. Each grid is bound once at load to a DataView. Later refreshes replace the field table
' with a new query result, then clear the view's bound table and merge the new rows into it, so
' the grid keeps its columns and settings. Changes flow downward: brands, then models for the
' selected brand, then years for the selected model, or an emptied year grid when no model is
' left.
Imports MySql.Data.MySqlClient
Imports MySql.Data

Public Class frmMarcaModeloAno
    ''' <summary>
    ''' Each table field holds the latest query result for its grid. After the load these are
    ''' replaced on every refresh, so they are no longer the tables the grids are bound to.
    ''' </summary>
    Dim tblMarcas As New DataTable
    Dim tblModelos As New DataTable
    Dim tblAnos As New DataTable
    Dim objConnection As MySqlConnection
    Dim objSql As New clsConexionABaseDeDatos
    Dim strStringDeconeccion As String
    Dim strConsultaDeSeleccion As String
    ' Each view starts on its (empty) table, because rebinding one grid in the load refreshes the
    ' next grid before the load has set that grid's view.
    Dim objDataViewMarcas As New DataView(tblMarcas)
    Dim objDataViewModelos As New DataView(tblModelos)
    Dim objDataViewAnos As New DataView(tblAnos)
    ''' <summary>
    ''' Starts True and is cleared only by the constructor's access check. Nothing in this class
    ''' reads it except blnTienePermiso.
    ''' </summary>
    Dim blnpermiso As Boolean = True

    ''' <summary>
    ''' The access check for screen code "302" runs once, when the form is constructed, against the
    ''' session user. The form does not act on the result itself; it is only exposed through
    ''' blnTienePermiso.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        '=========================
        'Revisar si el usuario tiene acceso a esta pantalla
        If Not UsuarioTieneAccesoA(strUsuarioDeSesion, "302") Then
            blnpermiso = False
        End If
        '=========================

    End Sub

    Public Function blnTienePermiso() As Boolean

        Return blnpermiso

    End Function

    ''' <summary>
    ''' Uses the same filter as the load's brand query, leaving out inactive brands and the row
    ''' whose Marca is ' Ninguna'. Both button groups are updated because adding a model depends on
    ''' whether any brand exists.
    ''' </summary>
    Private Sub RefrescarGridMarcas()

        tblMarcas = objSql.ObtenerDatos("Select MarcaID, Marca From Marcas Where Status = 'A' " & _
                                        " And Marca <> ' Ninguna' order by Marca")
        ' Without the Clear, rows that the query no longer returns would stay in the grid after
        ' the Merge.
        objDataViewMarcas.Table.Clear()
        objDataViewMarcas.Table.Merge(tblMarcas)
        With dgvMarcas
            .Refresh()
        End With

        Call HabilitarDesabilitarBotonesMarcas()
        Call HabilitarDesabilitarBotonesModelos()

    End Sub

    ''' <summary>
    ''' The brand ID is trimmed and escaped before being quoted into the SQL. The column order of
    ''' the result (MarcaID, ModeloID, Modelo, AnoInicial, AnoFinal) is what the handlers rely on
    ''' when they read cells 1 to 4 of the selected model row.
    ''' </summary>
    Private Sub RefrescarGridModelos(ByVal strMarcaID As String)

        tblModelos = objSql.ObtenerDatos("Select MarcaID, ModeloID, Modelo, AnoInicial, AnoFinal From Modelos Where " & _
                                         "MarcaID = '" & MySqlHelper.EscapeString(Trim(strMarcaID)) & "' And Status = 'A' " & _
                                         " And Modelo <> 'Ninguno' order by Modelo")
        objDataViewModelos.Table.Clear()
        objDataViewModelos.Table.Merge(tblModelos)
        With dgvModelo
            .Refresh()
        End With

        Call HabilitarDesabilitarBotonesMarcas()
        Call HabilitarDesabilitarBotonesModelos()


    End Sub
    ''' <summary>
    ''' Lists the years between the two bounds, inclusive at both ends. For example, a model with
    ''' AnoInicial '2005' and AnoFinal '2010' gives the rows 2005 through 2010.
    ''' </summary>
    Private Sub RefrescarGridAnos(ByVal strAnoInicial As String, ByVal strAnoFinal As String)

        tblAnos = objSql.ObtenerDatos("Select Ano From Anos Where Ano >= '" & MySqlHelper.EscapeString(Trim(strAnoInicial)) & "' And Ano <= '" & MySqlHelper.EscapeString(Trim(strAnoFinal)) & "' order by Ano")
        objDataViewAnos.Table.Clear()
        objDataViewAnos.Table.Merge(tblAnos)
        With dgvAño
            .Refresh()
        End With

        Call HabilitarDesabilitarBotonesMarcas()
        Call HabilitarDesabilitarBotonesModelos()

    End Sub

    ''' <summary>
    ''' Refills the bound table from a filtered query, so the grid keeps its Ano column. Any row
    ''' whose Ano is at or above '9999' would still be listed.
    ''' </summary>
    Private Sub LimpiarGridDeAnos()

        tblAnos = objSql.ObtenerDatos("Select Ano From Anos Where Ano >= '9999'")
        objDataViewAnos.Table.Clear()
        objDataViewAnos.Table.Merge(tblAnos)
        With dgvAño
            .Refresh()
        End With

    End Sub

    ''' <summary>
    ''' The edit and delete handlers read dgvMarcas.SelectedRows(0) without a check, so those
    ''' buttons are enabled only while the grid has at least one row.
    ''' </summary>
    Private Sub HabilitarDesabilitarBotonesMarcas()

        If dgvMarcas.RowCount > 0 Then
            cmdEditarMarca.Enabled = True
            cmdEliminarMarca.Enabled = True
        Else
            cmdEditarMarca.Enabled = False
            cmdEliminarMarca.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' A model can be added only when a brand exists, because cmdAgregarModelo_Click copies the
    ''' brand ID and name from the selected brand row. Editing and deleting also need a model row.
    ''' </summary>
    Private Sub HabilitarDesabilitarBotonesModelos()

        If dgvMarcas.RowCount = 0 Then
            cmdAgregarModelo.Enabled = False
            cmdEditarModelo.Enabled = False
            cmdEliminarModelo.Enabled = False
        Else
            cmdAgregarModelo.Enabled = True
            If dgvModelo.RowCount > 0 Then
                cmdEditarModelo.Enabled = True
                cmdEliminarModelo.Enabled = True
            Else
                cmdEditarModelo.Enabled = False
                cmdEliminarModelo.Enabled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' The grid is reloaded whatever the dialog returns, so a cancelled dialog just reloads the
    ''' same rows.
    ''' </summary>
    Private Sub cmdAgregarMarca_Click(sender As Object, e As EventArgs) Handles cmdAgregarMarca.Click

        ' Crear nueva instancia del formulario
        Dim frmNuevaMarca As frmMarca = New frmMarca()
        frmNuevaMarca.ShowDialog()

        Call RefrescarGridMarcas()
        ' Models follow whichever brand is selected after the reload, and years follow whichever
        ' model is then selected. With no models, the year grid is emptied instead.
        If dgvMarcas.RowCount > 0 Then
            Call RefrescarGridModelos(dgvMarcas.SelectedRows(0).Cells(0).Value)
        End If
        If dgvModelo.RowCount > 0 Then
            Call RefrescarGridAnos(dgvModelo.SelectedRows(0).Cells(3).Value, dgvModelo.SelectedRows(0).Cells(4).Value)
        Else
            Call LimpiarGridDeAnos()
        End If

    End Sub

    ''' <summary>
    ''' If the connection fails, the tables stay as the empty ones created with the fields. The
    ''' grids then get no columns, and each ColumnCount guard skips the column setup. The model
    ''' query here is not filtered by brand; the refresh chain at the end narrows it to the selected
    ''' brand.
    ''' </summary>
    Private Sub frmMarcaModeloAno_Load(sender As Object, e As EventArgs) Handles Me.Load

        If objSql.ConectarBD() Then
            tblMarcas = objSql.ObtenerDatos("Select MarcaID, Marca From Marcas Where Status = 'A' " & _
                                            "And Marca <> ' Ninguna' order by Marca")
            tblModelos = objSql.ObtenerDatos("Select MarcaID, ModeloID, Modelo, AnoInicial, AnoFinal From Modelos Where " & _
                                             "Status = 'A'" & _
                                             " And Modelo <> 'Ninguno' order by Modelo")
            tblAnos = objSql.ObtenerDatos("Select Ano From Anos order by Ano")
        End If

        ' This new view replaces the field's initial one. From here on, the refresh methods clear
        ' and merge into this view's table.
        objDataViewMarcas = New DataView(tblMarcas)
        With dgvMarcas
            .AutoGenerateColumns = True
            .DataSource = objDataViewMarcas
            For intCont = 0 To dgvMarcas.ColumnCount - 1
                ' Column 0 gets width 100 and every other column 150. Column 0 is hidden next, and
                ' column 1 is then set to fill the remaining width.
                .Columns(intCont).Width = IIf(intCont = 0, 100, 150)
            Next
            If .ColumnCount > 0 Then
            .Columns(0).HeaderText = ""
            .Columns(0).HeaderText = "MarcaID"
            .Columns(0).Visible = False
            .Columns(1).HeaderText = ""
            .Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Columns(1).HeaderText = "Marca"
            End If

        End With

        ' The column indices follow the load query: 0 (MarcaID) and 1 (ModeloID) are hidden, 2
        ' (Modelo) fills the width, and 3 and 4 (the years) are hidden but still read by the
        ' handlers.
        objDataViewModelos = New DataView(tblModelos)
        With dgvModelo
            .AutoGenerateColumns = True
            .DataSource = objDataViewModelos
            For intCont = 0 To dgvModelo.ColumnCount - 1
                .Columns(intCont).Width = IIf(intCont = 0, 100, 150)
            Next
            If .ColumnCount > 0 Then
            .Columns(0).HeaderText = "MarcaID"
            .Columns(0).Visible = False
            .Columns(1).HeaderText = "MarcaID"
            .Columns(1).Visible = False
            .Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Columns(2).HeaderText = "Modelo"
            .Columns(3).HeaderText = "Año Inicial"
            .Columns(3).Visible = False
            .Columns(4).HeaderText = "Año Final"
            .Columns(4).Visible = False
            End If
        End With

        objDataViewAnos = New DataView(tblAnos)
        With dgvAño
            .AutoGenerateColumns = True
            .DataSource = objDataViewAnos
            If .ColumnCount > 0 Then
            .Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Columns(0).HeaderText = "Año"
            .Columns(0).Visible = True
            End If
        End With

        ' The unfiltered load data is replaced by the same refresh chain that the add and delete
        ' handlers use.
        Call RefrescarGridMarcas()
        If dgvMarcas.RowCount > 0 Then
            Call RefrescarGridModelos(dgvMarcas.SelectedRows(0).Cells(0).Value)
        End If
        If dgvModelo.RowCount > 0 Then
            Call RefrescarGridAnos(dgvModelo.SelectedRows(0).Cells(3).Value, dgvModelo.SelectedRows(0).Cells(4).Value)
        Else
            Call LimpiarGridDeAnos()
        End If
    End Sub

    ''' <summary>
    ''' Prefills the dialog with the selected brand's ID and name. Afterwards only the brand grid is
    ''' reloaded here.
    ''' </summary>
    Private Sub cmdEditarMarca_Click(sender As Object, e As EventArgs) Handles cmdEditarMarca.Click
        ' Crear nueva instancia del formulario
        Dim frmEditarMarca As frmMarca = New frmMarca()
        frmEditarMarca.txtMarcaID.Text = dgvMarcas.SelectedRows(0).Cells(0).Value
        frmEditarMarca.txtmArca.Text = dgvMarcas.SelectedRows(0).Cells(1).Value
        frmEditarMarca.ShowDialog()

        Call RefrescarGridMarcas()

    End Sub

    ''' <summary>
    ''' The reference check runs before the confirmation, so a brand used elsewhere is refused
    ''' without asking. Only a Yes answer deletes the brand and triggers the full reload chain.
    ''' </summary>
    Private Sub cmdEliminarMarca_Click(sender As Object, e As EventArgs) Handles cmdEliminarMarca.Click

        Dim strMarcaID As String = dgvMarcas.SelectedRows(0).Cells(0).Value
        Dim strMarca As String = dgvMarcas.SelectedRows(0).Cells(1).Value

        If MarcaReferenciadaEnOtrasTablas(strMarcaID) Then
            MsgBox("El registro no puede ser eliminado porque se utlizó para crear otros registros", _
                   MsgBoxStyle.Exclamation, "Avíso")
            Exit Sub
        End If


        If (MsgBox("La Marca " & Trim(strMarca) & " se eliminará permanentemente ¿desea continuar?", _
                   MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Mensaje") = vbYes) Then

            Call BorrarMarca(strMarcaID)

            Call RefrescarGridMarcas()
            If dgvMarcas.RowCount > 0 Then
                Call RefrescarGridModelos(dgvMarcas.SelectedRows(0).Cells(0).Value)
            End If
            If dgvModelo.RowCount > 0 Then
                Call RefrescarGridAnos(dgvModelo.SelectedRows(0).Cells(3).Value, dgvModelo.SelectedRows(0).Cells(4).Value)
            Else
                Call LimpiarGridDeAnos()
            End If
        End If

    End Sub

    ''' <summary>
    ''' The new model is placed under the selected brand by passing the brand's ID and name into the
    ''' dialog. Afterwards only the models and years are reloaded, not the brands.
    ''' </summary>
    Private Sub cmdAgregarModelo_Click(sender As Object, e As EventArgs) Handles cmdAgregarModelo.Click

        ' Crear nueva instancia del formulario
        Dim frmNuevoModelo As frmModelo = New frmModelo()
        frmNuevoModelo.txtMarcaID.Text = dgvMarcas.SelectedRows(0).Cells(0).Value
        frmNuevoModelo.txtMarca.Text = dgvMarcas.SelectedRows(0).Cells(1).Value
        frmNuevoModelo.ShowDialog()

        If dgvMarcas.RowCount > 0 Then
            Call RefrescarGridModelos(dgvMarcas.SelectedRows(0).Cells(0).Value)
        End If
        If dgvModelo.RowCount > 0 Then
            Call RefrescarGridAnos(dgvModelo.SelectedRows(0).Cells(3).Value, dgvModelo.SelectedRows(0).Cells(4).Value)
        Else
            Call LimpiarGridDeAnos()
        End If

    End Sub

    ''' <summary>
    ''' The dialog receives the brand, plus the model's ID, name and year range taken from cells 1
    ''' to 4 of the selected model row.
    ''' </summary>
    Private Sub cmdEditarModelo_Click(sender As Object, e As EventArgs) Handles cmdEditarModelo.Click

        ' Crear nueva instancia del formulario
        Dim frmEditaModelo As frmModelo = New frmModelo()
        frmEditaModelo.txtMarcaID.Text = dgvMarcas.SelectedRows(0).Cells(0).Value
        frmEditaModelo.txtMarca.Text = dgvMarcas.SelectedRows(0).Cells(1).Value
        frmEditaModelo.txtModeloID.Text = dgvModelo.SelectedRows(0).Cells(1).Value
        frmEditaModelo.txtModelo.Text = dgvModelo.SelectedRows(0).Cells(2).Value
        frmEditaModelo.cmbAnoInicial.Text = dgvModelo.SelectedRows(0).Cells(3).Value
        frmEditaModelo.cmbAnoFinal.Text = dgvModelo.SelectedRows(0).Cells(4).Value
        frmEditaModelo.ShowDialog()

        If dgvMarcas.RowCount > 0 Then
            Call RefrescarGridModelos(dgvMarcas.SelectedRows(0).Cells(0).Value)
        End If
        If dgvModelo.RowCount > 0 Then
            Call RefrescarGridAnos(dgvModelo.SelectedRows(0).Cells(3).Value, dgvModelo.SelectedRows(0).Cells(4).Value)
        Else
            Call LimpiarGridDeAnos()
        End If

    End Sub

    ''' <summary>
    ''' BorrarModelo gets both the brand ID and the model ID. After a confirmed delete, the whole
    ''' chain reloads from the brand grid down, as in the brand delete.
    ''' </summary>
    Private Sub cmdEliminarModelo_Click(sender As Object, e As EventArgs) Handles cmdEliminarModelo.Click
        Dim strMarcaID As String = dgvMarcas.SelectedRows(0).Cells(0).Value
        Dim strModeloID As String = dgvModelo.SelectedRows(0).Cells(1).Value
        Dim strModelo As String = dgvModelo.SelectedRows(0).Cells(2).Value

        If ModeloReferenciadoEnOtrasTablas(strModeloID) Then
            MsgBox("El registro no puede ser eliminado porque se utlizó para crear otros registros", _
                   MsgBoxStyle.Exclamation, "Avíso")
            Exit Sub
        End If

        If (MsgBox("El Modelo " & Trim(strModelo) & " se eliminará permanentemente ¿desea continuar?", _
                   MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Mensaje") = vbYes) Then

            Call BorrarModelo(strMarcaID, strModeloID)

            Call RefrescarGridMarcas()
            If dgvMarcas.RowCount > 0 Then
                Call RefrescarGridModelos(dgvMarcas.SelectedRows(0).Cells(0).Value)
            End If
            If dgvModelo.RowCount > 0 Then
                Call RefrescarGridAnos(dgvModelo.SelectedRows(0).Cells(3).Value, dgvModelo.SelectedRows(0).Cells(4).Value)
            Else
                Call LimpiarGridDeAnos()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Models are reloaded only when a brand row is actually selected. The year grid then follows
    ''' the first selected model, or is emptied when the model grid has no rows.
    ''' </summary>
    Private Sub dgvMarcas_SelectionChanged(sender As Object, e As EventArgs) Handles dgvMarcas.SelectionChanged

        If dgvMarcas.RowCount > 0 And dgvMarcas.SelectedRows.Count > 0 Then
            Call RefrescarGridModelos(dgvMarcas.SelectedRows(0).Cells(0).Value)
        End If

        If dgvModelo.RowCount > 0 Then
            Call RefrescarGridAnos(dgvModelo.SelectedRows(0).Cells(3).Value, dgvModelo.SelectedRows(0).Cells(4).Value)
        Else
            Call LimpiarGridDeAnos()
        End If


    End Sub

    ''' <summary>
    ''' Empties the year grid whenever no model row is selected, so the years of a previous model
    ''' are not left listed.
    ''' </summary>
    Private Sub dgvModelo_SelectionChanged(sender As Object, e As EventArgs) Handles dgvModelo.SelectionChanged

        If dgvModelo.RowCount > 0 And dgvModelo.SelectedRows.Count > 0 Then
            Call RefrescarGridAnos(dgvModelo.SelectedRows(0).Cells(3).Value, dgvModelo.SelectedRows(0).Cells(4).Value)
        Else
            Call LimpiarGridDeAnos()
        End If

    End Sub

    ''' <summary>
    ''' Reuses the edit button's enabled state as the guard, so a double-click on an empty grid does
    ''' not open the editor with no row to read.
    ''' </summary>
    Private Sub dgvMarcas_DoubleClick(sender As Object, e As EventArgs) Handles dgvMarcas.DoubleClick
        If cmdEditarMarca.Enabled = True Then
            Call cmdEditarMarca_Click(sender, e)
        End If
    End Sub

    Private Sub dgvModelo_DoubleClick(sender As Object, e As EventArgs) Handles dgvModelo.DoubleClick
        If cmdEditarModelo.Enabled = True Then
            Call cmdEditarModelo_Click(sender, e)
        End If
    End Sub

End Class
