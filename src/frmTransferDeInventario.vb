' Maintains inventory transfer lots that move articles from an origin warehouse to a destination
' warehouse: a header row in TransInventarioHdr and detail lines of type Transfer_Paso1 in
' TransInventarioDet, edited in a grid and written back on save. Every database step opens and
' closes the shared objSql helper on its own. The flag blnHayCambiosPedientesDeGrabar is set by
' the edit handlers and checked before new, lookup, close and apply, each of which offers to save
' first. A new lot gets its number only on its first save. Applying checks stock, saves pending
' changes, runs two stored procedures, then reloads the lot.
Imports MySql.Data.MySqlClient
Public Class frmTransferDeInventario

  Private objConnection As MySqlConnection
  Dim strStringDeconeccion As String
  Dim strConsultaDeSeleccion As String
  Dim objDataView As DataView = New DataView()
  ''' <summary>
  ''' Dirty flag shared by all handlers; setting control values in code raises their ValueChanged
  ''' handlers, so loaders clear it after filling the screen.
  ''' </summary>
  Dim blnHayCambiosPedientesDeGrabar As Boolean
  ''' <summary>
  ''' Connection helper reused by every method; each one calls ConectarBD, runs its statements and
  ''' calls CerrarBD, so no connection stays open between calls.
  ''' </summary>
  Dim objSql As New clsConexionABaseDeDatos
  ''' <summary>
  ''' Last lot number that loaded or saved successfully; txtNoDeLote_Validated puts it back in the
  ''' box when a typed number does not exist.
  ''' </summary>
  Dim strUltTranInventarioHdrEncontrada As String
  ''' <summary>
  ''' Last valid origin warehouse, restored by txtDeAlmacen_Validated when the typed code is
  ''' rejected or clearing is refused.
  ''' </summary>
  Dim strUltDeAlmacenEncontrado As String
  ''' <summary>
  ''' Last valid destination warehouse, used the same way by txtAAlmacen_Validated.
  ''' </summary>
  Dim strUltAAlmacenEncontrado As String
  Dim blnEsNumero, blnEsComaSencilla As Boolean
  ''' <summary>
  ''' Starts True so the form is usable unless the constructor's access check fails.
  ''' </summary>
  Dim blnpermiso As Boolean = True
  ''' <summary>
  ''' Written in each KeyDown handler and read in the matching KeyPress handler, which WinForms
  ''' raises after KeyDown for the same key, so the pair filters one keystroke at a time.
  ''' </summary>
  Dim blnEsCaracterPermitido As Boolean

  ''' <summary>
  ''' The access check runs once, with the session user, before the form loads; the form does not
  ''' block itself, it only keeps the result for blnTienePermiso.
  ''' </summary>
  Public Sub New()
    InitializeComponent()
    'verificar permiso 1
    If UsuarioTieneAccesoA(strUsuarioDeSesion, "407") = False Then
      blnpermiso = False
    End If

  End Sub

  Public Function blnTienePermiso() As Boolean
    'verificar permiso 2
    Return blnpermiso
  End Function

  Private Function DatosValidosDeTransInventarioHdr() As Boolean
    ' Both totals come from ActualizarTotales, so a lot with no lines, or whose line amounts add
    ' up to zero, cannot be saved; Or evaluates both sides, which is harmless here.
    If Me.numCantidadTotal.Value = 0 Or Me.numImporteTotal.Value = 0 Then
      MsgBox("Datos incompletos, revisar", MsgBoxStyle.Exclamation, "Aviso")
      Return False
    Else
      Return True
    End If
  End Function

  ''' <summary>
  ''' Save path shared by the Save button, the close prompt, New, lookup and Apply; callers run
  ''' DatosValidosDeTransInventarioHdr first, because this method does not validate.
  ''' </summary>
  Private Sub GuardarCambios()
    Dim objTransaccion As clsTranssaccionesInventario
    objTransaccion = LlenarBufferConValoresDeCampos()

    ' The lot number in the box decides between updating the existing header and inserting a new
    ' one.
    If ExisteTransInventarioHdr(Me.txtNoDeLote.Text) Then
      ActualizarTransInventarioHdr(objTransaccion)
    Else
      ' A new lot gets its number here, not when New is clicked, so until the first save the box
      ' stays empty.
      objTransaccion.ID = SigNumDeLoteDeTransacciónDeInv()
      AgregarTransInventarioHdr(objTransaccion)
      ' Must happen before GrabarDatosDeGrid, which reads the lot number from txtNoDeLote.Text;
      ' otherwise the lines of a new lot would be stored under an empty LoteID.
      Me.txtNoDeLote.Text = objTransaccion.ID
      strUltTranInventarioHdrEncontrada = objTransaccion.ID
    End If
    GrabarDatosDeGrid()
    MsgBox("Los datos han sido guardados", MsgBoxStyle.Information, "Mensaje")
    ' Cleared after the message so the save it just did leaves the form clean; HabilitarPantalla
    ' then enables Apply if there are lines.
    Me.blnHayCambiosPedientesDeGrabar = False
    HabilitarPantalla()
  End Sub

  ''' <summary>
  ''' Rewrites all stored lines of the lot from the grid: it deletes them and inserts one row per
  ''' grid row, counting each insert that AgregarModifElimDatos reports as done.
  ''' </summary>
  Private Sub GrabarDatosDeGrid()
    Dim strQuery As String
    If objSql.ConectarBD Then
      ' The delete and the inserts go in one transaction: if a line fails, the stored lines stay.
      Dim intGrabadas As Integer = 0
      Try
      objSql.AgregarModifElimDatos("Start Transaction")
      ' This delete has no TipoDeTransaccion filter, so it removes every stored line of the lot,
      ' while LlenarDetalleDeGrid loads only Transfer_Paso1 lines.
      objSql.AgregarModifElimDatos("Delete From TransInventarioDet where LoteID = '" & MySqlHelper.EscapeString(Trim(Me.txtNoDeLote.Text)) & "'")

      ' Rows are read by column name, so the grid must keep the columns Referencia, ArticuloID,
      ' Descripcion, DeLocalizacionID, ALocalizacionID, Cantidad, UnidadDeMedidaID, FechaTrans,
      ' CostoUnitario, Importe, StatusPartida, FechaCreacion and TipoDeTransaccion.
      For i = 0 To dgvDetalleDeTrans.RowCount - 1
        If i <= dgvDetalleDeTrans.RowCount - 1 Then
          With dgvDetalleDeTrans.Rows(i)
            ' Str writes Cantidad, CostoUnitario and Importe with a period as decimal separator
            ' whatever the regional settings. FechaTrans and FechaCreacion must still be MM/dd/yyyy
            ' text for FechaConFormatoMySQL.
            strQuery = "Insert Into TransInventarioDet (LoteID, Referencia, ArticuloID,  Descripcion, AlmacenID, AAlmacenID, LocalizacionID, ALocalizacionID, Cantidad, UnidadDeMedidaID, FechaTrans, CostoUnitario, Importe, StatusPartida, FechaCreacion, TipoDeTransaccion, SetupID) " &
                       "Values ('" & MySqlHelper.EscapeString(Trim(Me.txtNoDeLote.Text)) & "','" &
                       MySqlHelper.EscapeString(Trim(.Cells("Referencia").Value)) & "','" &
                       MySqlHelper.EscapeString(Trim(.Cells("ArticuloID").Value)) & "','" &
                       MySqlHelper.EscapeString(Trim(.Cells("Descripcion").Value)) & "','" &
                       MySqlHelper.EscapeString(Trim(Me.txtDeAlmacen.Text)) & "','" &
                       MySqlHelper.EscapeString(Trim(Me.txtAAlmacen.Text)) & "','" &
                       MySqlHelper.EscapeString(Trim(.Cells("DeLocalizacionID").Value)) & "','" &
                       MySqlHelper.EscapeString(Trim(.Cells("ALocalizacionID").Value)) & "'," &
                       Str(.Cells("Cantidad").Value) & ",'" &
                       MySqlHelper.EscapeString(Trim(.Cells("UnidadDeMedidaID").Value)) & "','" &
                       FechaConFormatoMySQL(.Cells("FechaTrans").Value) & "'," &
                       Str(.Cells("CostoUnitario").Value) & "," &
                       Str(.Cells("Importe").Value) & ",'" &
                       MySqlHelper.EscapeString(Trim(.Cells("StatusPartida").Value)) & "','" &
                        FechaConFormatoMySQL(.Cells("FechaCreacion").Value) & "','" &
                       MySqlHelper.EscapeString(Trim(.Cells("TipoDeTransaccion").Value)) & "','" &
                       Trim("CSM") & "')"
          End With
          ' Only a successful insert adds to the count; a failed one leaves intGrabadas short, so
          ' the Finally block rolls back.
          If objSql.AgregarModifElimDatos(strQuery) Then intGrabadas += 1
        End If

      Next

      Finally
        ' Finally also runs when an exception is thrown partway, so the transaction always ends.
        ' With 3 rows and 2 inserts done, 2 <> 3 gives Rollback. An empty grid gives 0 = 0 and a
        ' Commit, so saving a lot with no lines leaves it with no stored lines.
        objSql.AgregarModifElimDatos(If(intGrabadas = dgvDetalleDeTrans.RowCount, "Commit", "Rollback"))
        objSql.CerrarBD()
      End Try
    End If
  End Sub

  ''' <summary>
  ''' Turns MM/dd/yyyy text into yyyy-MM-dd by position: year from the last four characters, month
  ''' from the first two, day from characters 4 and 5. It assumes two-digit month and day with one
  ''' separator each, the format that Format(..., "MM/dd/yyyy") produces throughout this form.
  ''' </summary>
  Private Function FechaConFormatoMySQL(ByVal strFecha As String) As String
    Dim strFechaConFormato As String
    strFechaConFormato = Microsoft.VisualBasic.Right(Trim(strFecha), 4) & "-" & Microsoft.VisualBasic.Left(Trim(strFecha), 2) & "-" & Mid(Trim(strFecha), 4, 2)
    Return strFechaConFormato
  End Function

  ''' <summary>
  ''' Copies the header fields from the screen into a new object; ID is whatever is in the box,
  ''' empty for a lot that was never saved.
  ''' </summary>
  Private Function LlenarBufferConValoresDeCampos() As clsTranssaccionesInventario
    Dim objTransaccion As New clsTranssaccionesInventario
    With objTransaccion
      .ID = Me.txtNoDeLote.Text
      ' Always TR; the lot lookup lists only headers whose TipoDeLote is TR, so this is what makes
      ' saved transfers show up there.
      .TipoTransaccion = "TR"
      .Fecha = Me.dtpFecha.Value
      .Status = Me.cboStatus.Text
      .AlmacenOrigen = Me.txtDeAlmacen.Text
      .AlmacenDestino = Me.txtAAlmacen.Text
      .TotalCantidad = Me.numCantidadTotal.Value
      .TotalImporte = Me.numImporteTotal.Value
      .Observaciones = ""
    End With
    Return objTransaccion
  End Function

  ''' <summary>
  ''' Resets the screen for a fresh lot without touching the database or strUlt* fields; the status
  ''' goes back to Retenido, the editable state.
  ''' </summary>
  Private Sub LimpiarPantalla()
    Me.txtNoDeLote.Text = ""
    Me.dtpFecha.Value = Now
    Me.txtDeAlmacen.Text = ""
    Me.lblNombreDeAlmacen.Text = ""
    Me.txtAAlmacen.Text = ""
    Me.lblNombreAAlmacen.Text = ""
    Me.numCantidadTotal.Value = 0
    Me.numImporteTotal.Value = 0
    Me.cboStatus.Text = "Retenido"
    Me.dgvDetalleDeTrans.Rows.Clear()
    ' Must stay last: setting dtpFecha.Value above can raise dtpFecha_ValueChanged and set the
    ' flag, which would otherwise leave a blank screen marked as changed.
    Me.blnHayCambiosPedientesDeGrabar = False
  End Sub

  ''' <summary>
  ''' Edit mode for a Retenido lot; Apply needs at least one line. The modify and delete line
  ''' buttons are not touched here, so callers set them according to the grid.
  ''' </summary>
  Private Sub HabilitarPantalla()
    Me.cmdNuevo.Enabled = True
    Me.cmdCancelar.Enabled = True
    Me.cmdGuardar.Enabled = True
    Me.cmdBorrar.Enabled = True
    If Me.dgvDetalleDeTrans.RowCount > 0 Then
      Me.cmdAplicar.Enabled = True
    Else
      Me.cmdAplicar.Enabled = False
    End If
    Me.dtpFecha.Enabled = True
    Me.txtDeAlmacen.Enabled = True
    Me.txtAAlmacen.Enabled = True
    Me.cmdPVDeAlmacen.Enabled = True
    Me.cmdPVAAlmacen.Enabled = True
    Me.cmdAgregarArticulo.Enabled = True
  End Sub

  ''' <summary>
  ''' Read-only mode for a lot whose status is not Retenido; only New stays enabled so the user can
  ''' start another lot.
  ''' </summary>
  Private Sub DesHabilitarPantalla()
    Me.cmdNuevo.Enabled = True
    Me.cmdCancelar.Enabled = False
    Me.cmdGuardar.Enabled = False
    Me.cmdBorrar.Enabled = False
    Me.cmdAplicar.Enabled = False
    Me.dtpFecha.Enabled = False
    Me.txtDeAlmacen.Enabled = False
    Me.txtAAlmacen.Enabled = False
    Me.cmdPVDeAlmacen.Enabled = False
    Me.cmdPVAAlmacen.Enabled = False
    Me.cmdAgregarArticulo.Enabled = False
    Me.cmdModificarArticulo.Enabled = False
    Me.cmdEliminarArticulo.Enabled = False
  End Sub

  ''' <summary>
  ''' Fills the screen from a loaded header and its lines. It also updates the remembered
  ''' warehouses, so the warehouse validators restore these codes afterward.
  ''' </summary>
  Private Sub MostrarDatosDeTransInventarioHdr(ByVal transaccion As clsTranssaccionesInventario)
    With transaccion
      Me.txtNoDeLote.Text = .ID
      Me.dtpFecha.Value = .Fecha
      Me.txtDeAlmacen.Text = .AlmacenOrigen
      Me.txtAAlmacen.Text = .AlmacenDestino
      strUltDeAlmacenEncontrado = .AlmacenOrigen
      strUltAAlmacenEncontrado = .AlmacenDestino
      Me.lblNombreDeAlmacen.Text = ObtenerDescripcionAlmacen(.AlmacenOrigen)
      Me.lblNombreAAlmacen.Text = ObtenerDescripcionAlmacen(.AlmacenDestino)
      Me.numCantidadTotal.Value = .TotalCantidad
      Me.numImporteTotal.Value = .TotalImporte
      Me.cboStatus.Text = .Status
      ' Loads the lines from the database using the number just put in the box; any grid rows not
      ' yet saved are discarded.
      LlenarDetalleDeGrid(Me.txtNoDeLote.Text)
      If dgvDetalleDeTrans.RowCount > 0 Then
        Me.cmdModificarArticulo.Enabled = True
        Me.cmdEliminarArticulo.Enabled = True
      Else
        Me.cmdModificarArticulo.Enabled = False
        Me.cmdEliminarArticulo.Enabled = False
      End If
    End With
  End Sub

  ''' <summary>
  ''' Replaces the grid with the stored Transfer_Paso1 lines of the lot. The grid is cleared even
  ''' when the connection fails, leaving it empty.
  ''' </summary>
  Private Sub LlenarDetalleDeGrid(ByVal strLoteID As String)
    Dim objDataTable As New DataTable

    Me.dgvDetalleDeTrans.Rows.Clear()
    If objSql.ConectarBD() Then
      objDataTable = objSql.ObtenerDatos("Select * From TransInventarioDet Where TipoDeTransaccion = 'Transfer_Paso1' And LoteID = '" & MySqlHelper.EscapeString(Trim(strLoteID)) & "'")
      ' The connection is closed right after the query, and the grid is filled from the DataTable
      ' already in memory.
      objSql.CerrarBD()

      For Each objRow As DataRow In objDataTable.Rows
        With Me.dgvDetalleDeTrans
          ' Values are positional and must follow the grid's column order, the same order
          ' cmdAgregarArticulo_Click uses. The fourth column, Observaciones, is not stored, so it
          ' is filled with "". Both dates are formatted MM/dd/yyyy so FechaConFormatoMySQL can
          ' convert them back on save.
          .Rows.Add(objRow("Referencia"),
                    objRow("ArticuloID"),
                    objRow("Descripcion"),
                    "",
                    objRow("LocalizacionID"),
                    objRow("ALocalizacionID"),
                    objRow("Cantidad"),
                    objRow("UnidadDeMedidaID"),
                    Format(objRow("FechaTrans"), "MM/dd/yyyy"),
                    objRow("CostoUnitario"),
                    objRow("Importe"),
                    objRow("StatusPartida"),
                    Format(objRow("FechaCreacion"), "MM/dd/yyyy"),
                    objRow("TipoDeTransaccion"),
                    objRow("SetupID"))
        End With
      Next
    End If


  End Sub

  ''' <summary>
  ''' Sums Cantidad and Importe over all grid rows into the header totals; a row of 2 × 10.00 and
  ''' one of 3 × 5.00 give 5 and 25.00. Assigning the NumericUpDown values raises their ValueChanged
  ''' handlers, which mark the form as changed, and a sum outside the controls' Minimum/Maximum
  ''' raises an ArgumentOutOfRangeException.
  ''' </summary>
  Private Sub ActualizarTotales()
    Dim Cantidad, Importe As Double
    For i = 0 To Me.dgvDetalleDeTrans.RowCount - 1
      If i <= Me.dgvDetalleDeTrans.RowCount - 1 Then
        With Me.dgvDetalleDeTrans.Rows(i)
          Cantidad = Cantidad + .Cells("Cantidad").Value
          Importe = Importe + .Cells("Importe").Value
        End With
      End If
    Next
    Me.numCantidadTotal.Value = Cantidad
    Me.numImporteTotal.Value = Importe
  End Sub

  ''' <summary>
  ''' Checks each grid line against current stock at the origin warehouse and its origin location,
  ''' stopping at the first line that asks for more than there is.
  ''' </summary>
  Private Function ExistenciasDeArticulosCorrectas() As Boolean
    Dim i As Integer
    Dim CveDeArticulo, AlmacenID, LocalizacionID As String
    Dim CantidadARetirarEnLote, CantidadActualEnInv As Double
    Dim intCantidadARetirarEnLote, intCantidadActualEnInv As Double
    Dim decCantidadARetirarEnLote, decCantidadActualEnInv As Double
    Dim blnExistenciasCorrectas As Boolean = True

    For i = 0 To Me.dgvDetalleDeTrans.RowCount - 1
      CveDeArticulo = Me.dgvDetalleDeTrans.Rows(i).Cells("ArticuloID").Value
      AlmacenID = Me.txtDeAlmacen.Text
      LocalizacionID = Me.dgvDetalleDeTrans.Rows(i).Cells("DeLocalizacionID").Value
      CantidadARetirarEnLote = Me.dgvDetalleDeTrans.Rows(i).Cells("Cantidad").Value
      ' Stock is read per line, so two lines for the same article and location are each compared
      ' to the full quantity on hand, not to what is left after the other line.
      CantidadActualEnInv = ExistenciaActualEnInventario(CveDeArticulo, AlmacenID, LocalizacionID)

      ' Both quantities are rounded to 2 decimals so that small floating-point leftovers do not
      ' fail the check.
      intCantidadARetirarEnLote = Math.Round(CantidadARetirarEnLote, 2)
      intCantidadActualEnInv = Math.Round(CantidadActualEnInv, 2)

      decCantidadARetirarEnLote = TruncateDecimal(CantidadARetirarEnLote, 2)
      decCantidadActualEnInv = TruncateDecimal(CantidadActualEnInv, 2)

      ' If the rounded pair passes, it replaces the raw values. Example: 5.004 requested against
      ' 4.999 in stock fails raw, but rounds to 5.00 against 5.00, which passes.
      If intCantidadARetirarEnLote <= intCantidadActualEnInv Then
        CantidadARetirarEnLote = intCantidadARetirarEnLote
        CantidadActualEnInv = intCantidadActualEnInv
      End If

      ' Checked after the rounded pair, so when the TruncateDecimal pair also passes, it is what
      ' the final comparison uses; when neither pair passes, the raw values are compared.
      If decCantidadARetirarEnLote <= decCantidadActualEnInv Then
        CantidadARetirarEnLote = decCantidadARetirarEnLote
        CantidadActualEnInv = decCantidadActualEnInv
      End If

      If CantidadARetirarEnLote > CantidadActualEnInv Then
        MessageBox.Show("La cantidad existente en inventarios para el artículo " & Trim(CveDeArticulo) & " en el almacen " & Trim(AlmacenID) & " y la localización " & Trim(LocalizacionID) & " ya es menor a la cantidad a retirar indicada en el lote, revisar ", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        blnExistenciasCorrectas = False
        Exit For
      End If
    Next
    Return blnExistenciasCorrectas
  End Function

  ''' <summary>
  ''' Runs the two stored procedures for the lot, in this order, on one connection; the success
  ''' message is shown once the connection opened, whatever the two calls report.
  ''' </summary>
  Private Sub AplicarTRansferenciaDeInventario(ByVal strLoteID As String)
    Dim strQuery As String
    If objSql.ConectarBD Then
      strQuery = "Call spCrearPartidasPasoDosDeTransferenciasDeInventario('" & MySqlHelper.EscapeString(Trim(strLoteID)) & "')"
      objSql.AgregarModifElimDatos(strQuery)
      strQuery = "Call spAplicarTransferenciaDeInventarios('" & MySqlHelper.EscapeString(Trim(strLoteID)) & "')"
      objSql.AgregarModifElimDatos(strQuery)
      objSql.CerrarBD()
      MsgBox("La Transferencia de Inventarios se a aplicado correctamente", MsgBoxStyle.Information)
    End If
  End Sub

#Region "Controles"

  Private Sub cmdCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCerrar.Click
    Me.Close()
  End Sub

  ''' <summary>
  ''' Two separate questions: first about closing a saved lot that is still Retenido, then about
  ''' saving pending edits. Answering No to the save question closes without saving, while a save
  ''' that fails validation keeps the form open.
  ''' </summary>
  Private Sub frmEntradasDeInventario_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
    If Trim(txtNoDeLote.Text) <> "" And Trim(Me.cboStatus.Text) = "Retenido" Then
      If MsgBox("La Transferencia de Inventario aún no ha sido aplicada, ¿desea cerrar la pantalla?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Mensaje") <> MsgBoxResult.Yes Then
        e.Cancel = True
        Exit Sub
      End If
    End If

    If Me.blnHayCambiosPedientesDeGrabar = True Then
      If MsgBox("¿Desea guardar los cambios pendientes?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Mensaje") = MsgBoxResult.Yes Then
        If DatosValidosDeTransInventarioHdr() = False Then
          e.Cancel = True
          Exit Sub
        End If
        GuardarCambios()
      End If
    End If
  End Sub

  ''' <summary>
  ''' The status is set before the flag is cleared, so a change event raised by setting
  ''' cboStatus.Text does not mark the new form as changed.
  ''' </summary>
  Private Sub frmEntradasDeInventario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Me.cboStatus.Text = "Retenido"
    strUltTranInventarioHdrEncontrada = ""
    Me.txtNoDeLote.Focus()
    Me.blnHayCambiosPedientesDeGrabar = False
  End Sub

  Private Sub dtpFecha_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFecha.ValueChanged
    Me.blnHayCambiosPedientesDeGrabar = True
  End Sub

  Private Sub numCantidadTotal_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numCantidadTotal.ValueChanged
    Me.blnHayCambiosPedientesDeGrabar = True
  End Sub

  Private Sub numImporteTotal_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numImporteTotal.ValueChanged
    Me.blnHayCambiosPedientesDeGrabar = True
  End Sub

  Private Sub cboManejo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    blnHayCambiosPedientesDeGrabar = True
  End Sub

  Private Sub cboStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStatus.SelectedIndexChanged
    blnHayCambiosPedientesDeGrabar = True
  End Sub

  ''' <summary>
  ''' Validation shows its own message, so a failed check just returns without saving.
  ''' </summary>
  Private Sub cmdGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGuardar.Click
    If DatosValidosDeTransInventarioHdr() = False Then
      Exit Sub
    End If
    GuardarCambios()

  End Sub

  ''' <summary>
  ''' Saving is offered before clearing; if the user chooses to save but validation fails, nothing
  ''' is cleared and the current lot stays on screen. Answering No discards the edits.
  ''' </summary>
  Private Sub cmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo.Click
    If Me.blnHayCambiosPedientesDeGrabar = True Then
      If MsgBox("¿Desea guardar los cambios pendientes?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Mensaje") = MsgBoxResult.Yes Then
        If DatosValidosDeTransInventarioHdr() = False Then
          Exit Sub
        End If
        GuardarCambios()
      End If
    End If

    LimpiarPantalla()
    strUltTranInventarioHdrEncontrada = ""
    ' There is no saved lot to delete yet; txtNoDeLote_Validated enables this again when an
    ' existing lot loads.
    Me.cmdBorrar.Enabled = False
    Me.blnHayCambiosPedientesDeGrabar = False
    Me.cmdModificarArticulo.Enabled = False
    Me.cmdEliminarArticulo.Enabled = False
    HabilitarPantalla()
    Me.txtNoDeLote.Focus()
  End Sub

  ''' <summary>
  ''' The list dialog runs first and the pending-changes prompt second, so the chosen lot loads only
  ''' after the current one is saved or dropped. An empty return value takes the blank branch of
  ''' txtNoDeLote_Validated and clears the screen.
  ''' </summary>
  Private Sub cmdPVNoDeLote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPVNoDeLote.Click
    Dim busquedaPV As New frmListaDePV
    busquedaPV.ConsultaDeSeleccion = "Select  LoteID, Fecha, Status, TotalCantidad, TotalImporte from TransInventarioHdr Where TipoDeLote = 'TR' Order by LoteID Desc"
    busquedaPV.NombreDeConsulta = "Transferencias de Inventario"
    busquedaPV.ShowDialog()
    If Me.blnHayCambiosPedientesDeGrabar = True Then
      If MsgBox("¿Desea guardar los cambios pendientes?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Mensaje") = MsgBoxResult.Yes Then
        If DatosValidosDeTransInventarioHdr() = False Then
          Exit Sub
        End If
        GuardarCambios()
      End If
    End If
    Me.txtNoDeLote.Text = busquedaPV.ValorDeRetorno
    Me.txtNoDeLote_Validated(sender, e)
  End Sub

  ''' <summary>
  ''' Loads the lot typed in the box. Its status decides the mode: Retenido allows editing, and any
  ''' other status makes the screen read-only. An unknown number shows a message and puts back the
  ''' last lot number found, without reloading its data.
  ''' </summary>
  Private Sub txtNoDeLote_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNoDeLote.Validated
    Dim objEntrada As clsTranssaccionesInventario
    If Trim(Me.txtNoDeLote.Text) <> "" Then
      If ExisteTransInventarioHdr(Me.txtNoDeLote.Text) Then
        objEntrada = ObtenerDatosDeTransInventarioHdr(Me.txtNoDeLote.Text)
        MostrarDatosDeTransInventarioHdr(objEntrada)
        strUltTranInventarioHdrEncontrada = objEntrada.ID
        Me.cmdBorrar.Enabled = True
        ' Cleared after MostrarDatosDeTransInventarioHdr, whose control assignments raise the
        ' change handlers.
        Me.blnHayCambiosPedientesDeGrabar = False
        If objEntrada.Status = "Retenido" Then
          HabilitarPantalla()
        Else
          DesHabilitarPantalla()
        End If
      Else
        MsgBox("Lote de Entrada no existe", MsgBoxStyle.Exclamation, "Aviso")
        Me.txtNoDeLote.Text = ""
        Me.txtNoDeLote.Focus()
        Me.txtNoDeLote.Text = strUltTranInventarioHdrEncontrada
      End If
    Else
      ' A blank box means a fresh lot, so the screen is cleared and the remembered lot number is
      ' forgotten.
      LimpiarPantalla()
      HabilitarPantalla()
      strUltTranInventarioHdrEncontrada = ""
    End If
  End Sub

  ''' <summary>
  ''' Discards unsaved edits by reloading the lot from the database; if the number in the box was
  ''' never saved, the screen is just cleared.
  ''' </summary>
  Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
    Dim objEntrada As clsTranssaccionesInventario
    If Trim(Me.txtNoDeLote.Text) <> "" Then
      If ExisteTransInventarioHdr(Me.txtNoDeLote.Text) Then
        objEntrada = ObtenerDatosDeTransInventarioHdr(Me.txtNoDeLote.Text)
        MostrarDatosDeTransInventarioHdr(objEntrada)
        strUltTranInventarioHdrEncontrada = objEntrada.ID
        Me.cmdBorrar.Enabled = True
        Me.blnHayCambiosPedientesDeGrabar = False
        If objEntrada.Status = "Retenido" Then
          HabilitarPantalla()
        Else
          DesHabilitarPantalla()
        End If
      Else
        LimpiarPantalla()
        HabilitarPantalla()
      End If
    Else
      LimpiarPantalla()
      HabilitarPantalla()
      Me.blnHayCambiosPedientesDeGrabar = False
    End If
    Me.txtNoDeLote.Focus()
  End Sub

  ''' <summary>
  ''' F3 opens the lot lookup. Every key then decides whether the following KeyPress is allowed:
  ''' only digits, letters and backspace are, so the lot number is alphanumeric.
  ''' </summary>
  Private Sub txtNoDeLote_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNoDeLote.KeyDown
    If e.KeyCode = Keys.F3 Then
      cmdPVNoDeLote_Click(sender, e)
    End If
    'Solo numeros y letras
    blnEsCaracterPermitido = True
    If CaracterEsNumero(sender, e) = False And CaracterEsLetra(sender, e) = False And CaracterEsBackSpace(sender, e) = False Then
      blnEsCaracterPermitido = False
    End If
  End Sub

  Private Sub txtNoDeLote_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNoDeLote.KeyPress
    If blnEsCaracterPermitido = False Then
      e.Handled = True
    End If
  End Sub


  ''' <summary>
  ''' Opens the line dialog with both warehouses and, on Aceptar, appends a new row built from the
  ''' dialog's controls. The row exists only in the grid until the lot is saved.
  ''' </summary>
  Private Sub cmdAgregarArticulo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAgregarArticulo.Click
    'Referencia, ArticuloID, Descripcion, Observaciones, DeLocalizacionID, ALocalizacionID, Cantidad, UnidadDeMedidaID, FechaTrans, CostoUnitario , Importe ,StatusPartida, FechaCreacion, TipoDeTransaccion, SetupID 



    Dim ArticuloAgregarEditarTransferDeInventario As New frmAgregarEditarTransferDeInventario
    Dim strReferencia, strArticuloID, strDescripcionDeArticulo, strDescripcion, strALocalizacion, strDeLOcalizacion As String
    Dim dblCantidad As Double
    Dim strUnidadDeMedida, strFecha As String
    Dim dblCostoUnitario, dblImporte As Double
    Dim strStatus, strFechaDeCreacion, strTipoDeTransaccion, strSetupID As String

    ArticuloAgregarEditarTransferDeInventario.DeAlmacen = txtDeAlmacen.Text
    ArticuloAgregarEditarTransferDeInventario.AAlmacen = txtAAlmacen.Text

    ArticuloAgregarEditarTransferDeInventario.ShowDialog()

    If ArticuloAgregarEditarTransferDeInventario.strResultado = "Aceptar" Then
      strReferencia = ArticuloAgregarEditarTransferDeInventario.txtReferencia.Text
      strArticuloID = ArticuloAgregarEditarTransferDeInventario.txtArticuloID.Text
      strDescripcionDeArticulo = ArticuloAgregarEditarTransferDeInventario.lblDescripcionDeArticulo.Text
      strDescripcion = ArticuloAgregarEditarTransferDeInventario.txtDescripcion.Text
      strDeLOcalizacion = ArticuloAgregarEditarTransferDeInventario.txtDeLocalizacion.Text
      strALocalizacion = ArticuloAgregarEditarTransferDeInventario.txtALocalizacion.Text
      dblCantidad = ArticuloAgregarEditarTransferDeInventario.numCantidad.Value
      strUnidadDeMedida = ArticuloAgregarEditarTransferDeInventario.txtUnidadDeMedida.Text
      strFecha = Format(ArticuloAgregarEditarTransferDeInventario.dtpFecha.Value, "MM/dd/yyyy")
      dblCostoUnitario = ArticuloAgregarEditarTransferDeInventario.numCostoUnitario.Value
      dblImporte = ArticuloAgregarEditarTransferDeInventario.numImporte.Value
      ' Fixed line values: status Retenida, type Transfer_Paso1 (the only type LlenarDetalleDeGrid
      ' reloads) and SetupID CSM. Both dates use MM/dd/yyyy so FechaConFormatoMySQL can convert
      ' them on save.
      strStatus = "Retenida"
      strFechaDeCreacion = Format(Now, "MM/dd/yyyy")
      strTipoDeTransaccion = "Transfer_Paso1"
      strSetupID = "CSM"

      ' Positional values in grid column order, the same order LlenarDetalleDeGrid uses; the
      ' dialog's article description fills the third column and the typed description the fourth.
      dgvDetalleDeTrans.Rows.Add(strReferencia,
                                 strArticuloID,
                                 strDescripcionDeArticulo,
                                 strDescripcion,
                                 strDeLOcalizacion,
                                 strALocalizacion,
                                 dblCantidad,
                                 strUnidadDeMedida,
                                 strFecha,
                                 dblCostoUnitario,
                                 dblImporte,
                                 strStatus,
                                 strFechaDeCreacion,
                                 strTipoDeTransaccion,
                                 strSetupID)
      Me.blnHayCambiosPedientesDeGrabar = True
      Me.cmdModificarArticulo.Enabled = True
      Me.cmdEliminarArticulo.Enabled = True
      ActualizarTotales()
    End If

  End Sub

  ''' <summary>
  ''' Edits the grid's current row through the same dialog, prefilled from the row, with names
  ''' looked up again for the labels. Status, type, SetupID and creation date keep their values on
  ''' the row.
  ''' </summary>
  Private Sub cmdModificarArticulo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModificarArticulo.Click


    If Me.dgvDetalleDeTrans.RowCount = 0 Then
      Exit Sub
    End If
    Dim myrow As DataGridViewRow
    myrow = Me.dgvDetalleDeTrans.CurrentRow

    Dim strReferencia, strArticuloID, strDescripcionDeArticulo, strDescripcion, strDeAlmacen, strAAlmacen, strDeLOcalizacion, strALocalizacion As String
    Dim dblCantidad As Double
    Dim strUnidadDeMedida, strFecha As String
    Dim dblCostoUnitario, dblImporte As Double

    strReferencia = myrow.Cells("Referencia").Value.ToString
    strArticuloID = myrow.Cells("ArticuloID").Value.ToString
    strDescripcionDeArticulo = myrow.Cells("Descripcion").Value.ToString
    strDeAlmacen = txtDeAlmacen.Text
    strAAlmacen = txtAAlmacen.Text
    strDeLOcalizacion = myrow.Cells("DeLocalizacionID").Value.ToString
    strALocalizacion = myrow.Cells("ALocalizacionID").Value.ToString
    ' The cell text is converted back to Double by VB's implicit conversion, which follows the
    ' current culture's number format; the same applies to CostoUnitario and Importe below.
    dblCantidad = myrow.Cells("Cantidad").Value.ToString
    strUnidadDeMedida = myrow.Cells("UnidadDeMedidaID").Value.ToString
    strFecha = myrow.Cells("FechaTrans").Value.ToString
    dblCostoUnitario = myrow.Cells("CostoUnitario").Value.ToString
    dblImporte = myrow.Cells("Importe").Value.ToString


    Dim ArticuloAgregarEditarTransferDeInventario As New frmAgregarEditarTransferDeInventario

    ArticuloAgregarEditarTransferDeInventario.DeAlmacen = strDeAlmacen
    ArticuloAgregarEditarTransferDeInventario.AAlmacen = strAAlmacen

    ArticuloAgregarEditarTransferDeInventario.Text = "Editar Artículo"
    ArticuloAgregarEditarTransferDeInventario.txtReferencia.Text = strReferencia
    ArticuloAgregarEditarTransferDeInventario.txtArticuloID.Text = strArticuloID
    ArticuloAgregarEditarTransferDeInventario.lblDescripcionDeArticulo.Text = fnDescripcionDeArticulo(strArticuloID)
    ArticuloAgregarEditarTransferDeInventario.txtDescripcion.Text = strDescripcionDeArticulo
    ArticuloAgregarEditarTransferDeInventario.txtDeLocalizacion.Text = strDeLOcalizacion
    ArticuloAgregarEditarTransferDeInventario.lblNombreDeLocalizacion.Text = fnDescripcionDeLocalizacion(strDeAlmacen, strDeLOcalizacion)
    ArticuloAgregarEditarTransferDeInventario.txtALocalizacion.Text = strALocalizacion
    ArticuloAgregarEditarTransferDeInventario.lblNombreALocalizacion.Text = fnDescripcionDeLocalizacion(strAAlmacen, strALocalizacion)
    ArticuloAgregarEditarTransferDeInventario.numCantidad.Value = dblCantidad
    ArticuloAgregarEditarTransferDeInventario.txtUnidadDeMedida.Text = strUnidadDeMedida
    ArticuloAgregarEditarTransferDeInventario.lblNombreDeUnidadDeMedida.Text = fnDescripcionDeUnidadDeMedida(strUnidadDeMedida)
    ' The stored MM/dd/yyyy text is reordered to yyyy-MM-dd, and VB converts that string to the
    ' Date for the picker.
    ArticuloAgregarEditarTransferDeInventario.dtpFecha.Value = FechaConFormatoMySQL(strFecha)
    ArticuloAgregarEditarTransferDeInventario.numCostoUnitario.Value = dblCostoUnitario
    ArticuloAgregarEditarTransferDeInventario.numImporte.Value = dblImporte

    ArticuloAgregarEditarTransferDeInventario.ShowDialog()

    If ArticuloAgregarEditarTransferDeInventario.strResultado = "Aceptar" Then
      With Me.dgvDetalleDeTrans.CurrentRow
        .Cells("Referencia").Value = ArticuloAgregarEditarTransferDeInventario.txtReferencia.Text
        .Cells("ArticuloID").Value = ArticuloAgregarEditarTransferDeInventario.txtArticuloID.Text
        .Cells("Descripcion").Value = ArticuloAgregarEditarTransferDeInventario.txtDescripcion.Text
        .Cells("DeLocalizacionID").Value = ArticuloAgregarEditarTransferDeInventario.txtDeLocalizacion.Text
        .Cells("ALocalizacionID").Value = ArticuloAgregarEditarTransferDeInventario.txtALocalizacion.Text
        .Cells("Cantidad").Value = ArticuloAgregarEditarTransferDeInventario.numCantidad.Value
        .Cells("UnidadDeMedidaID").Value = ArticuloAgregarEditarTransferDeInventario.txtUnidadDeMedida.Text
        .Cells("FechaTrans").Value = Format(ArticuloAgregarEditarTransferDeInventario.dtpFecha.Value, "MM/dd/yyyy")
        .Cells("CostoUnitario").Value = ArticuloAgregarEditarTransferDeInventario.numCostoUnitario.Value
        .Cells("Importe").Value = ArticuloAgregarEditarTransferDeInventario.numImporte.Value

        Me.blnHayCambiosPedientesDeGrabar = True
      End With
    End If
    ' Runs even when the dialog was cancelled; totals are just recomputed from the unchanged grid.
    ActualizarTotales()
  End Sub

  ''' <summary>
  ''' Removes the current row from the grid only; the stored line disappears at the next save, when
  ''' GrabarDatosDeGrid deletes and rewrites all lines of the lot.
  ''' </summary>
  Private Sub cmdEliminarArticulo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEliminarArticulo.Click
    If Me.dgvDetalleDeTrans.RowCount > 0 Then
      Me.dgvDetalleDeTrans.Rows.Remove(Me.dgvDetalleDeTrans.CurrentRow)
      If Me.dgvDetalleDeTrans.RowCount = 0 Then
        Me.cmdModificarArticulo.Enabled = False
        Me.cmdEliminarArticulo.Enabled = False
      End If
      Me.blnHayCambiosPedientesDeGrabar = True
      ActualizarTotales()
    End If

  End Sub

  ''' <summary>
  ''' Deletes the saved header and then its lines, each on its own connection, then clears the
  ''' screen. A lot that was never saved has an empty box and is ignored.
  ''' </summary>
  Private Sub cmdBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBorrar.Click
    If Trim(txtNoDeLote.Text) = "" Then
      Exit Sub
    End If
    If MsgBox("El registro se eliminará permanentemente ¿desea continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Mensaje") = MsgBoxResult.Yes Then
      BorrarPlantillaEntradaDeInventario(Me.txtNoDeLote.Text)
      BorrarDetalleDeEntradaDeInv(Me.txtNoDeLote.Text)
      LimpiarPantalla()
      Me.txtNoDeLote.Focus()
      Me.blnHayCambiosPedientesDeGrabar = False
      Me.cmdBorrar.Enabled = False
      strUltTranInventarioHdrEncontrada = ""
    End If
  End Sub

  ''' <summary>
  ''' Deletes the lot's header row by LoteID; it opens and closes its own connection.
  ''' </summary>
  Private Sub BorrarPlantillaEntradaDeInventario(ByVal strLoteID As String)
    Dim strQuery As String
    strQuery = "Delete From TransInventarioHdr where LoteID = '" & MySqlHelper.EscapeString(Trim(strLoteID)) & "'"
    If objSql.ConectarBD Then
      objSql.AgregarModifElimDatos(strQuery)
      objSql.CerrarBD()
    End If
  End Sub

  ''' <summary>
  ''' Deletes every detail line of the lot, of any transaction type.
  ''' </summary>
  Private Sub BorrarDetalleDeEntradaDeInv(ByVal strLoteID As String)
    Dim strQuery As String
    strQuery = "Delete From TransInventarioDet where LoteID = '" & MySqlHelper.EscapeString(Trim(strLoteID)) & "'"
    If objSql.ConectarBD Then
      objSql.AgregarModifElimDatos(strQuery)
      objSql.CerrarBD()
    End If
  End Sub

#End Region

#Region "Seleccion de Almacenes"

  ''' <summary>
  ''' Picks the origin warehouse from a list; an empty return value leaves the field unchanged, and
  ''' a chosen value goes through the same validation as typing.
  ''' </summary>
  Private Sub cmdPVDeAlmacen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPVDeAlmacen.Click
    Dim busquedaAlmacenesOAlmacen As New frmListaDePV
    busquedaAlmacenesOAlmacen.ConsultaDeSeleccion = "Select  AlmacenID, Nombre from Almacenes Order by AlmacenID"
    busquedaAlmacenesOAlmacen.NombreDeConsulta = "Almacen Origen"
    busquedaAlmacenesOAlmacen.ShowDialog()
    If Trim(busquedaAlmacenesOAlmacen.ValorDeRetorno) <> "" Then
      Me.txtDeAlmacen.Text = busquedaAlmacenesOAlmacen.ValorDeRetorno
      txtDeAlmacen_Validated(sender, e)
    End If
  End Sub

  ''' <summary>
  ''' Clearing the origin is refused while the grid has lines, because each line's origin location
  ''' belongs to this warehouse. The check covers only clearing: a different existing code is
  ''' accepted.
  ''' </summary>
  Private Sub txtDeAlmacen_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDeAlmacen.Validated
    If Trim(Me.txtDeAlmacen.Text) = "" Then
      If Trim(strUltDeAlmacenEncontrado) <> "" And Me.dgvDetalleDeTrans.RowCount > 0 Then
        MsgBox("Para cambiar de Almacen primero se deben eliminar las partidas existentes", MsgBoxStyle.Exclamation, "Aviso")
        Me.txtDeAlmacen.Text = strUltDeAlmacenEncontrado
      Else
        Me.lblNombreDeAlmacen.Text = ""
      End If
    Else
      If ExisteAlmacen(Me.txtDeAlmacen.Text) Then
        strUltDeAlmacenEncontrado = Trim(Me.txtDeAlmacen.Text)
        If objSql.ConectarBD Then
          ' The column is aliased Dato so that ConsultarUnDato can read it.
          Me.lblNombreDeAlmacen.Text = objSql.ConsultarUnDato("Select Nombre as Dato From Almacenes Where AlmacenID = '" & MySqlHelper.EscapeString(Trim(strUltDeAlmacenEncontrado)) & "'")
          objSql.CerrarBD()
        End If
        blnHayCambiosPedientesDeGrabar = True
      Else
        ' An unknown code is replaced by the last valid one, and focus returns to the field.
        MsgBox("Almacen no existe", MsgBoxStyle.Exclamation, "Aviso")
        Me.txtDeAlmacen.Text = strUltDeAlmacenEncontrado
        Me.txtDeAlmacen.Focus()
      End If
    End If
  End Sub

  ''' <summary>
  ''' Same F3 lookup and alphanumeric key filter as the lot number box, sharing
  ''' blnEsCaracterPermitido.
  ''' </summary>
  Private Sub txtDeAlmacen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDeAlmacen.KeyDown
    If e.KeyCode = Keys.F3 Then
      cmdPVDeAlmacen_Click(sender, e)
    End If
    'Solo numeros y letras
    blnEsCaracterPermitido = True
    If CaracterEsNumero(sender, e) = False And CaracterEsLetra(sender, e) = False And CaracterEsBackSpace(sender, e) = False Then
      blnEsCaracterPermitido = False
    End If
  End Sub

  ''' <summary>
  ''' Destination counterpart of cmdPVDeAlmacen_Click; it validates through txtAAlmacen_Validated.
  ''' </summary>
  Private Sub cmdPVAAlmacen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPVAAlmacen.Click
    Dim busquedaAlmacenesOAlmacen As New frmListaDePV
    busquedaAlmacenesOAlmacen.ConsultaDeSeleccion = "Select  AlmacenID, Nombre from Almacenes Order by AlmacenID"
    busquedaAlmacenesOAlmacen.NombreDeConsulta = "Almacen Destino"
    busquedaAlmacenesOAlmacen.ShowDialog()
    If Trim(busquedaAlmacenesOAlmacen.ValorDeRetorno) <> "" Then
      Me.txtAAlmacen.Text = busquedaAlmacenesOAlmacen.ValorDeRetorno
      txtAAlmacen_Validated(sender, e)
    End If
  End Sub

  ''' <summary>
  ''' Same rules as the origin warehouse, applied to the destination and strUltAAlmacenEncontrado.
  ''' </summary>
  Private Sub txtAAlmacen_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAAlmacen.Validated
    If Trim(Me.txtAAlmacen.Text) = "" Then
      If Trim(strUltAAlmacenEncontrado) <> "" And Me.dgvDetalleDeTrans.RowCount > 0 Then
        MsgBox("Para cambiar de Almacen primero se deben eliminar las partidas existentes", MsgBoxStyle.Exclamation, "Aviso")
        Me.txtAAlmacen.Text = strUltAAlmacenEncontrado
      Else
        Me.lblNombreAAlmacen.Text = ""
      End If
    Else
      If ExisteAlmacen(Me.txtAAlmacen.Text) Then
        strUltAAlmacenEncontrado = Trim(Me.txtAAlmacen.Text)
        If objSql.ConectarBD Then
          Me.lblNombreAAlmacen.Text = objSql.ConsultarUnDato("Select Nombre as Dato From Almacenes Where AlmacenID = '" & MySqlHelper.EscapeString(Trim(strUltAAlmacenEncontrado)) & "'")
          objSql.CerrarBD()
        End If
        blnHayCambiosPedientesDeGrabar = True
      Else
        MsgBox("Almacen no existe", MsgBoxStyle.Exclamation, "Aviso")
        Me.txtAAlmacen.Text = strUltAAlmacenEncontrado
        Me.txtAAlmacen.Focus()
      End If
    End If
  End Sub

  Private Sub txtAAlmacen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAAlmacen.KeyDown
    If e.KeyCode = Keys.F3 Then
      cmdPVAAlmacen_Click(sender, e)
    End If
    'Solo numeros y letras
    blnEsCaracterPermitido = True
    If CaracterEsNumero(sender, e) = False And CaracterEsLetra(sender, e) = False And CaracterEsBackSpace(sender, e) = False Then
      blnEsCaracterPermitido = False
    End If
  End Sub

  Private Sub txtDeAlmacen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDeAlmacen.KeyPress
    If blnEsCaracterPermitido = False Then
      e.Handled = True
    End If
  End Sub

  Private Sub txtAAlmacen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAAlmacen.KeyPress
    If blnEsCaracterPermitido = False Then
      e.Handled = True
    End If
  End Sub



#End Region

  ''' <summary>
  ''' Editing by double click follows the modify button's state, so read-only lots and empty grids
  ''' ignore it.
  ''' </summary>
  Private Sub dgvDetalleDeTrans_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetalleDeTrans.DoubleClick
    If Me.cmdModificarArticulo.Enabled = True Then
      cmdModificarArticulo_Click(sender, e)
    End If
  End Sub

  ''' <summary>
  ''' Order matters: stock is checked against the grid's current rows before anything is saved.
  ''' Pending edits are then validated and saved so the stored procedures see them. Reloading
  ''' afterward shows the status and mode the procedures left.
  ''' </summary>
  Private Sub cmdAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAplicar.Click
    If ExistenciasDeArticulosCorrectas() = False Then
      Exit Sub
    End If
    If Me.blnHayCambiosPedientesDeGrabar = True Then
      If DatosValidosDeTransInventarioHdr() = False Then
        Exit Sub
      End If
      GuardarCambios()
    End If
    AplicarTRansferenciaDeInventario(Me.txtNoDeLote.Text)
    txtNoDeLote_Validated(sender, e)
  End Sub

End Class
