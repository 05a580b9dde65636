Imports MySql.Data.MySqlClient
Public Class frmUsuarios
    Dim objConnection As MySqlConnection
    Dim objSql As New clsConexionABaseDeDatos
    Dim tblUsuarios As New DataTable
    Dim strStringDeconeccion, strConsultaDeSeleccion As String
    Dim objDataView As New DataView
    ''' <summary>
    ''' Set once in the constructor from the access check for code "102" on strUsuarioDeSesion, and
    ''' exposed through blnTienePermiso.
    ''' </summary>
    Dim blnpermiso As Boolean
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Starts as True and becomes False only when UsuarioTieneAccesoA denies code "102" to the
        ' session user.
        blnpermiso = True
        If Not UsuarioTieneAccesoA(strUsuarioDeSesion, "102") Then
            blnpermiso = False
        End If

        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Function blnTienePermiso() As Boolean
        Return blnpermiso
    End Function
    Private Sub RefrescarGrid()
        ' Each refresh binds a new DataView over a freshly queried table. The new data source
        ' makes the grid rebuild its columns, so DataBindingComplete formats them again, and the
        ' button state is then recomputed.
        tblUsuarios = objSql.ObtenerDatos("Select UsuarioID, Nombre, Password  From Usuarios  order by UsuarioID")
        objDataView = New DataView(tblUsuarios)
        dgvUsuarios.DataSource = objDataView
        dgvUsuarios.Refresh()
        HabilitarDesabilitarPantalla()
    End Sub
    Private Sub HabilitarDesabilitarPantalla()
        ' Edit and delete act on the selected row, so they are enabled only while the grid has at
        ' least one row.
        If dgvUsuarios.RowCount > 0 Then
            cmdEditar.Enabled = True
            cmdBorrar.Enabled = True
        Else
            cmdEditar.Enabled = False
            cmdBorrar.Enabled = False
        End If
    End Sub

    Private Sub frmUsuarios_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Repeats the constructor's access check; when it is denied, the form closes during Load
        ' before any connection is opened.
        If Not UsuarioTieneAccesoA(strUsuarioDeSesion, "102") Then
            Me.Close()
            Exit Sub
        End If
        ' If ConectarBD fails, tblUsuarios keeps the empty table created at its declaration. The
        ' grid then binds with no rows, and edit and delete stay disabled.
        If objSql.ConectarBD() Then
            tblUsuarios = objSql.ObtenerDatos("Select UsuarioID, Nombre, Password From Usuarios  order by UsuarioID")
        End If
        objDataView = New DataView(tblUsuarios)
        With dgvUsuarios

            .AutoGenerateColumns = True
            .DataSource = objDataView
        End With
        HabilitarDesabilitarPantalla()

    End Sub

    ''' <summary>
    ''' Mono builds the columns again each time the grid binds (a new data source in RefrescarGrid,
    ''' a new handle), so their settings are applied after every binding.
    ''' </summary>
    Private Sub dgvUsuarios_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles dgvUsuarios.DataBindingComplete
        With dgvUsuarios
            For i As Integer = 0 To .ColumnCount - 1
                ' Columns get a default width of 100 for the first and 150 for the rest; columns 0
                ' and 1 are then overridden. With three columns this gives 100, 150 and 150, and
                ' then 120, 330 with fill, and hidden. The Password column stays bound so
                ' cmdEditar_Click can still read it from Cells(2).
                Dim intSize As Integer = IIf(i = 0, 100, 150)
                .Columns(i).Width = intSize
            Next
            .Columns(0).Width = 120
            .Columns(0).HeaderText = "Cve. de Usuario "

            .Columns(1).Width = 330
            .Columns(1).HeaderText = "Nombre"
            .Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Columns(2).Visible = False


        End With
    End Sub

    Private Sub cmdNuevo_Click(sender As Object, e As EventArgs) Handles cmdNuevo.Click
        Dim frmAgregarEditarusuario1 As New frmAgregarEditarUsuario
        ' Compares the grid row count against intNumUsuariosPermitidos + 1. With 5 allowed, the
        ' warning appears once the grid shows 6 rows.
        If dgvUsuarios.RowCount = intNumUsuariosPermitidos + 1 Then
            MessageBox.Show("La licencia adquirida solo permite dar de alta " & Str(intNumUsuariosPermitidos) & " Usuarios", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' ShowDialog blocks until the add form closes, and the grid is then reloaded so the new
        ' user appears.
        frmAgregarEditarusuario1.ShowDialog()
        tblUsuarios = objSql.ObtenerDatos("Select UsuarioID, Nombre, Password From Usuarios  order by UsuarioID")
        RefrescarGrid()
    End Sub

    Private Sub frmUsuarios_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Releases the connection opened in the Load handler.
        objSql.CerrarBD()
    End Sub

    Private Sub cmdEditar_Click(sender As Object, e As EventArgs) Handles cmdEditar.Click
        'VALIDA QUE NO EDITEN AL ADMINISTRADOR
        If Trim(dgvUsuarios.SelectedRows.Item(0).Cells(0).Value) = "ADMIN" And Trim(strUsuarioDeSesion) <> "ADMIN" Then

            MessageBox.Show("No se tienen privilegios para modificar la Información del Usuario Administrador ", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim frmAgregarEditarusuario1 As New frmAgregarEditarUsuario
        ' Prefills the dialog from the selected row's three cells. The key box is then disabled so
        ' the UsuarioID cannot change while editing.
        frmAgregarEditarusuario1.txtCveUsuario.Text = dgvUsuarios.SelectedRows.Item(0).Cells(0).Value
        frmAgregarEditarusuario1.txtNombreUsuario.Text = dgvUsuarios.SelectedRows.Item(0).Cells(1).Value
        frmAgregarEditarusuario1.txtContraseña.Text = dgvUsuarios.SelectedRows.Item(0).Cells(2).Value
        frmAgregarEditarusuario1.txtCveUsuario.Enabled = False
        frmAgregarEditarusuario1.ShowDialog()
        RefrescarGrid()
    End Sub

    Private Sub cmdBorrar_Click(sender As Object, e As EventArgs) Handles cmdBorrar.Click
        Dim strCveUsuario As String
        strCveUsuario = dgvUsuarios.SelectedRows.Item(0).Cells(0).Value
        ' "ADMIN" can never be deleted, whoever the session user is.
        If Trim(strCveUsuario) = "ADMIN" Then
            MessageBox.Show("El usuario Administrador no puede ser eliminado", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Deletes and refreshes only when the user answers Yes.
        If MsgBox("El Usuario " & Trim(strCveUsuario) & " se eliminará permanentemente ¿desea continuar?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Mensaje") = MsgBoxResult.Yes Then
            BorrarUsuario(strCveUsuario)
            RefrescarGrid()
        End If
    End Sub

    Private Sub dgvUsuarios_DoubleClick(sender As Object, e As EventArgs) Handles dgvUsuarios.DoubleClick
        ' Double-click reuses the edit path only while the edit button is enabled, so an empty
        ' grid does nothing.
        If cmdEditar.Enabled Then cmdEditar_Click(sender, e)
    End Sub
End Class
