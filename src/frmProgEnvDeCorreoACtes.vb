' Windows Forms screen for building, saving, deleting and scheduling lots that tie one follow-up
' sequence from secuenciasegclienteshdr to a set of customers chosen in a grid. The lot number in
' txtLoteDeEnvio is the key for every action: txtLoteDeEnvio_Validated loads a stored lot and
' refills the grid, and the Guardar, Programar and list-picker paths all end by calling it again
' to reload from the database. Header controls and ticked grid rows are gathered into a
' clsCorreosAClientes buffer and written by helper routines, and each database step opens and
' closes its own connection through objSql. State shared across handlers is the pending-changes
' flag, which control change events raise and loads and saves clear. The other shared state is the
' status text, "En Captura" or "Programado", which decides through HabilitarPantalla what can
' still be edited. Scheduling saves the lot first, then runs a stored procedure, then marks the
' header "Programado".
Imports MySql.Data.MySqlClient
Imports System.ComponentModel

Public Class frmProgEnvDeCorreoACtes

    Dim objConnection As MySqlConnection
    Dim strStringDeconeccion As String
    Dim strConsultaDeSeleccion As String
    Dim objDataView As New DataView

    ''' <summary>
    ''' Raised by every change handler below, including when code rather than the user changes a
    ''' control, so each load or save clears it afterwards. Read when closing and when starting a
    ''' new lot to offer a save.
    ''' </summary>
    Dim blnHayCambiosPedientesDeGrabar As Boolean

    ''' <summary>
    ''' Helper used for every query here; each method pairs ConectarBD with CerrarBD and skips its
    ''' work when the connection cannot be opened.
    ''' </summary>
    Dim objSql As New clsConexionABaseDeDatos

    Dim blnEsNumero As Boolean
    Dim blnEsComaSencilla As Boolean
    ''' <summary>
    ''' Data source of cboSecDeSeguimiento, holding SecuenciaID and Descripcion.
    ''' </summary>
    Dim tblSecuenciasDeSeguimiento As New DataTable
    ''' <summary>
    ''' Last lot number that loaded successfully; restored into the text box when a typed lot does
    ''' not exist, and cleared by Nuevo and Borrar.
    ''' </summary>
    Dim strUltLoteProgEnvCorreosEncontrado As String
    ''' <summary>
    ''' Written by the KeyDown handler and read by the KeyPress that follows for the same key, to
    ''' decide whether the character is discarded.
    ''' </summary>
    Dim blnEsCaracterPermitido As Boolean
    ''' <summary>
    ''' Starts True and is only turned off in the constructor; the form is still built either way,
    ''' so callers must ask blnTienePermiso before showing it.
    ''' </summary>
    Dim blnpermiso As Boolean = True
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        'Si el usuario NO tiene acceso
        If UsuarioTieneAccesoA(strUsuarioDeSesion, "602") = False Then
            blnpermiso = False
        End If
    End Sub
    Public Function blnTienePermiso() As Boolean
        Return blnpermiso
    End Function
    ''' <summary>
    ''' Shows its own warning and returns False only when the combo still shows the placeholder "
    ''' Ninguna", with its leading space, which LimpiarPantalla writes. Used by Nuevo before saving
    ''' pending changes.
    ''' </summary>
    Private Function DatosValidosDeProgEnvCorreoACtesHdr() As Boolean

        If cboSecDeSeguimiento.Text = " Ninguna" Then
            MsgBox("Datos incompletos, revisar", MsgBoxStyle.Exclamation, "Aviso")
            Return False
        Else
            Return True
        End If

    End Function
    ''' <summary>
    ''' Chooses update or insert by whether a header with the typed lot number already exists. A new
    ''' lot gets its number from SigNumDeLoteDeProgEnvCorreoACtes, and the number is written back to
    ''' the text box so later saves update instead of inserting again.
    ''' </summary>
    Private Sub GuardarCambios()
        Dim bufProgEnvCorreoACtes As clsCorreosAClientes

        bufProgEnvCorreoACtes = LlenarBufferConValoresDeCampos()

        If ExisteProgEnvCorreoACtesHdr(txtLoteDeEnvio.Text) Then
            ActualizarLoteDeProgEnvCorreoACtesHdr(bufProgEnvCorreoACtes)
            MsgBox("Los datos han sido guardados", MsgBoxStyle.Information, "Mensaje")
            blnHayCambiosPedientesDeGrabar = False
        Else
            bufProgEnvCorreoACtes.LoteEnvioID = SigNumDeLoteDeProgEnvCorreoACtes()
            AgregarLoteDeProgEnvCorreoACtesHdr(bufProgEnvCorreoACtes)
            txtLoteDeEnvio.Text = bufProgEnvCorreoACtes.LoteEnvioID
            MsgBox("Los datos han sido guardados", MsgBoxStyle.Information, "Mensaje")
            blnHayCambiosPedientesDeGrabar = False
        End If
    End Sub
    ''' <summary>
    ''' Rearranges a string laid out as MM?DD?YYYY into YYYY-MM-DD by position: the last four
    ''' characters become the year, characters one and two the month, and characters four and five
    ''' the day, whatever separators sit between them.
    ''' </summary>
    Private Function FechaConFormatoMySQL(ByVal strFecha As String) As String
        Dim strFechaFormateada As String

        strFechaFormateada = Strings.Right(Trim(strFecha), 4) + "-" + Strings.Left(Trim(strFecha), 2) + "-" + Mid(Trim(strFecha), 4, 2)
        Return strFechaFormateada

    End Function
    ''' <summary>
    ''' Doubles each backslash first and then each single quote, so the value can sit inside a
    ''' quoted SQL literal; trimming happens before either replace.
    ''' </summary>
    Private Function TextoSQLSeguro(ByVal strValor As String) As String
        Return Trim(strValor).Replace("\", "\\").Replace("'", "''")
    End Function
    ''' <summary>
    ''' Copies the header controls and the ticked grid rows into a new buffer without touching the
    ''' database. The sequence is taken from SelectedValue, so the buffer holds the SecuenciaID
    ''' bound as ValueMember, not the description shown.
    ''' </summary>
    Private Function LlenarBufferConValoresDeCampos() As clsCorreosAClientes
        Dim bufProgEnvCorreoACtes As New clsCorreosAClientes

        With bufProgEnvCorreoACtes
            .LoteEnvioID = txtLoteDeEnvio.Text
            .Status = cboStatus.Text
            .Fecha = dtpFechaDeCreacion.Value
            .SecuenciaSeguimiento = CStr(cboSecDeSeguimiento.SelectedValue)
            .OpcionFechaEspecifica = radFechaEspecifica.Checked
            .FechaEspecifica = dtpFechaEspecifica.Value
            .OpcionCumpleCliente = radCumpleanosDeCte.Checked

            ' Only the rows shown in the grid with their Selec. cell ticked are added to the
            ' detail list. Which customers are shown depends on the two view radio buttons.
            For Each row As DataGridViewRow In dgvClientesSeleccionados.Rows
                If row.Cells(0).Value <> True Then Continue For
                Dim bufCliente As New clsCorreosAClientes.ClsCorreosAClientesDetalle
                bufCliente.LoteEnvioID = txtLoteDeEnvio.Text
                bufCliente.ClienteID = CStr(row.Cells("ClienteID").Value)
                bufCliente.Nombre = CStr(row.Cells("Nombre").Value)
                .DetalleCorreosClientes.Add(bufCliente)
            Next

        End With
        Return bufProgEnvCorreoACtes
    End Function

    ''' <summary>
    ''' Only sequences whose TipoSecuencia is CL or NI are offered, sorted by description. If the
    ''' connection fails, the combo keeps whatever it had before.
    ''' </summary>
    Private Sub CargarComboDeSecuenciasDeSeguimiento()

        If objSql.ConectarBD = True Then
            tblSecuenciasDeSeguimiento = objSql.ObtenerDatos("Select SecuenciaID, Descripcion from secuenciasegclienteshdr Where TipoSecuencia  in ('CL','NI') ORder by Descripcion")
            cboSecDeSeguimiento.DataSource = tblSecuenciasDeSeguimiento
            cboSecDeSeguimiento.DisplayMember = "Descripcion"
            cboSecDeSeguimiento.ValueMember = "SecuenciaID"
            objSql.CerrarBD()
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the database, so ticks changed on screen but not yet saved are
    ''' replaced by the stored ones. The grid is cleared before connecting, which leaves it empty
    ''' when the connection fails.
    ''' </summary>
    Private Sub LlenarDetalleDeGridDeClientesAEnviarCorreo()
        Dim strSQL As String = ""
        Dim tblListaDeClntesAEnviarCorreo As New DataTable
        Dim strSeleccionado As String
        Dim strClienteID As String
        Dim strNombreDeCliente As String
        Dim strFechaDeNacimiento As String
        Dim strStatusEnvio As String

        dgvClientesSeleccionados.Rows.Clear()
        If objSql.ConectarBD() = True Then
            If radVerTodosLosCtes.Checked = True Then
                ' All-customers view: the left join lists every customer with a non-empty Email
                ' and ticks those with a detail row for this lot whose SetupID is 'CSM'. For
                ' example, a customer with no detail row for the lot gets a null SetupID, so the
                ' Case yields 'False' and the row shows unticked.
                strSQL = "Select Case When P.SetupID = 'CSM' Then 'True' Else 'False' End as 'Seleccionado',  C.ClienteID, C.Nombre, '' as 'FechaDeNacimiento', 'Pendiente' as 'Enviado' " +
                         " From Clientes C Left Outer Join ProgEnvCorreoACtesDet P on C.CLienteID = P.ClienteID And LoteDeEnvioID = '" + TextoSQLSeguro(txtLoteDeEnvio.Text) + "' " +
                         " Where Email <> '' ORder by C.ClienteID"

            Else
                ' Selected-customers view: the inner join lists only customers that have a detail
                ' row for this lot, and the tick still depends on SetupID being 'CSM'.
                strSQL = "Select Case When P.SetupID = 'CSM' Then 'True' Else 'False' End as 'Seleccionado', C.ClienteID, C.Nombre, '' as 'FechaDeNacimiento', 'Pendiente' as 'Enviado' " +
                         " From ProgEnvCorreoACtesDet P Inner Join Clientes C on C.CLienteID = P.ClienteID " +
                         " Where Email <> '' And LoteDeEnvioID = '" + TextoSQLSeguro(txtLoteDeEnvio.Text) + "' " +
                         " ORder by C.ClienteID"

            End If
            tblListaDeClntesAEnviarCorreo = objSql.ObtenerDatos(strSQL)
            objSql.CerrarBD()
            For Each fila As DataRow In tblListaDeClntesAEnviarCorreo.Rows
                strSeleccionado = CStr(fila.Item("Seleccionado"))
                strClienteID = CStr(fila.Item("ClienteID"))
                strNombreDeCliente = CStr(fila.Item("Nombre"))
                strFechaDeNacimiento = CStr(fila.Item("FechaDeNacimiento"))
                strStatusEnvio = CStr(fila.Item("Enviado"))
                ' Seleccionado arrives as the text 'True' or 'False' and CBool turns it into the
                ' Boolean the checkbox column and the tick tests compare against. Only three cells
                ' are filled, in column order.
                dgvClientesSeleccionados.Rows.Add(CBool(strSeleccionado), strClienteID, strNombreDeCliente)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Writing these controls raises their change events, which set the pending-changes flag;
    ''' callers clear the flag after this call. Setting SelectedValue picks the combo entry whose
    ''' SecuenciaID matches.
    ''' </summary>
    Private Sub MostrarDatosDeLoteProgEnvCorreoACtes(ByVal buferbufProgEnvCorreoACtes As clsCorreosAClientes)
        Dim bufProgEnvCorreoACtes As clsCorreosAClientes

        bufProgEnvCorreoACtes = buferbufProgEnvCorreoACtes

        With bufProgEnvCorreoACtes

            txtLoteDeEnvio.Text = .LoteEnvioID
            cboStatus.Text = .Status
            dtpFechaDeCreacion.Value = .Fecha
            cboSecDeSeguimiento.SelectedValue = .SecuenciaSeguimiento
            radFechaEspecifica.Checked = .OpcionFechaEspecifica
            dtpFechaEspecifica.Value = .FechaEspecifica
            radCumpleanosDeCte.Checked = .OpcionCumpleCliente
        End With
    End Sub

    ''' <summary>
    ''' Leaves the pending-changes flag as the change events set it, so callers reset it themselves.
    ''' </summary>
    Private Sub LimpiarPantalla()

        txtLoteDeEnvio.Text = ""
        cboStatus.Text = "En Captura"
        dtpFechaDeCreacion.Value = Now()
        cboSecDeSeguimiento.Text = " Ninguna"
        radFechaEspecifica.Checked = True
        dtpFechaEspecifica.Value = Now
        radCumpleanosDeCte.Checked = False
        ' Checking this raises its CheckedChanged handler, which refills the grid only when the
        ' button was not already checked. The explicit refill below covers the case where it
        ' already was, so the grid can be filled twice.
        radVerTodosLosCtes.Checked = True
        LlenarDetalleDeGridDeClientesAEnviarCorreo()
    End Sub

    ''' <summary>
    ''' Only the two known status texts change anything; any other value leaves every control as it
    ''' is. Callers often override cmdBorrar and cmdProgramarEnvio right after this call.
    ''' </summary>
    Private Sub HabilitarPantalla(ByVal strStatus As String)

        If strStatus = "En Captura" Then
            cmdNuevo.Enabled = True
            cmdGuardar.Enabled = True
            cmdCancelar.Enabled = True
            cmdBorrar.Enabled = True
            ' Scheduling is offered only once the lot has a number, that is, after it has been
            ' saved or loaded.
            If txtLoteDeEnvio.Text = "" Then
                cmdProgramarEnvio.Enabled = False
            Else
                cmdProgramarEnvio.Enabled = True
            End If
            dtpFechaDeCreacion.Enabled = True
            cboSecDeSeguimiento.Enabled = True
            radFechaEspecifica.Enabled = True
            dtpFechaEspecifica.Enabled = True
            radCumpleanosDeCte.Enabled = True
            cmdSeleccionarTodo.Enabled = True
            cmdDeseleccionarTodo.Enabled = True
        End If

        If strStatus = "Programado" Then
            cmdNuevo.Enabled = True
            cmdGuardar.Enabled = False
            cmdCancelar.Enabled = False
            cmdBorrar.Enabled = False
            cmdProgramarEnvio.Enabled = False
            dtpFechaDeCreacion.Enabled = False
            cboSecDeSeguimiento.Enabled = False
            radFechaEspecifica.Enabled = False
            dtpFechaEspecifica.Enabled = False
            radCumpleanosDeCte.Enabled = False
            cmdSeleccionarTodo.Enabled = False
            cmdDeseleccionarTodo.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Leaves the same control state as HabilitarPantalla("Programado").
    ''' </summary>
    Private Sub DeshabilitarPantalla()
        cmdNuevo.Enabled = True
        cmdGuardar.Enabled = False
        cmdCancelar.Enabled = False
        cmdBorrar.Enabled = False
        cmdProgramarEnvio.Enabled = False
        dtpFechaDeCreacion.Enabled = False
        cboSecDeSeguimiento.Enabled = False
        radFechaEspecifica.Enabled = False
        dtpFechaEspecifica.Enabled = False
        radCumpleanosDeCte.Enabled = False
        cmdSeleccionarTodo.Enabled = False
        cmdDeseleccionarTodo.Enabled = False


    End Sub

    ''' <summary>
    ''' Removes only the header; Borrar follows it with the detail delete, each on its own
    ''' connection.
    ''' </summary>
    Private Sub BorrarProgEnvCorreoACtes(ByVal strLoteDeEnvio As String)

        Dim strSQL As String = ""
        strSQL = "Delete From ProgEnvCorreoACtesHdr where LoteDeEnvioID = '" + TextoSQLSeguro(strLoteDeEnvio) + "'"

        If objSql.ConectarBD() = True Then
            objSql.AgregarModifElimDatos(strSQL)
            objSql.CerrarBD()
        End If

    End Sub

    Private Sub BorrarDetalleDProgEnvCorreoACtes(ByVal strLoteDeEnvio As String)

        Dim strSQL As String = ""
        strSQL = "Delete From ProgEnvCorreoACtesDet where LoteDeEnvioID = '" + TextoSQLSeguro(strLoteDeEnvio) + "'"

        If objSql.ConectarBD() = True Then
            objSql.AgregarModifElimDatos(strSQL)
            objSql.CerrarBD()
        End If

    End Sub

    ''' <summary>
    ''' The stored procedure runs before the status update on the same connection, so the header
    ''' still reads "En Captura" while the procedure works. Results of both statements are not
    ''' checked before the confirmation message.
    ''' </summary>
    Private Sub ProgramarElEnvioDeCorreosAClientes()
        Dim strSQL As String = ""


        If objSql.ConectarBD() = True Then

            strSQL = "Call spProgramarLoteDeSeguimientoAClientes('" + TextoSQLSeguro(txtLoteDeEnvio.Text) + "')"
            objSql.AgregarModifElimDatos(strSQL)

            strSQL = "Update ProgEnvCorreoACtesHdr Set Status = 'Programado' where LoteDeEnvioID = '" + TextoSQLSeguro(txtLoteDeEnvio.Text) + "'"
            objSql.AgregarModifElimDatos(strSQL)

            objSql.CerrarBD()

            MsgBox("El Lote de Envio de Correos a Clientes ha quedado programado", MsgBoxStyle.Information, "Información")
            HabilitarPantalla("Programado")

        End If


    End Sub

    ''' <summary>
    ''' Same placeholder test as DatosValidosDeProgEnvCorreoACtesHdr but silent, so Guardar and
    ''' Programar can show their own messages.
    ''' </summary>
    Private Function DatosValidosDeLoteDeProgramacionDeEnvio() As Boolean
        Dim blnResultadoDeValidacion As Boolean = True

        If cboSecDeSeguimiento.Text = " Ninguna" Then
            blnResultadoDeValidacion = False
        End If

        Return (blnResultadoDeValidacion)

    End Function

    Private Function HayClientesSeleccionados() As Boolean
        Dim inti As Integer

        If dgvClientesSeleccionados.RowCount > 0 Then
            For inti = 0 To dgvClientesSeleccionados.RowCount - 1
                ' Only rows currently shown in the grid are examined, and the loop stops at the
                ' first ticked one.
                If dgvClientesSeleccionados.Rows(inti).Cells(0).Value = True Then
                    Return True
                End If
            Next

        End If
        Return False

    End Function

    Private Sub cmdCerrar_Click(sender As Object, e As EventArgs) Handles cmdCerrar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The first prompt appears only for a numbered lot still "En Captura"; answering No cancels
    ''' the close and skips the save prompt. The second prompt saves through GuardarCambios when
    ''' there are pending changes.
    ''' </summary>
    Private Sub frmProgEnvDeCorreoACtes_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing


        If Trim(txtLoteDeEnvio.Text) <> "" And Trim(cboStatus.Text) = "En Captura" Then
            If MsgBox("El Lote aun se encuentra En Captura y no ha sido Programado, ¿desea cerrar la pantalla?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Mensaje") <> MsgBoxResult.Yes Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        If blnHayCambiosPedientesDeGrabar = True Then
            If MsgBox("¿Desea guardar los cambios pendientes?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Mensaje") = MsgBoxResult.Yes Then
                GuardarCambios()
            End If
        End If

    End Sub

    ''' <summary>
    ''' After saving, the Validated handler is called directly to reload the lot from the database,
    ''' which resets the flag, sets button state by status and refills the grid with the stored
    ''' ticks.
    ''' </summary>
    Private Sub cmdGuardar_Click(sender As Object, e As EventArgs) Handles cmdGuardar.Click
        If DatosValidosDeLoteDeProgramacionDeEnvio() = True Then
            GuardarCambios()
            txtLoteDeEnvio_Validated(sender, e)
        Else
            MsgBox("Datos incompletos, revisar", MsgBoxStyle.Exclamation, "Aviso")
        End If


    End Sub

    ''' <summary>
    ''' Order matters: the combo is filled before the grid, and filling it can raise
    ''' SelectedIndexChanged. The flag is therefore cleared last so the freshly opened screen counts
    ''' as unchanged.
    ''' </summary>
    Private Sub frmProgEnvDeCorreoACtes_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        cboStatus.Text = "En Captura"
        CargarComboDeSecuenciasDeSeguimiento()

        LlenarDetalleDeGridDeClientesAEnviarCorreo()

        blnHayCambiosPedientesDeGrabar = False

    End Sub


    Private Sub radFechaEspecifica_CheckedChanged(sender As Object, e As EventArgs) Handles radFechaEspecifica.CheckedChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub radCumpleanosDeCte_CheckedChanged(sender As Object, e As EventArgs) Handles radCumpleanosDeCte.CheckedChanged
        blnHayCambiosPedientesDeGrabar = True

    End Sub

    ''' <summary>
    ''' Switching view raises CheckedChanged on both radio buttons, once for the one being unchecked
    ''' and once for the one being checked. Testing Checked makes only the checked one refill the
    ''' grid.
    ''' </summary>
    Private Sub radVerTodosLosCtes_CheckedChanged(sender As Object, e As EventArgs) Handles radVerTodosLosCtes.CheckedChanged
        If radVerTodosLosCtes.Checked = True Then
            LlenarDetalleDeGridDeClientesAEnviarCorreo()
        End If

    End Sub

    Private Sub radVerCtesSelecc_CheckedChanged(sender As Object, e As EventArgs) Handles radVerCtesSelecc.CheckedChanged

        If radVerCtesSelecc.Checked = True Then
            LlenarDetalleDeGridDeClientesAEnviarCorreo()
        End If

    End Sub

    ''' <summary>
    ''' Ticks can change only while the status text reads "En Captura". RowIndex -1 is the header
    ''' row and is ignored.
    ''' </summary>
    Private Sub dgvClientesSeleccionados_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvClientesSeleccionados.CellClick

        If Trim(cboStatus.Text) = "En Captura" Then
            If e.ColumnIndex = 0 And e.RowIndex >= 0 Then
                ' The Selec. column holds Booleans. Select All, Deselect All and the grid fill
                ' all write the same.
                If dgvClientesSeleccionados.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).Value = True Then
                    dgvClientesSeleccionados.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).Value = False
                Else
                    dgvClientesSeleccionados.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).Value = True
                End If
                blnHayCambiosPedientesDeGrabar = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Also called directly by Guardar, Programar and the list picker to reload a lot. Blank text
    ''' clears the screen for a new lot; an unknown number shows a warning and puts back the last
    ''' lot that loaded.
    ''' </summary>
    Private Sub txtLoteDeEnvio_Validated(sender As Object, e As EventArgs) Handles txtLoteDeEnvio.Validated
        Dim bufProgEnvCorreoACtes As New clsCorreosAClientes

        If Trim(txtLoteDeEnvio.Text) = "" Then
            LimpiarPantalla()
            HabilitarPantalla("En Captura")
            Exit Sub
        End If

        If ExisteProgEnvCorreoACtesHdr(txtLoteDeEnvio.Text) = True Then
            bufProgEnvCorreoACtes = ObtenerDatosDeProgEnvCorreoACtesHdr(txtLoteDeEnvio.Text)
            MostrarDatosDeLoteProgEnvCorreoACtes(bufProgEnvCorreoACtes)
            strUltLoteProgEnvCorreosEncontrado = txtLoteDeEnvio.Text
            blnHayCambiosPedientesDeGrabar = False

            ' Button states are set after HabilitarPantalla so they win over its choices.
            If bufProgEnvCorreoACtes.Status = "En Captura" Then
                HabilitarPantalla("En Captura")
                cmdBorrar.Enabled = True
                cmdProgramarEnvio.Enabled = True

            ElseIf bufProgEnvCorreoACtes.Status = "Programado" Then
                HabilitarPantalla("Programado")
                cmdBorrar.Enabled = False
                cmdProgramarEnvio.Enabled = False

            End If

        Else
            MsgBox("Lote de Programación de Envio de Correos no existe", MsgBoxStyle.Exclamation, "Aviso")
            ' The text is emptied and focus returned before restoring the last found lot; if none
            ' was found yet, the field ends up empty.
            txtLoteDeEnvio.Text = ""
            txtLoteDeEnvio.Focus()
            txtLoteDeEnvio.Text = strUltLoteProgEnvCorreosEncontrado
        End If

        ' Runs for both an existing and an unknown lot, so the grid matches whatever lot number
        ' the text box now holds.
        LlenarDetalleDeGridDeClientesAEnviarCorreo()

    End Sub


    Private Sub cmdPVLoteDeEnvio_Click(sender As Object, e As EventArgs) Handles cmdPVLoteDeEnvio.Click
        Dim frmPrLoteDeProgEnvCorreoACtes As New frmListaDePV

        frmPrLoteDeProgEnvCorreoACtes.ConsultaDeSeleccion = " Select LoteDeEnvioID, FechaCreacion, P.Status, Descripcion " +
                                                            "   from progenvcorreoacteshdr P " +
                                                            "        Inner Join secuenciasegclienteshdr S on P.SecuenciaID = S.SecuenciaID " +
                                                            "  ORder by LoteDeEnvioID "
        frmPrLoteDeProgEnvCorreoACtes.NombreDeConsulta = "Lotes de Prog. de Envio de Correos a Ctes."
        frmPrLoteDeProgEnvCorreoACtes.ShowDialog()
        ' Setting Text from code does not raise Validated, so the handler is called directly to
        ' load the chosen lot. Closing the list without choosing leaves the screen as it was.
        If frmPrLoteDeProgEnvCorreoACtes.AccionSeleccionada = "Seleccionar" Then
            txtLoteDeEnvio.Text = frmPrLoteDeProgEnvCorreoACtes.ValorDeRetorno
            txtLoteDeEnvio_Validated(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' F3 opens the lot list. The permitted-character flag is set here because KeyDown fires before
    ''' KeyPress for the same key, and KeyPress uses it to drop anything that none of the number,
    ''' letter or backspace checks accepts.
    ''' </summary>
    Private Sub txtLoteDeEnvio_KeyDown(sender As Object, e As KeyEventArgs) Handles txtLoteDeEnvio.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdPVLoteDeEnvio_Click(sender, e)
        End If

        blnEsCaracterPermitido = True
        If CaracterEsNumero(sender, e) = False And CaracterEsLetra(sender, e) = False And CaracterEsBackSpace(sender, e) = False Then
            blnEsCaracterPermitido = False
        End If

    End Sub

    ''' <summary>
    ''' Answering Yes with the placeholder sequence still chosen shows the warning and keeps the
    ''' screen as it is; answering No discards the pending changes.
    ''' </summary>
    Private Sub cmdNuevo_Click(sender As Object, e As EventArgs) Handles cmdNuevo.Click

        If blnHayCambiosPedientesDeGrabar = True Then
            If MsgBox("¿Desea guardar los cambios pendientes?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Mensaje") = MsgBoxResult.Yes Then
                If DatosValidosDeProgEnvCorreoACtesHdr() = True Then
                    GuardarCambios()
                Else
                    Exit Sub
                End If
            End If
        End If

        LimpiarPantalla()
        strUltLoteProgEnvCorreosEncontrado = ""
        ' The button states are set before HabilitarPantalla, which then enables Borrar again and
        ' disables Programar because the lot number is now empty.
        cmdBorrar.Enabled = False
        cmdProgramarEnvio.Enabled = False
        blnHayCambiosPedientesDeGrabar = False
        HabilitarPantalla("En Captura")
        txtLoteDeEnvio.Focus()

    End Sub

    Private Sub cmdSeleccionarTodo_Click(sender As Object, e As EventArgs) Handles cmdSeleccionarTodo.Click
        Dim intI As Integer

        ' Writes the same Booleans CellClick uses. The pending-changes flag is left as it
        ' was.
        For intI = 0 To dgvClientesSeleccionados.RowCount - 1
            dgvClientesSeleccionados.Rows.Item(intI).Cells(0).Value = True
        Next

    End Sub

    ''' <summary>
    ''' Clears every shown tick and, like Select All, leaves the pending-changes flag unchanged.
    ''' </summary>
    Private Sub cmdDeseleccionarTodo_Click(sender As Object, e As EventArgs) Handles cmdDeseleccionarTodo.Click
        Dim intI As Integer

        For intI = 0 To dgvClientesSeleccionados.RowCount - 1
            dgvClientesSeleccionados.Rows.Item(intI).Cells(0).Value = False
        Next

    End Sub

    ''' <summary>
    ''' Discards on-screen edits by reloading the lot from the database, or clears the screen when
    ''' the number is blank or not found. The grid is rebuilt afterwards from what is stored.
    ''' </summary>
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        Dim bufProgEnvCorreoACtes As New clsCorreosAClientes

        If Trim(txtLoteDeEnvio.Text) = "" Then
            LimpiarPantalla()
            HabilitarPantalla("En Captura")
            blnHayCambiosPedientesDeGrabar = False

            Exit Sub
        End If
        If ExisteProgEnvCorreoACtesHdr(txtLoteDeEnvio.Text) = True Then
            bufProgEnvCorreoACtes = ObtenerDatosDeProgEnvCorreoACtesHdr(txtLoteDeEnvio.Text)
            MostrarDatosDeLoteProgEnvCorreoACtes(bufProgEnvCorreoACtes)
            strUltLoteProgEnvCorreosEncontrado = txtLoteDeEnvio.Text
            cmdBorrar.Enabled = True
            blnHayCambiosPedientesDeGrabar = False

            If bufProgEnvCorreoACtes.Status = "En Captura" Then
                HabilitarPantalla("En Captura")
                cmdBorrar.Enabled = True
                cmdProgramarEnvio.Enabled = True

            ElseIf bufProgEnvCorreoACtes.Status = "Programado" Then
                HabilitarPantalla("Programado")
                cmdBorrar.Enabled = False
                cmdProgramarEnvio.Enabled = False

            End If
        Else
            LimpiarPantalla()
            HabilitarPantalla("En Captura")

            cmdBorrar.Enabled = True
            cmdProgramarEnvio.Enabled = True
        End If
        LlenarDetalleDeGridDeClientesAEnviarCorreo()

        blnHayCambiosPedientesDeGrabar = False
        txtLoteDeEnvio.Focus()

    End Sub

    ''' <summary>
    ''' The header is deleted before its detail rows, each through its own connection, and nothing
    ''' checks whether either delete succeeded before the screen is cleared.
    ''' </summary>
    Private Sub cmdBorrar_Click(sender As Object, e As EventArgs) Handles cmdBorrar.Click
        If Trim(txtLoteDeEnvio.Text) <> "" Then
            If MsgBox("El registro se eliminará permanentemente ¿desea continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Mensaje") = MsgBoxResult.Yes Then
                BorrarProgEnvCorreoACtes(txtLoteDeEnvio.Text)
                BorrarDetalleDProgEnvCorreoACtes(txtLoteDeEnvio.Text)
                LimpiarPantalla()
                txtLoteDeEnvio.Focus()
                blnHayCambiosPedientesDeGrabar = False
                cmdBorrar.Enabled = True
                cmdProgramarEnvio.Enabled = True
                strUltLoteProgEnvCorreosEncontrado = ""
            End If
        End If

    End Sub

    Private Sub dtpFechaDeCreacion_ValueChanged(sender As Object, e As EventArgs) Handles dtpFechaDeCreacion.ValueChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub cboSecDeSeguimiento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSecDeSeguimiento.SelectedIndexChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub dtpFechaEspecifica_ValueChanged(sender As Object, e As EventArgs) Handles dtpFechaEspecifica.ValueChanged
        blnHayCambiosPedientesDeGrabar = True

    End Sub

    ''' <summary>
    ''' Setting Handled stops the character from reaching the text box; keys such as F3 produce no
    ''' KeyPress, so only typed characters are filtered.
    ''' </summary>
    Private Sub txtLoteDeEnvio_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtLoteDeEnvio.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Both checks run before any message. With no sequence chosen and nothing ticked it reports
    ''' invalid data; with a sequence chosen but nothing ticked it asks for customers. Only when
    ''' both pass does it save, run the scheduling procedure, and reload the lot so the screen shows
    ''' it as "Programado".
    ''' </summary>
    Private Sub cmdProgramarEnvio_Click(sender As Object, e As EventArgs) Handles cmdProgramarEnvio.Click
        Dim blnEsDatoValidos As Boolean
        Dim blnHayClienteSeleccionados As Boolean

        blnEsDatoValidos = DatosValidosDeLoteDeProgramacionDeEnvio()
        blnHayClienteSeleccionados = HayClientesSeleccionados()

        If blnEsDatoValidos = False And blnHayClienteSeleccionados = False Then
            MsgBox("Datos Invalidos, revisar", MsgBoxStyle.Exclamation, "Aviso")
            Exit Sub
        End If

        If blnHayClienteSeleccionados = False Then
            MsgBox("Aun no hay clientes seleccionados, revisar", MsgBoxStyle.Exclamation, "Aviso")
            Exit Sub
        End If

        If blnEsDatoValidos = True And blnHayClienteSeleccionados = True Then
            GuardarCambios()
            ProgramarElEnvioDeCorreosAClientes()
            txtLoteDeEnvio_Validated(sender, e)
        End If


    End Sub
End Class
