''' <summary>
''' Maintains one almacén record (ID, name, status) and its grid of location rows: typing or looking
''' up an ID loads the record, edits set a shared pending-changes flag, and saving writes the header
''' before the grid. Location add/edit dialogs change only the grid until the next save, while
''' deleting a location or the record itself goes to the database at once. The flag drives the save
''' prompts in Nuevo, Closing and FormClosing. Each KeyDown handler sets a per-keystroke flag that
''' the matching KeyPress handler reads, relying on KeyDown firing first.
''' </summary>
Public Class frmAlmacenes

    Dim blnHayCambiosPedientesDeGrabar As Boolean
    Dim objSql As New clsConexionABaseDeDatos
    Dim strUltAlmacenEncontrado As String
    Dim blnEsNumero As Boolean
    Dim blnEsNumeroOLetra As Boolean
    Dim blnEsComaSencilla As Boolean
    Dim blnEsCaracterPermitido As Boolean
    Dim blnpermiso As Boolean = True
    Dim blnCerrarPantalla As Boolean

    Public Sub New()

        InitializeComponent()

        ' Only records the result; the form itself never checks blnpermiso, so callers must ask
        ' blnTienePermiso before showing it.
        If Not UsuarioTieneAccesoA(strUsuarioDeSesion, "404") Then
            blnpermiso = False
        End If

    End Sub


    Public Function blnTienePermiso() As Boolean
        Return blnpermiso
    End Function

    Public Function DatosValidosAlmacen() As Boolean

        ' Whitespace-only input counts as missing: an ID of "  " trims to "" and fails.
        If String.IsNullOrEmpty(Trim(txtAlmacenID.Text)) Or String.IsNullOrEmpty(Trim(txtNombre.Text)) Then
            MsgBox("Datos incompletos, revisar", vbExclamation, "Aviso")
            Return False
        Else
            Return True
        End If

    End Function


    ''' <summary>
    ''' This method does no validation of its own. The Guardar, Nuevo and Closing paths call
    ''' DatosValidosAlmacen first; FormClosing calls it without that check.
    ''' </summary>
    Private Sub GuardarCambios()

        ' ID and name are trimmed but the status text is used as shown in the combo.
        Dim objAlmacen As New clsAlmacen(Trim(txtAlmacenID.Text), Trim(txtNombre.Text), cboStatus.Text)

        ' Existence decides update versus insert; in both branches the header is written before
        ' the grid rows that carry its ID.
        If ExisteAlmacen(objAlmacen.AlmacenID) Then
            ActualizaAlmacen(objAlmacen)
            AgregarActualizarLocalizacion(dgvLocalizaciones, objAlmacen.AlmacenID)
        Else
            AgregarAlmacen(objAlmacen)
            ' Writes back the ID held by the object, so " A1 " in the box becomes "A1".
            txtAlmacenID.Text = objAlmacen.AlmacenID
            AgregarActualizarLocalizacion(dgvLocalizaciones, objAlmacen.AlmacenID)
        End If

        MsgBox("Los datos han sido guardados", vbInformation, "Mensaje")
        blnHayCambiosPedientesDeGrabar = False

    End Sub


    ''' <summary>
    ''' Leaves the pending flag alone; clearing txtNombre fires TextChanged and sets it, so every
    ''' caller resets the flag afterwards.
    ''' </summary>
    Private Sub LimpiarPantalla()

        txtAlmacenID.Text = ""
        txtNombre.Text = ""
        cboStatus.Text = "Activo"
        dgvLocalizaciones.Rows.Clear()
        txtNombre.Focus()

    End Sub


    ''' <summary>
    ''' Setting txtNombre raises TextChanged and marks the form dirty, which is why callers clear
    ''' blnHayCambiosPedientesDeGrabar after calling this.
    ''' </summary>
    Private Sub MostrarDatosDeAlmacen(ByVal almacen As clsAlmacen)

        With almacen
            txtAlmacenID.Text = .AlmacenID
            txtNombre.Text = .Nombre
            cboStatus.Text = .Status
        End With

    End Sub

    ''' <summary>
    ''' Works as a pair with ValidarComillasPaso2: this KeyDown-style handler records whether the
    ''' key is OemOpenBrackets, and the KeyPress-style one swallows the character when it is.
    ''' </summary>
    Public Sub ValidarComillasPaso1(sender As Object, e As KeyEventArgs)

        blnEsComaSencilla = False

        If e.KeyCode = Keys.OemOpenBrackets Then
            blnEsComaSencilla = True
        End If

    End Sub

    Public Sub ValidarComillasPaso2(sender As Object, e As KeyPressEventArgs)
        If blnEsComaSencilla Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the database, discarding any unsaved grid edits; columns are filled
    ''' as ID then description.
    ''' </summary>
    Private Sub LlenarDataGridConAlmacen()

        dgvLocalizaciones.Rows.Clear()

        Dim dtDatos As DataTable = ObtenerDatosLocalizaciones(txtAlmacenID.Text)

        For Each dtRow As DataRow In dtDatos.Rows
            dgvLocalizaciones.Rows.Add(dtRow("LocalizacionID"), dtRow("Descripcion"))
        Next

    End Sub


    Private Sub frmAlmacenes_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If blnHayCambiosPedientesDeGrabar And Not e.Cancel Then
            If MsgBox("¿Desea guardar los cambios pendientes?", vbQuestion + vbYesNo, "Mensaje") = vbYes Then
                GuardarCambios()
            End If
        End If

    End Sub


    Private Sub frmAlmacenes_Load(sender As Object, e As EventArgs) Handles Me.Load

        cboStatus.Text = "Activo"
        ' Reset after setting cboStatus, since that assignment can raise SelectedIndexChanged and
        ' mark the form dirty.
        blnHayCambiosPedientesDeGrabar = False
        strUltAlmacenEncontrado = ""
        txtAlmacenID.Focus()

    End Sub

    ''' <summary>
    ''' Fires on programmatic changes too, not only typing.
    ''' </summary>
    Private Sub txtNombre_TextChanged(sender As Object, e As EventArgs) Handles txtNombre.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub


    Private Sub cboStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboStatus.SelectedIndexChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub


    Private Sub cmdGuardar_Click(sender As Object, e As EventArgs) Handles cmdGuardar.Click

        If Not DatosValidosAlmacen() Then
            blnCerrarPantalla = False
            Exit Sub
        End If

        blnCerrarPantalla = True
        GuardarCambios()

    End Sub


    Private Sub cmdNuevo_Click(sender As Object, e As EventArgs) Handles cmdNuevo.Click

        If blnHayCambiosPedientesDeGrabar Then
            If MsgBox("¿Desea guardar los cambios pendientes?", vbQuestion + vbYesNo, "Mensaje") = vbYes Then
                ' If the user wants to save but the data is incomplete, the screen is kept as is
                ' so it can be fixed.
                If Not DatosValidosAlmacen() Then
                    Exit Sub
                End If

                GuardarCambios()
            End If
        End If

        LimpiarPantalla()
        strUltAlmacenEncontrado = ""
        cmdBorrar.Enabled = False
        blnHayCambiosPedientesDeGrabar = False

    End Sub


    ''' <summary>
    ''' Also called directly after a lookup, because setting Text in code does not raise Validated.
    ''' </summary>
    Private Sub txtAlmacenID_Validated(sender As Object, e As EventArgs) Handles txtAlmacenID.Validated

        If Trim(txtAlmacenID.Text) = "" Then
            txtNombre.Text = ""
            dgvLocalizaciones.Rows.Clear()
            Exit Sub
        End If

        ' An unknown ID keeps the typed value and clears the rest, so a later save inserts a new
        ' record under that ID.
        If ExisteAlmacen(txtAlmacenID.Text) Then
            Dim objAlmacen As clsAlmacen = ObtenerDatosDeAlmacen(Trim(txtAlmacenID.Text))
            MostrarDatosDeAlmacen(objAlmacen)
            LlenarDataGridConAlmacen()
            strUltAlmacenEncontrado = txtAlmacenID.Text
            cmdBorrar.Enabled = True
            ' Cleared last because loading the record raised TextChanged.
            blnHayCambiosPedientesDeGrabar = False
        Else
            txtNombre.Text = ""
            dgvLocalizaciones.Rows.Clear()
        End If

    End Sub


    ''' <summary>
    ''' Discards unsaved edits by reloading the stored record, or clears the screen if the ID is
    ''' empty or unknown.
    ''' </summary>
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click

        If Trim(txtAlmacenID.Text) = "" Then
            LimpiarPantalla()
            blnHayCambiosPedientesDeGrabar = False
            Exit Sub
        End If

        If ExisteAlmacen(txtAlmacenID.Text) Then
            Dim objAlmacen As clsAlmacen = ObtenerDatosDeAlmacen(Trim(txtAlmacenID.Text))
            MostrarDatosDeAlmacen(objAlmacen)
            strUltAlmacenEncontrado = txtAlmacenID.Text
            LlenarDataGridConAlmacen()
            cmdBorrar.Enabled = True
            blnHayCambiosPedientesDeGrabar = False
        Else
            LimpiarPantalla()
            blnHayCambiosPedientesDeGrabar = False
        End If

        txtAlmacenID.Focus()

    End Sub


    Private Sub cmdBorrar_Click(sender As Object, e As EventArgs) Handles cmdBorrar.Click

        If AlmacenReferenciadoEnOtrasTablas(txtAlmacenID.Text) Then
            MsgBox("El registro no puede ser eliminado porque se utlizó para crear otros registros", vbExclamation, "Avíso")
            Exit Sub
        End If

        If MsgBox("El registro se eliminará permanentemente ¿desea continuar?", vbYesNo + vbQuestion, "Mensaje") = MsgBoxResult.Yes Then
            ' Locations are removed before the record itself.
            BorrarLocalizacionesDeAlmacen(Trim(txtAlmacenID.Text))
            BorrarAlmacen(Trim(txtAlmacenID.Text))
            LimpiarPantalla()
            txtNombre.Focus()
            blnHayCambiosPedientesDeGrabar = False
            cmdBorrar.Enabled = False
            strUltAlmacenEncontrado = ""
        End If

    End Sub

    Private Sub txtAlmacenID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtAlmacenID.KeyDown

        ' F3 opens the lookup; the key is then also marked not allowed, which only matters if it
        ' produces a KeyPress.
        If e.KeyCode = Keys.F3 Then
            cmdPVAlmacenes_Click(sender, e)
        End If

        blnEsCaracterPermitido = True

        ' Only digits, letters and backspace get through; the flag is shared with txtNombre's
        ' handlers but is reset on every KeyDown.
        If Not CaracterEsNumero(sender, e) And Not CaracterEsLetra(sender, e) And Not CaracterEsBackSpace(sender, e) Then
            blnEsCaracterPermitido = False
        End If

    End Sub


    Private Sub txtAlmacenID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAlmacenID.KeyPress

        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtNombre_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNombre.KeyDown

        blnEsCaracterPermitido = True

        If CaracterEsComillaSencilla(sender, e) Then
            blnEsCaracterPermitido = False
        End If

    End Sub


    Private Sub txtNombre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNombre.KeyPress

        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If

    End Sub


    ''' <summary>
    ''' Scans every row without stopping, so with duplicate IDs the last match is updated. Example:
    ''' rows L1, L2; ("L2","x") changes row 1's description, ("L3","y") appends a row.
    ''' </summary>
    Private Sub AgregaActualizaGrid(strLocalizacionID As String, strDescripcion As String)

        Dim blnLocalizacionExiste As Boolean = False
        Dim intPosicion As Integer

        For intFila As Integer = 0 To dgvLocalizaciones.RowCount - 1
            If dgvLocalizaciones.Rows(intFila).Cells(0).Value.ToString() = strLocalizacionID Then
                blnLocalizacionExiste = True
                intPosicion = intFila
            End If
        Next

        If blnLocalizacionExiste Then
            dgvLocalizaciones.Rows(intPosicion).Cells(1).Value = strDescripcion
        Else
            dgvLocalizaciones.Rows.Add(strLocalizacionID, strDescripcion)
        End If

    End Sub


    Private Sub cmdEditarRecurso_Click(sender As Object, e As EventArgs) Handles cmdEditarRecurso.Click
        ' Nothing happens when no cell is selected.
        If dgvLocalizaciones.CurrentCell Is Nothing Then
            Exit Sub
        End If

        Dim frmNueva As New frmAgregaLoc
        Dim intRowSelect As Integer = dgvLocalizaciones.CurrentCell.RowIndex

        With frmNueva
            ' The dialog gets the row's values and the grid itself; its ID box is disabled so only
            ' the description can be edited there.
            .SetDatos(Me.dgvLocalizaciones(0, intRowSelect).Value.ToString(), Me.dgvLocalizaciones(1, intRowSelect).Value.ToString())
            .dgvLocalizaciones = Me.dgvLocalizaciones
            .strAlmacen = Me.txtAlmacenID.Text
            .txtLocID.Enabled = False
            .ShowDialog()
            If .GetResultado Then
                Me.dgvLocalizaciones(0, intRowSelect).Value = .GetID
                Me.dgvLocalizaciones(1, intRowSelect).Value = .GetNom
                ' Grid changes reach the database only on the next GuardarCambios.
                blnHayCambiosPedientesDeGrabar = True
            End If
        End With
    End Sub

    Private Sub cmdCerrar_Click(sender As Object, e As EventArgs) Handles cmdCerrar.Click

        blnCerrarPantalla = True
        ' Close raises Closing and then FormClosing, where pending changes are handled.
        Me.Close()

    End Sub

    Private Sub frmAlmacenes_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        ' Closing is raised before FormClosing, so clearing the flag here on either answer stops
        ' the FormClosing handler from asking the same question a second time. A close cancelled
        ' for incomplete data keeps the flag, and FormClosing skips a cancelled close.
        If blnHayCambiosPedientesDeGrabar Then
            If MsgBox("¿Desea guardar los cambios pendientes?", vbQuestion + vbYesNo, "Mensaje") = vbYes Then
                If DatosValidosAlmacen() Then
                    GuardarCambios()
                Else
                    e.Cancel = True
                    Exit Sub
                End If
                blnHayCambiosPedientesDeGrabar = False
            Else
                blnHayCambiosPedientesDeGrabar = False
            End If
        End If

    End Sub


    Private Sub cmdPVAlmacenes_Click(sender As Object, e As EventArgs) Handles cmdPVAlmacenes.Click

        ' Modal list; whatever ValorDeRetorno holds, empty included, goes into the ID box and is
        ' then loaded through the Validated handler.
        Dim frmPV As New frmListaDePV
        frmPV.ConsultaDeSeleccion = "Select  AlmacenID, Nombre from almacenes"
        frmPV.NombreDeConsulta = "Almacenes"
        frmPV.ShowDialog()
        txtAlmacenID.Text = frmPV.ValorDeRetorno
        txtAlmacenID_Validated(sender, e)

    End Sub

    Private Sub dgvLocalizaciones_DoubleClick(sender As Object, e As EventArgs) Handles dgvLocalizaciones.DoubleClick

        ' Double-click edits only while the edit button is enabled.
        If (cmdEditarRecurso.Enabled = True) Then
            cmdEditarRecurso_Click(sender, e)
        End If

    End Sub

    Private Sub cmdAgregarLoc_Click(sender As Object, e As EventArgs) Handles cmdAgregarLoc.Click

        Dim frmNueva As New frmAgregaLoc

        With frmNueva
            .strAlmacen = Me.txtAlmacenID.Text
            .dgvLocalizaciones = Me.dgvLocalizaciones
            .ShowDialog()
            If .GetResultado Then
                ' Going through AgregaActualizaGrid means an ID already in the grid has its
                ' description replaced rather than a second row added.
                AgregaActualizaGrid(.GetID, .GetNom)
                blnHayCambiosPedientesDeGrabar = True
            End If

        End With
    End Sub

    Private Sub cmdBorrarRecurso_Click(sender As Object, e As EventArgs) Handles cmdBorrarRecurso.Click

        If dgvLocalizaciones.CurrentRow Is Nothing Then
            Exit Sub
        End If

        'Validar Referenciado en otras tablas
        If LocalizacionReferenciadaEnOtrasTablas(CStr(dgvLocalizaciones.CurrentRow.Cells(0).Value)) Then
            MsgBox("El registro no puede ser eliminado porque se utlizó para crear otros registros", vbExclamation, "Avíso")
            Exit Sub
        End If

        Dim intRow As Integer = dgvLocalizaciones.CurrentRow.Index
        ' Deleted in the database immediately, not deferred to the next save; the pending flag is
        ' still set afterwards.
        BorrarLocalizacion(dgvLocalizaciones.Item("CveLoc", intRow).Value.ToString, Trim(txtAlmacenID.Text))
        dgvLocalizaciones.Rows.RemoveAt(intRow)
        blnHayCambiosPedientesDeGrabar = True

    End Sub


End Class
