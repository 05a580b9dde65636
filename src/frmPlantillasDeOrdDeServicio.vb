' A Windows Forms screen that creates, loads, copies, updates and deletes service-order templates.
' Each template is a header (name, brand, model, year, description, optional follow-up period and
' sequence) plus a grid of resources: parts, labor and other expenses. The brand, model and year
' lists cascade: loading brands refreshes models, which refreshes years, and each list reads MySQL
' through clsConexionABaseDeDatos, opened and closed around every query. Saving builds a
' ClsPlantillaOS buffer from the controls, and loading does the reverse. A shared pending-changes
' flag is set by the change handlers and cleared after loads and saves; it drives the save prompts
' on New and on closing.
Imports MySql.Data.MySqlClient

Public Class frmPlantillasDeOrdDeServicio
    ' Nombre de Módulo            : frmPlantillasDeOrdDeServicio.vb
    ' Objetivo del Módulo         : Dar de Alta, Consultar, Actualizar y/o Eliminar Plantillas de Ordenes de Servicio
    ' Fecha de Creación del Módulo: 01 de Agosto de 2023

    Private WithEvents txtCelda As DataGridViewTextBoxEditingControl
    Dim objConnection As MySqlConnection
    Dim strStringDeconeccion As String
    Dim strConsultaDeSeleccion As String
    Dim objDataView As New DataView
    ''' <summary>
    ''' Pending-changes flag. Loading data into the controls fires the change handlers, which set
    ''' it, so every load path must clear it afterwards. GuardarCambios leaves it True when a save
    ''' does not happen, and the Closing handler relies on that.
    ''' </summary>
    Dim blnHayCambiosPedientesDeGrabar As Boolean
    Dim objSql As New clsConexionABaseDeDatos
    ''' <summary>
    ''' ID of the last template loaded from the database. An unknown ID typed into the box is
    ''' replaced by this value, and a blank ID only clears the screen when this is non-blank.
    ''' </summary>
    Dim strUltPlantillaEncontrada As String
    Dim tblMarcas, tblModelos, tblAnos As New DataTable
    Dim blnEsNumero As Boolean
    Dim blnEsComaSencilla As Boolean
    Dim tblPeriodosDeSeguimiento, tblSecuenciasDeSeguimiento As New DataTable
    ''' <summary>
    ''' Starts True and is only turned off by the constructor's access check. It is read through
    ''' blnTienePermiso.
    ''' </summary>
    Dim blnpermiso As Boolean = True
    ''' <summary>
    ''' Shared by the KeyDown/KeyPress pairs of the ID, name and description boxes. KeyDown decides
    ''' and KeyPress for the same keystroke reads the decision, so one field serves all three boxes.
    ''' </summary>
    Dim blnEsCaracterPermitido As Boolean

    ''' <summary>
    ''' The access check runs after InitializeComponent and only records the result. The form is
    ''' still fully built, so blocking it is left to whoever reads blnTienePermiso.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        If Not modUsuarios.UsuarioTieneAccesoA(modDatosDeSesion.strUsuarioDeSesion, "306") Then
            blnpermiso = False
            Exit Sub
        End If
    End Sub
    Public Function blnTienePermiso() As Boolean
        Return blnpermiso
    End Function
    ''' <summary>
    ''' Backslashes are doubled first, then single quotes, so the value can sit inside a
    ''' single-quoted MySQL literal. Example: a\'b becomes a\\'b and then a\\''b.
    ''' </summary>
    Private Function EscaparValorSql(strValor As String) As String
        Return Replace(Replace(strValor, "\", "\\"), "'", "''")
    End Function
    ''' <summary>
    ''' Index 0 of the brand and model lists counts as no choice. Name and description must be
    ''' non-blank, and the name is trimmed. Year, follow-up settings and resource rows are not
    ''' required.
    ''' </summary>
    Private Function DatosValidosDePlantillaOS() As Boolean
        If Trim(txtNombre.Text) = "" Or cboModelo.SelectedIndex = 0 Or cboMarca.SelectedIndex = 0 Or txtDescripcionDeServicio.Text = "" Then
            MsgBox("Datos incompletos, revisar", MsgBoxStyle.Exclamation, "Aviso")
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' An ID the database already knows is updated without running DatosValidosDePlantillaOS. Any
    ''' other ID is validated first, then gets the next number from SigNumDePlantillaOS and is
    ''' inserted. When validation fails the flag stays True, so a close in progress is cancelled.
    ''' </summary>
    Private Sub GuardarCambios()
        Dim buferPlantillaOSHdr As ClsPlantillaOS = LlenarBufferConValoresDeCampos()
        If ExistePlantillaOS(txtPlantillaID.Text) Then
            ActualizarPlantillaOS(buferPlantillaOSHdr)
            MsgBox("Los datos han sido guardados", MsgBoxStyle.Information, "Mensaje")
            blnHayCambiosPedientesDeGrabar = False
        Else
            If Not DatosValidosDePlantillaOS() Then Exit Sub

            buferPlantillaOSHdr.PlantillaId = SigNumDePlantillaOS()
            AgregarPlantillaOS(buferPlantillaOSHdr)
            ' Writing the new ID into the box fires its TextChanged handler, which sets the flag
            ' again. That is why the flag is cleared only after this line.
            txtPlantillaID.Text = buferPlantillaOSHdr.PlantillaId
            MsgBox("Los datos han sido guardados", MsgBoxStyle.Information, "Mensaje")
            blnHayCambiosPedientesDeGrabar = False
        End If
    End Sub
    ''' <summary>
    ''' Copies the controls into a new header buffer. The combo values come from SelectedValue, so
    ''' they are the bound IDs rather than the displayed text. Each grid row becomes a detail record
    ''' read by column name. Each detail takes the ID text present in the box when the buffer is
    ''' built.
    ''' </summary>
    Private Function LlenarBufferConValoresDeCampos() As ClsPlantillaOS
        Dim buferPlantillaOSHdr As New ClsPlantillaOS
        With buferPlantillaOSHdr
            .PlantillaId = txtPlantillaID.Text
            .Nombre = txtNombre.Text
            .MarcaID = cboMarca.SelectedValue
            .ModeloID = cboModelo.SelectedValue
            .Anio = cboAno.SelectedValue
            .Descripcion = txtDescripcionDeServicio.Text
            ' The checkbox is stored as 1 or 0. MostrarDatosDePlantillaOS turns 1 back into
            ' checked and any other value into unchecked.
            .Seguimiento = IIf(chkSeguimientoCte.Checked, 1, 0)
            .SiguienteServicioEn = cboSigServicioEn.SelectedValue
            .SecuenciaID = cboSecDeSeguimiento.SelectedValue
            For Each dgvRecurso As DataGridViewRow In dgvRecursos.Rows
                Dim pDetallePOSOS As New ClsPlantillaOS.ClsPlantillaOSDetalle
                pDetallePOSOS.PlantillaID = .PlantillaId
                pDetallePOSOS.TipoRecurso = dgvRecurso.Cells("TipoDeRecurso").Value
                pDetallePOSOS.ClaveRecurso = dgvRecurso.Cells("Codigo").Value
                pDetallePOSOS.NombreRecurso = dgvRecurso.Cells("Descripcion").Value
                pDetallePOSOS.UnidadMediaID = dgvRecurso.Cells("UnidadDeMedida").Value
                pDetallePOSOS.CantidadRequerida = dgvRecurso.Cells("Cantidad").Value
                .ListaDetallePlantilla.Add(pDetallePOSOS)
            Next
        End With
        Return buferPlantillaOSHdr
    End Function
    ''' <summary>
    ''' Only sequences of type OR or NI are offered, sorted by description. The table is kept in a
    ''' field because it stays the combo's DataSource.
    ''' </summary>
    Private Sub CargarComboDeSecuenciasDeSeguimiento()
        If objSql.ConectarBD() Then
            tblSecuenciasDeSeguimiento = objSql.ObtenerDatos("Select SecuenciaID, Descripcion from secuenciasegclienteshdr Where TipoSecuencia in ('OR','NI') ORder by Descripcion")
            cboSecDeSeguimiento.DataSource = tblSecuenciasDeSeguimiento
            cboSecDeSeguimiento.DisplayMember = "Descripcion"
            cboSecDeSeguimiento.ValueMember = "SecuenciaID"
            objSql.CerrarBD()
        End If
    End Sub
    Private Sub CargarComboDePeriodosDeSeguimiento()
        If objSql.ConectarBD() Then
            tblPeriodosDeSeguimiento = objSql.ObtenerDatos("Select PeriodoID, Descripcion From PeriodosDeSeguimiento  order by Descripcion")
            cboSigServicioEn.DataSource = tblPeriodosDeSeguimiento
            cboSigServicioEn.DisplayMember = "Descripcion"
            cboSigServicioEn.ValueMember = "PeriodoID"
            objSql.CerrarBD()
            ' Refreshes the model list for whatever brand is selected at this moment.
            ' SelectionChangeCommitted is raised only by user action, not by code, so the handler
            ' is called directly.
            cboMarca_SelectionChangeCommitted("", EventArgs.Empty)
        End If
    End Sub
    ''' <summary>
    ''' The connection is closed before the cascade. CargarComboDeModelos and CargarComboDeAnos each
    ''' open and close their own connection.
    ''' </summary>
    Private Sub CargarComboDeMarcas()
        If objSql.ConectarBD() Then
            tblMarcas = objSql.ObtenerDatos("Select MarcaID, Marca From Marcas Where Status = 'A' order by Marca")
            cboMarca.DataSource = tblMarcas
            cboMarca.DisplayMember = "Marca"
            cboMarca.ValueMember = "MarcaID"
            objSql.CerrarBD()
            ' Starts the cascade. Brand selection reloads models, and that reload in turn reloads
            ' years.
            cboMarca_SelectionChangeCommitted("", EventArgs.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Loads the models of one brand. The brand value comes from cboMarca.SelectedValue and is
    ''' trimmed and escaped before being placed in the query.
    ''' </summary>
    Private Sub CargarComboDeModelos(strMarcaID As String)
        If objSql.ConectarBD() Then
            tblModelos = objSql.ObtenerDatos("Select ModeloID, Modelo From Modelos Where MarcaID = '" & EscaparValorSql(Trim(strMarcaID)) & "' order by Modelo")
            cboModelo.DataSource = tblModelos
            cboModelo.DisplayMember = "Modelo"
            cboModelo.ValueMember = "ModeloID"
            objSql.CerrarBD()
            ' Models were just replaced, so the year list is rebuilt for the newly selected
            ' brand/model pair.
            cboModelo_SelectionChangeCommitted("", EventArgs.Empty)
        End If
    End Sub
    ''' <summary>
    ''' Reads the model's AnoInicial and AnoFinal as single values, then lists every row of Anos
    ''' between them, inclusive. For example, 2015 and 2018 give 2015, 2016, 2017 and 2018.
    ''' </summary>
    Private Sub CargarComboDeAnos(strMarcaID As String, strModeloID As String)
        If objSql.ConectarBD() Then
            Dim strAnoInicial As String = objSql.ConsultarUnDato("Select AnoInicial as Dato From Modelos Where MarcaID = '" & EscaparValorSql(Trim(strMarcaID)) & "' And ModeloID = '" & EscaparValorSql(Trim(strModeloID)) & "' Order by AnoInicial")
            Dim strAnoFinal As String = objSql.ConsultarUnDato("Select AnoFinal as Dato From Modelos Where MarcaID = '" & EscaparValorSql(Trim(strMarcaID)) & "' And ModeloID = '" & EscaparValorSql(Trim(strModeloID)) & "' Order by AnoFinal")
            tblAnos = objSql.ObtenerDatos("Select Ano From Anos Where Ano >= '" & EscaparValorSql(Trim(strAnoInicial)) & "' And Ano <= '" & EscaparValorSql(Trim(strAnoFinal)) & "' order by Ano")
            cboAno.DataSource = tblAnos
            cboAno.DisplayMember = "Ano"
            cboAno.ValueMember = "Ano"
            objSql.CerrarBD()
        End If
    End Sub

    ''' <summary>
    ''' Resets the controls but not the pending-changes flag. Callers clear the flag themselves
    ''' where needed.
    ''' </summary>
    Private Sub LimpiarPantalla()
        txtPlantillaID.Text = ""
        txtNombre.Text = ""
        ' Setting Text on a data-bound combo selects the item whose display text matches, if there
        ' is one. The model list is then reloaded for the brand that ends up selected.
        cboMarca.Text = " Ninguna"
        CargarComboDeModelos(cboMarca.SelectedValue)
        cboModelo.Text = "Ninguno"
        cboAno.Text = ""
        txtDescripcionDeServicio.Text = ""
        ' Unchecking fires chkSeguimientoCte_CheckedChanged, which hides and resets the follow-up
        ' combos. This happens only when the box was checked.
        chkSeguimientoCte.Checked = False
        cboSigServicioEn.Text = ""
        dgvRecursos.Rows.Clear()
        txtNombre.Focus()
    End Sub
    ''' <summary>
    ''' Order matters here. Brands are reloaded before a brand is selected, and the models of that
    ''' brand are loaded before a model is selected. Years are loaded from both values before the
    ''' year text is set. Reversing any step would select a value that is not yet in the list.
    ''' </summary>
    Private Sub MostrarDatosDePlantillaOS(buferPlantillaOSHdr As ClsPlantillaOS)
        dgvRecursos.Rows.Clear()
        With buferPlantillaOSHdr
            txtPlantillaID.Text = .PlantillaId
            txtNombre.Text = .Nombre
            CargarComboDeMarcas()
            cboMarca.SelectedValue = .MarcaID
            CargarComboDeModelos(.MarcaID)
            cboModelo.SelectedValue = .ModeloID
            CargarComboDeAnos(.MarcaID, .ModeloID)
            cboAno.Text = .Anio
            txtDescripcionDeServicio.Text = .Descripcion
            ' Setting the checkbox runs its CheckedChanged handler, so the follow-up combos are
            ' shown or hidden before their values are assigned below.
            chkSeguimientoCte.Checked = IIf(.Seguimiento = 1, True, False)
            cboSigServicioEn.SelectedValue = .SiguienteServicioEn
            cboSecDeSeguimiento.SelectedValue = .SecuenciaID

            For Each pRecurso In .ListaDetallePlantilla
                dgvRecursos.Rows.Add(pRecurso.TipoRecurso, pRecurso.ClaveRecurso, pRecurso.NombreRecurso, pRecurso.UnidadMediaID, pRecurso.CantidadRequerida)
            Next
        End With
    End Sub
    ''' <summary>
    ''' Same as MostrarDatosDePlantillaOS but leaves the ID box untouched. After LimpiarPantalla the
    ''' box is blank, so saving inserts the copy as a new template with its own number.
    ''' </summary>
    Private Sub MostrarDatosDePlantillaACopiar(buferPlantillaOSHdr As ClsPlantillaOS)
        ' Se limpia para no mostrar las "cejas"
        dgvRecursos.Rows.Clear()
        With buferPlantillaOSHdr
            txtNombre.Text = .Nombre
            CargarComboDeMarcas()
            cboMarca.SelectedValue = .MarcaID
            CargarComboDeModelos(.MarcaID)
            cboModelo.SelectedValue = .ModeloID
            CargarComboDeAnos(.MarcaID, .ModeloID)
            cboAno.Text = .Anio
            txtDescripcionDeServicio.Text = .Descripcion
            chkSeguimientoCte.Checked = IIf(.Seguimiento = 1, True, False)
            cboSigServicioEn.SelectedValue = .SiguienteServicioEn
            cboSecDeSeguimiento.SelectedValue = .SecuenciaID

            For Each pRecurso In .ListaDetallePlantilla
                dgvRecursos.Rows.Add(pRecurso.TipoRecurso, pRecurso.ClaveRecurso, pRecurso.NombreRecurso, pRecurso.UnidadMediaID, pRecurso.CantidadRequerida)
            Next
        End With
    End Sub
    ''' <summary>
    ''' Opens the parts dialog filled with the current row's values. Code, description and quantity
    ''' are written back to the current row only when the dialog returns "Aceptar". Type and unit of
    ''' measure are left as they were.
    ''' </summary>
    Private Sub EditarRefaccion(strTipoDeRecurso As String, strCodigo As String, strDescripcion As String, dblCantidad As Double)
        Dim frm As New frmAgregarEditarRefacPOS
        frm.Text = "Editar Refacción"
        frm.txtArticuloID.Text = strCodigo
        frm.txtDescripcion.Text = strDescripcion
        frm.numCantidad.Value = dblCantidad
        frm.ShowDialog()
        If frm.strResultado = "Aceptar" Then
            With dgvRecursos.CurrentRow
                .Cells("Codigo").Value = frm.txtArticuloID.Text
                .Cells("Descripcion").Value = frm.txtDescripcion.Text
                .Cells("Cantidad").Value = frm.numCantidad.Value
                blnHayCambiosPedientesDeGrabar = True
            End With
        End If
    End Sub
    ''' <summary>
    ''' Same pattern for labor rows, using the labor dialog's ID field for the code.
    ''' </summary>
    Private Sub EditarManoDeObra(strTipoDeRecurso As String, strCodigo As String, strDescripcion As String, dblCantidad As Double)
        Dim frm As New frmAgregarEditarManoDeObraPOS
        frm.Text = "Editar Mano de Obra"
        frm.txtManoDeObraID.Text = strCodigo
        frm.txtDescripcion.Text = strDescripcion
        frm.numCantidad.Value = dblCantidad
        frm.ShowDialog()
        If frm.strResultado = "Aceptar" Then
            With dgvRecursos.CurrentRow
                .Cells("Codigo").Value = frm.txtManoDeObraID.Text
                .Cells("Descripcion").Value = frm.txtDescripcion.Text
                .Cells("Cantidad").Value = frm.numCantidad.Value
                blnHayCambiosPedientesDeGrabar = True
                blnHayCambiosPedientesDeGrabar = True
            End With
        End If
    End Sub
    ''' <summary>
    ''' The other-expenses dialog gets no code field, so the row keeps its existing code. Only
    ''' description and quantity are updated.
    ''' </summary>
    Private Sub EditarOtrosGastos(strTipoDeRecurso As String, strCodigo As String, strDescripcion As String, dblCantidad As Double)
        Dim frm As New frmAgregarEditarOtrosGtosPOS
        frm.Text = "Editar Otros Gastos"
        frm.txtDescripcion.Text = strDescripcion
        frm.numCantidad.Value = dblCantidad
        frm.ShowDialog()
        If frm.strResultado = "Aceptar" Then
            With dgvRecursos.CurrentRow
                .Cells("Codigo").Value = strCodigo
                .Cells("Descripcion").Value = frm.txtDescripcion.Text
                .Cells("Cantidad").Value = frm.numCantidad.Value
                blnHayCambiosPedientesDeGrabar = True
                blnHayCambiosPedientesDeGrabar = True
            End With
        End If
    End Sub
    ''' <summary>
    ''' A blank ID, as when the list is cancelled, does nothing. A found template is shown as new,
    ''' unsaved data, which is why the flag is set to True.
    ''' </summary>
    Private Sub CopiarDatosDePlantilla(strPlantillaID As String)
        If Trim(strPlantillaID) = "" Then Exit Sub

        If ExistePlantillaOS(strPlantillaID) Then
            LimpiarPantalla()
            Dim buferPlantillaOSHdr As ClsPlantillaOS = ObtenerDatosDePlantillaOSHdr(strPlantillaID)
            MostrarDatosDePlantillaACopiar(buferPlantillaOSHdr)
            blnHayCambiosPedientesDeGrabar = True
        Else
            MsgBox("Plantilla no existe", MsgBoxStyle.Exclamation, "Aviso")
            txtPlantillaID.Text = ""
            txtPlantillaID.Focus()
            ' The box ends up holding the last template loaded, or blank if none was.
            txtPlantillaID.Text = strUltPlantillaEncontrada
        End If
    End Sub
    Private Sub cmdCerrar_Click(sender As Object, e As EventArgs) Handles cmdCerrar.Click
        Me.Close()
    End Sub

    Private Sub frmPlantillasDeOrdDeServicio_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles _
                Me.Closing
        ' If the save does not go through, the close is cancelled so the data is kept.
        If blnHayCambiosPedientesDeGrabar Then
            ' Answering No lets the form close and drops the changes.
            If MsgBox("¿Desea guardar los cambios pendientes?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Mensaje") = MsgBoxResult.Yes Then
                GuardarCambios()
                If blnHayCambiosPedientesDeGrabar Then e.Cancel = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each list load and text assignment below fires change handlers. The flag is therefore
    ''' cleared only as the last step.
    ''' </summary>
    Private Sub frmPlantillasDeOrdDeServicio_Load(sender As Object, e As EventArgs) Handles _
                MyBase.Load
        strUltPlantillaEncontrada = ""
        txtPlantillaID.Focus()
        lblSigServicioEn.Visible = False
        ' Periods are loaded and the follow-up controls hidden, because a new template starts with
        ' follow-up unchecked.
        CargarComboDePeriodosDeSeguimiento()
        cboSigServicioEn.Text = "Ninguno"
        cboSigServicioEn.Visible = False
        lblTipoDeSecuencia.Visible = False
        cboSecDeSeguimiento.Visible = False
        CargarComboDeMarcas()
        CargarComboDeSecuenciasDeSeguimiento()
        blnHayCambiosPedientesDeGrabar = False
    End Sub
    Private Sub txtPlantillaID_TextChanged(sender As Object, e As EventArgs) Handles _
                txtPlantillaID.TextChanged
        ' Programmatic writes to the box also reach this handler, including loads, clears and a
        ' new ID after an insert.
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub txtNombre_TextChanged(sender As Object, e As EventArgs)
        blnHayCambiosPedientesDeGrabar = True
    End Sub
    Private Sub txtDescripcionDeServicio_TextChanged(sender As Object, e As EventArgs) Handles _
                txtDescripcionDeServicio.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub
    Private Sub cboMarca_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _
                cboMarca.SelectedIndexChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub cboModelo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _
                cboModelo.SelectedIndexChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub cboAno_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _
                cboAno.SelectedIndexChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub
    Private Sub cmdGuardar_Click(sender As Object, e As EventArgs) Handles _
                cmdGuardar.Click

        GuardarCambios()

    End Sub
    ''' <summary>
    ''' Validation runs before saving, for existing templates too, and a failure leaves the screen
    ''' as it is without clearing. Answering No discards the changes.
    ''' </summary>
    Private Sub cmdNuevo_Click(sender As Object, e As EventArgs) Handles _
                cmdNuevo.Click
        If blnHayCambiosPedientesDeGrabar Then
            If MsgBox("¿Desea guardar los cambios pendientes?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Mensaje") = MsgBoxResult.Yes Then
                If Not DatosValidosDePlantillaOS() Then Exit Sub
                GuardarCambios()
            End If
        End If
        LimpiarPantalla()
        strUltPlantillaEncontrada = ""
        ' Delete stays disabled until a template is loaded again by ID.
        cmdBorrar.Enabled = False
        blnHayCambiosPedientesDeGrabar = False
    End Sub
    Private Sub cmdClavePlantillaPV_Click(sender As Object, e As EventArgs) Handles _
                cmdClavePlantillaPV.Click
        Dim frm As New frmListaDePV
        frm.ConsultaDeSeleccion = "Select  PlantillaID, Nombre, Marca, Modelo, Ano from vwPlantillasOS"
        frm.NombreDeConsulta = "PLantillas de Ordenes de Servicio"
        frm.ShowDialog()
        ' Cancelling the list returns an empty value, and the screen is left as it is.
        If Trim(frm.ValorDeRetorno) = "" Then Exit Sub
        txtPlantillaID.Text = frm.ValorDeRetorno
        ' The Validated handler is called directly so the chosen template loads at once, without
        ' waiting for focus to leave the box.
        txtPlantillaID_Validated(sender, e)
    End Sub

    ''' <summary>
    ''' A known ID is loaded and becomes the remembered ID, and delete is enabled. An unknown ID
    ''' shows a warning and the box goes back to the remembered ID. The flag is cleared only after
    ''' the load, because the load itself sets it.
    ''' </summary>
    Private Sub txtPlantillaID_Validated(sender As Object, e As EventArgs) Handles _
                txtPlantillaID.Validated
        If Trim(txtPlantillaID.Text) = "" Then
            ' A new template has no ID yet and Mono validates every box when the form closes, so
            ' only a loaded template is cleared here.
            If Trim(strUltPlantillaEncontrada) <> "" Then LimpiarPantalla()
            strUltPlantillaEncontrada = ""
        Else
            If ExistePlantillaOS(txtPlantillaID.Text) Then
                Dim buferPlantillaOSHdr As ClsPlantillaOS = ObtenerDatosDePlantillaOSHdr(txtPlantillaID.Text)
                MostrarDatosDePlantillaOS(buferPlantillaOSHdr)
                strUltPlantillaEncontrada = txtPlantillaID.Text
                cmdBorrar.Enabled = True
                blnHayCambiosPedientesDeGrabar = False
            Else
                MsgBox("Plantilla no existe", MsgBoxStyle.Exclamation, "Aviso")
                txtPlantillaID.Text = ""
                txtPlantillaID.Focus()
                txtPlantillaID.Text = strUltPlantillaEncontrada
            End If
        End If
    End Sub
    ''' <summary>
    ''' Discards unsaved edits. A blank ID clears the screen, a known ID reloads from the database,
    ''' and an unknown ID just clears the screen.
    ''' </summary>
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles _
                cmdCancelar.Click
        If Trim(txtPlantillaID.Text) = "" Then
            LimpiarPantalla()
            blnHayCambiosPedientesDeGrabar = False
        Else
            If ExistePlantillaOS(txtPlantillaID.Text) Then
                Dim buferPlantillaOSHdr As ClsPlantillaOS = ObtenerDatosDePlantillaOSHdr(txtPlantillaID.Text)
                MostrarDatosDePlantillaOS(buferPlantillaOSHdr)
                strUltPlantillaEncontrada = txtPlantillaID.Text
                cmdBorrar.Enabled = True
                blnHayCambiosPedientesDeGrabar = False
            Else
                LimpiarPantalla()
            End If
        End If
        txtPlantillaID.Focus()
    End Sub

    ''' <summary>
    ''' Runs when the user picks a brand. Only the model list is reloaded here, and that reload then
    ''' reloads the years.
    ''' </summary>
    Private Sub cboMarca_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles _
                cboMarca.SelectionChangeCommitted
        CargarComboDeModelos(cboMarca.SelectedValue)
    End Sub
    ''' <summary>
    ''' Years depend on both brand and model, so both current values are passed.
    ''' </summary>
    Private Sub cboModelo_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles _
                cboModelo.SelectionChangeCommitted
        CargarComboDeAnos(cboMarca.SelectedValue, cboModelo.SelectedValue)
    End Sub

    Private Sub txtPlantillaID_KeyDown(sender As Object, e As KeyEventArgs) Handles _
                txtPlantillaID.KeyDown
        ' F3 opens the template list, the same as the search button.
        If e.KeyCode = Keys.F3 Then
            cmdClavePlantillaPV_Click(sender, e)
        End If
        blnEsCaracterPermitido = True
        ' Only digits, letters and backspace pass. Any other key is marked as blocked for the
        ' KeyPress that follows.
        If Not CaracterEsNumero(sender, e) And Not CaracterEsLetra(sender, e) And Not CaracterEsBackSpace(sender, e) Then _
                    blnEsCaracterPermitido = False
    End Sub

    Private Sub txtPlantillaID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _
                txtPlantillaID.KeyPress
        ' Marking the KeyPress as handled keeps the blocked character out of the box.
        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtDescripcionDeServicio_KeyDown(sender As Object, e As KeyEventArgs) Handles _
                txtDescripcionDeServicio.KeyDown
        blnEsCaracterPermitido = True
        ' The single quote is the only character blocked in the description.
        If CaracterEsComillaSencilla(sender, e) Then blnEsCaracterPermitido = False
    End Sub
    Private Sub txtDescripcionDeServicio_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _
                txtDescripcionDeServicio.KeyPress
        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Checked shows the follow-up period and sequence combos. Unchecked hides them and sets their
    ''' text to the "Ninguno"/"Ninguna" values. Either way the change counts as pending.
    ''' </summary>
    Private Sub chkSeguimientoCte_CheckedChanged(sender As Object, e As EventArgs) Handles _
                chkSeguimientoCte.CheckedChanged
        blnHayCambiosPedientesDeGrabar = True
        If chkSeguimientoCte.Checked Then
            lblTipoDeSecuencia.Visible = True
            lblSigServicioEn.Visible = True
            cboSigServicioEn.Visible = True
            cboSecDeSeguimiento.Visible = True
        Else
            lblTipoDeSecuencia.Visible = False
            lblSigServicioEn.Visible = False
            cboSigServicioEn.Text = " Ninguno"
            cboSigServicioEn.Visible = False
            cboSecDeSeguimiento.Text = " Ninguna"
            cboSecDeSeguimiento.Visible = False
        End If
    End Sub

    Private Sub cboSigServicioEn_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _
                cboSigServicioEn.SelectedIndexChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub
    ''' <summary>
    ''' Adds a part row. Values go into Rows.Add by position, so they must stay in the grid's column
    ''' order (type, code, description, unit, quantity), which LlenarBufferConValoresDeCampos reads
    ''' back by name.
    ''' </summary>
    Private Sub cmdAgregarRefaccion_Click(sender As Object, e As EventArgs) Handles cmdAgregarRefaccion.Click
        Dim frmAgregarRefacPOS As New frmAgregarEditarRefacPOS
        frmAgregarRefacPOS.Text = "Agregar Refacción"
        frmAgregarRefacPOS.ShowDialog()
        If frmAgregarRefacPOS.strResultado = "Aceptar" Then
            Dim strArticuloID As String = frmAgregarRefacPOS.txtArticuloID.Text
            Dim strDescripcion As String = frmAgregarRefacPOS.txtDescripcion.Text
            Dim strUnidadDeMedida As String = frmAgregarRefacPOS.txtUnidadDeMedida.Text
            Dim dblCantidad As Double = frmAgregarRefacPOS.numCantidad.Value
            ' The type text "Refacción" must match the string cmdEditarRecurso_Click compares
            ' against, or the row cannot be edited.
            dgvRecursos.Rows.Add("Refacción", strArticuloID, strDescripcion, strUnidadDeMedida, dblCantidad)
            blnHayCambiosPedientesDeGrabar = True
        End If
    End Sub
    ''' <summary>
    ''' Removes the current row whatever its type. Nothing happens on an empty grid.
    ''' </summary>
    Private Sub cmdQuitarManoDeObra_Click(sender As Object, e As EventArgs) Handles cmdBorrarRecurso.Click
        If dgvRecursos.RowCount > 0 Then
            dgvRecursos.Rows.Remove(dgvRecursos.CurrentRow)
            blnHayCambiosPedientesDeGrabar = True
        End If
    End Sub
    ''' <summary>
    ''' Other-expense rows always get the code OTROSGTOS and the unit N/A. Only description and
    ''' quantity come from the dialog, which is also told which screen opened it.
    ''' </summary>
    Private Sub cmdAgregarOtroGasto_Click(sender As Object, e As EventArgs) Handles cmdAgregarOtroGasto.Click
        Dim frmAgregarOtroGasto As New frmAgregarEditarOtrosGtosPOS
        frmAgregarOtroGasto.Text = "Agregar Otros Gastos"
        frmAgregarOtroGasto.PantallaOrigen = Me.Name
        frmAgregarOtroGasto.ShowDialog()
        If frmAgregarOtroGasto.strResultado = "Aceptar" Then
            Dim strDescripcion As String = frmAgregarOtroGasto.txtDescripcion.Text
            Dim dblCantidad As Double = frmAgregarOtroGasto.numCantidad.Value
            Dim strUnidadDeMedida As String = "N/A"
            dgvRecursos.Rows.Add("Otros Gastos", "OTROSGTOS", strDescripcion, strUnidadDeMedida, dblCantidad)
            blnHayCambiosPedientesDeGrabar = True
        End If
    End Sub

    ''' <summary>
    ''' Labor rows take their code from the dialog and always use the unit N/A.
    ''' </summary>
    Private Sub cmdAgregarManoDeObra_Click(sender As Object, e As EventArgs) Handles cmdAgregarManoDeObra.Click
        Dim frmAgregarManoDeObra As New frmAgregarEditarManoDeObraPOS
        frmAgregarManoDeObra.Text = "Agregar Mano de Obra"
        frmAgregarManoDeObra.PantallaOrigen = Me.Name
        frmAgregarManoDeObra.ShowDialog()
        If frmAgregarManoDeObra.strResultado = "Aceptar" Then
            Dim strManoDeObraID As String = frmAgregarManoDeObra.txtManoDeObraID.Text
            Dim strDescripcion As String = frmAgregarManoDeObra.txtDescripcion.Text
            Dim dblCantidad As Double = frmAgregarManoDeObra.numCantidad.Value
            Dim strUnidadDeMedida As String = "N/A"
            dgvRecursos.Rows.Add("Mano de Obra", strManoDeObraID, strDescripcion, strUnidadDeMedida, dblCantidad)
            blnHayCambiosPedientesDeGrabar = True
        End If
    End Sub

    ''' <summary>
    ''' Sends the current row to the matching edit dialog by its exact type text. A row whose type
    ''' matches none of the three strings is ignored. The quantity is read back from the cell's text
    ''' form.
    ''' </summary>
    Private Sub cmdEditarRecurso_Click(sender As Object, e As EventArgs) Handles cmdEditarRecurso.Click
        If dgvRecursos.RowCount = 0 Then
            Exit Sub
        End If
        With dgvRecursos.CurrentRow
            Dim strTipoDeRecurso As String = .Cells("TipoDeRecurso").Value.ToString
            Dim strCodigo As String = .Cells("Codigo").Value.ToString
            Dim strDescripcion As String = .Cells("Descripcion").Value.ToString
            Dim dblCantidad As Double = CDbl(.Cells("Cantidad").Value.ToString)
            If strTipoDeRecurso = "Refacción" Then
                EditarRefaccion(strTipoDeRecurso, strCodigo, strDescripcion, dblCantidad)
            ElseIf strTipoDeRecurso = "Mano de Obra" Then
                EditarManoDeObra(strTipoDeRecurso, strCodigo, strDescripcion, dblCantidad)
            ElseIf strTipoDeRecurso = "Otros Gastos" Then
                EditarOtrosGastos(strTipoDeRecurso, strCodigo, strDescripcion, dblCantidad)
            End If
        End With
    End Sub

    Private Sub txtNombre_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNombre.KeyDown
        blnEsCaracterPermitido = True
        ' The single quote is the only character blocked in the name. The decision is read by
        ' txtNombre_KeyPress.
        If CaracterEsComillaSencilla(sender, e) Then blnEsCaracterPermitido = False

    End Sub

    Private Sub txtNombre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNombre.KeyPress
        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' A template that is referenced elsewhere cannot be deleted. Otherwise, after confirmation,
    ''' the header and then its detail rows are deleted and the screen returns to the new-template
    ''' state.
    ''' </summary>
    Private Sub cmdBorrar_Click(sender As Object, e As EventArgs) Handles cmdBorrar.Click
        If PlantillaReferenciadaEnOtrasTablas(txtPlantillaID.Text) Then
            MsgBox("El registro no puede ser eliminado porque se utlizó para crear otros registros", MsgBoxStyle.Exclamation, "Avíso")
            Exit Sub
        End If
        If MsgBox("El registro se eliminará permanentemente ¿desea continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Mensaje") = MsgBoxResult.Yes Then
            BorrarPlantillaOS(txtPlantillaID.Text)
            BorrarDetalleDePLantilla(txtPlantillaID.Text)
            LimpiarPantalla()
            txtNombre.Focus()
            blnHayCambiosPedientesDeGrabar = False
            cmdBorrar.Enabled = False
            strUltPlantillaEncontrada = ""
        End If
    End Sub

    Private Sub cmdCopiarDatosDePlantilla_Click(sender As Object, e As EventArgs) Handles cmdCopiarDatosDePlantilla.Click
        Dim frm As New frmListaDePV
        frm.ConsultaDeSeleccion = "Select  PlantillaID, Nombre, Marca, Modelo, Ano from vwPlantillasOS"
        frm.NombreDeConsulta = "Seleccionar Platilla a Copiar"
        frm.ShowDialog()
        ' The returned value is passed on as it is; a blank value from a cancelled list is handled
        ' by CopiarDatosDePlantilla.
        CopiarDatosDePlantilla(frm.ValorDeRetorno)
    End Sub

    Private Sub txtNombre_TextChanged_1(sender As Object, e As EventArgs) Handles txtNombre.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub cboSecDeSeguimiento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSecDeSeguimiento.SelectedIndexChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    ''' <summary>
    ''' Double-clicking the grid edits only while the edit button is enabled, so disabling that
    ''' button also blocks this path.
    ''' </summary>
    Private Sub dgvRecursos_DoubleClick(sender As Object, e As EventArgs) Handles dgvRecursos.DoubleClick
        If cmdEditarRecurso.Enabled Then cmdEditarRecurso_Click(sender, e)
    End Sub
End Class
