' Windows form for capturing, saving and registering "other expense" records, each identified by a
' lot number. A lot typed in the lot box, or picked with F3 or the list button, is loaded through
' modOtrosEgresos on Validated. Its status then decides whether the fields are editable and which
' toolbar buttons are enabled. Edits set a pending-changes flag. Saving validates, then updates or
' inserts, and registering saves any pending changes before the lot is registered and reloaded. On
' closing, the form may prompt to save and leaves the lot number in ValorDeRetorno for the caller.
Imports System.ComponentModel

Public Class frmRegOtrosEgresos
  ''' <summary>
  ''' Set by the shared change handler and by provider validation. It is cleared after every save,
  ''' load, cancel or new record, so that only real user edits trigger the save prompts.
  ''' </summary>
  Private blnHayCambiosPedientesDeGrabar As Boolean
  Private objSql As New clsConexionABaseDeDatos
  ''' <summary>
  ''' Last lot loaded successfully; it is put back in the lot box when a typed lot is not found.
  ''' </summary>
  Private strUltEgresoEncontrado As String
  ''' <summary>
  ''' Last valid provider ID; it is restored into the provider box when a typed ID is not found.
  ''' </summary>
  Private strUltimoProveedorEncontrado As String
  Private strUltimoOtroEgresoEncontrado As String
  Private blnEsNumero As Boolean
  Private blnEsComaSencilla As Boolean
  Private strValorDeRetorno As String
  ''' <summary>
  ''' Starts True and is cleared only by the constructor's permission check.
  ''' </summary>
  Private blnpermiso As Boolean = True
  ''' <summary>
  ''' Written by the provider box's KeyDown handler and read by its KeyPress handler, which runs
  ''' after KeyDown for the same key.
  ''' </summary>
  Private blnEsCaracterPermitido As Boolean

  ''' <summary>
  ''' Filled on closing with the lot box text, so a caller reading it after the form closes gets the
  ''' lot last shown, or an empty string.
  ''' </summary>
  Property ValorDeRetorno() As String
    Get
      Return strValorDeRetorno
    End Get
    Set(ByVal strNewValue As String)
      strValorDeRetorno = strNewValue
    End Set

  End Property

  Public Sub New()

    InitializeComponent()
    ' The permission is checked once, at construction. The constructor does not stop the form from
    ' being shown; the result is only exposed through blnTienePermiso.
    If Not modUsuarios.UsuarioTieneAccesoA(modDatosDeSesion.strUsuarioDeSesion, "705") Then
      blnpermiso = False
    End If
  End Sub

  Public Function blnTienePermiso() As Boolean
    Return blnpermiso
  End Function

  Private Function DatosValidosDeOtrosEgresos() As Boolean

    ' Or evaluates both sides. A concept of only spaces trims to empty, so it fails just like a
    ' blank concept or a zero amount.
    If (Trim(txtConcepto.Text) = "") Or (numImporte.Value = 0) Then
      MsgBox("Datos incompletos, revisar", MsgBoxStyle.Exclamation, "Aviso")
      DatosValidosDeOtrosEgresos = False
    Else
      DatosValidosDeOtrosEgresos = True
    End If

  End Function

  ''' <summary>
  ''' Callers run DatosValidosDeOtrosEgresos first; this method saves whatever the fields hold.
  ''' </summary>
  Private Sub GuardarCambios()
    Dim bufOtroEgreso As ClsOtrosEgresos
    bufOtroEgreso = LlenarBufferConValoresDeCampos()
    ' A lot that ExisteOtrosEgresos finds is updated in place. Anything else, including the empty
    ' box after Nuevo, is inserted as a new record.
    If modOtrosEgresos.ExisteOtrosEgresos(txtLoteOtrosEg.Text) Then
      ActualizarOtrosEgresos(bufOtroEgreso)
      MsgBox("Los datos han sido guardados", MsgBoxStyle.Information, "Mensaje")
      blnHayCambiosPedientesDeGrabar = False
      HabilitarBarraDeHerramientasPara("En Captura")
    Else
      ' The new ID is taken just before the insert. Writing it back to the lot box at the next
      ' steps makes later saves take the update branch and gives Register a lot to work on.
      bufOtroEgreso.EgresoID = SigNumDeOtrosEgresos()
      AgregarOtrosEgresos(bufOtroEgreso)
      txtLoteOtrosEg.Text = bufOtroEgreso.EgresoID
      MsgBox("Los datos han sido guardados", MsgBoxStyle.Information, "Mensaje")
      blnHayCambiosPedientesDeGrabar = False
      HabilitarBarraDeHerramientasPara("En Captura")
    End If
  End Sub

  Private Sub frmRegOtrosEgresos_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    strUltEgresoEncontrado = ""
    txtLoteOtrosEg.Focus()
    cboStatus.Text = "En Captura"
    cboFormaEgreso.Text = "Efectivo"
    ' Clearing the flag last discards any change events raised by the default values set above.
    blnHayCambiosPedientesDeGrabar = False

  End Sub

  Private Sub frmRegOtrosEgresos_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing

    If (Trim(txtLoteOtrosEg.Text) <> "") And (Trim(cboStatus.Text) = "En Captura") Then
      ' First prompt: a lot still in capture status is not registered yet. Answering anything but
      ' Yes cancels the close.
      If MsgBox("El Egreso aún no ha sido registrado, ¿desea cerrar la pantalla?", vbQuestion + vbYesNo, "Mensaje") <> MsgBoxResult.Yes Then
        e.Cancel = True
        Exit Sub
      End If
    End If

    If blnHayCambiosPedientesDeGrabar Then
      If MsgBox("¿Desea guardar los cambios pendientes?", vbQuestion + vbYesNo, "Mensaje") = vbYes Then
        ' If validation fails, its warning is shown and the form still closes without saving.
        If DatosValidosDeOtrosEgresos() Then GuardarCambios()
      End If
    End If

    ValorDeRetorno = txtLoteOtrosEg.Text

  End Sub

  Private Sub cmdNuevo_Click(sender As Object, e As EventArgs) Handles cmdNuevo.Click

    If blnHayCambiosPedientesDeGrabar Then
      If MsgBox("¿Desea guardar los cambios pendientes?", vbQuestion + vbYesNo, "Mensaje") = vbYes Then
        ' Saying Yes with invalid data keeps the current record on screen. Saying No discards the
        ' edits.
        If DatosValidosDeOtrosEgresos() Then GuardarCambios() Else Exit Sub
      End If
    End If
    LimpiarPantalla()
    strUltEgresoEncontrado = ""
    cmdBorrar.Enabled = False
    ' Reset after LimpiarPantalla, because clearing the fields raises the change events that set
    ' the flag.
    blnHayCambiosPedientesDeGrabar = False
    HabilitarPantalla()
    HabilitarBarraDeHerramientasPara("Nuevo")

  End Sub

  Private Function LlenarBufferConValoresDeCampos() As ClsOtrosEgresos
    Dim bufOtroEgreso As New ClsOtrosEgresos

    With bufOtroEgreso
      .EgresoID = txtLoteOtrosEg.Text
      ' The date is parsed from the picker's display text with CDate, using the current culture.
      .Fecha = CDate(dtpFechaDeRegistro.Text)
      .Status = cboStatus.Text
      .ProveedorID = txtProveedorID.Text
      .Concepto = txtConcepto.Text
      .FormaPago = cboFormaEgreso.Text
      .Referencia = txtReferencia.Text
      .Observaciones = txtObservaciones.Text
      .Importe = numImporte.Value
    End With
    LlenarBufferConValoresDeCampos = bufOtroEgreso
  End Function

  ''' <summary>
  ''' An unrecognised situation string leaves every button as it was.
  ''' </summary>
  Private Sub HabilitarBarraDeHerramientasPara(strSituacion As String)

    If strSituacion = "Nuevo" Then
      cmdGuardar.Enabled = True
      cmdBorrar.Enabled = False
      cmdCancelar.Enabled = False
      cmdRegistrar.Enabled = False
    ElseIf strSituacion = "En Captura" Then
      cmdGuardar.Enabled = True
      cmdBorrar.Enabled = True
      cmdCancelar.Enabled = True
      cmdRegistrar.Enabled = True
    ElseIf strSituacion = "Registrado" Then
      cmdGuardar.Enabled = False
      cmdBorrar.Enabled = False
      cmdCancelar.Enabled = False
      cmdRegistrar.Enabled = False
    End If

  End Sub

  ''' <summary>
  ''' The date picker is not reset, so a new record keeps the last date shown.
  ''' </summary>
  Private Sub LimpiarPantalla()

    txtLoteOtrosEg.Text = ""
    txtProveedorID.Text = ""
    lblNombreDeProveedor.Text = ""
    txtConcepto.Text = ""
    cboFormaEgreso.Text = "Efectivo"
    txtReferencia.Text = ""
    txtObservaciones.Text = ""
    numImporte.Value = 0
    cboStatus.Text = "En Captura"

  End Sub

  Private Sub HabilitarPantalla()

    txtLoteOtrosEg.Enabled = True
    txtProveedorID.Enabled = True
    dtpFechaDeRegistro.Enabled = True
    txtConcepto.Enabled = True
    cboFormaEgreso.Enabled = True
    txtReferencia.Enabled = True
    txtObservaciones.Enabled = True
    numImporte.Enabled = True
    ' Status is never editable by hand; it changes only through the Register button.
    cboStatus.Enabled = False

  End Sub

  Private Sub DesHabilitarPantalla()

    ' The lot box stays enabled so another lot can still be looked up while the record is locked.
    txtLoteOtrosEg.Enabled = True
    txtProveedorID.Enabled = False
    dtpFechaDeRegistro.Enabled = False
    txtConcepto.Enabled = False
    cboFormaEgreso.Enabled = False
    txtReferencia.Enabled = False
    txtObservaciones.Enabled = False
    numImporte.Enabled = False
    cboStatus.Enabled = False

  End Sub

  ''' <summary>
  ''' Assigning these values raises the change events, so callers reset the pending flag afterwards.
  ''' The provider name is looked up again from the stored provider ID.
  ''' </summary>
  Private Sub MostrarDatosDeEgreso(buferOtroEgreso As ClsOtrosEgresos)
    With buferOtroEgreso
      'Utilizando el buffer, mostramos los datos en los controles de la pantalla
      txtLoteOtrosEg.Text = .EgresoID
      dtpFechaDeRegistro.Value = .Fecha
      txtProveedorID.Text = .ProveedorID
      txtConcepto.Text = .Concepto
      cboFormaEgreso.Text = .FormaPago
      txtReferencia.Text = .Referencia
      txtObservaciones.Text = .Observaciones
      lblNombreDeProveedor.Text = modProveedores.ObtenerNombreProveedor(.ProveedorID)
      numImporte.Value = .Importe
      cboStatus.Text = .Status
    End With
  End Sub

  Private Sub cmdPVLoteOtrosEg_Click(sender As Object, e As EventArgs) Handles cmdPVLoteOtrosEg.Click

    Dim frmLista As New frmListaDePV
    ' Newest lots are listed first because of the descending order on the ID.
    frmLista.ConsultaDeSeleccion = "Select OtroEgresoID, Fecha, Concepto, Importe, Status from OtrosEgresos ORder by OtroEgresoID Desc"
    frmLista.AnchoColumna1 = 100
    frmLista.AnchoColumna2 = 100
    frmLista.AnchoColumna3 = 300
    frmLista.AnchoColumna4 = 100
    frmLista.NombreDeConsulta = "Otros Egresos"
    frmLista.ShowDialog()
    ' Only a selection made in the picker is loaded. Cancelling leaves the screen as it was.
    If frmLista.AccionSeleccionada = "Seleccionar" Then
      txtLoteOtrosEg.Text = frmLista.ValorDeRetorno
      ' Setting Text does not raise Validated, so it is called here to load the chosen lot.
      txtLoteOtrosEg_Validated(sender, e)
    End If

  End Sub

  Private Sub txtLoteOtrosEg_Validated(sender As Object, e As EventArgs) Handles txtLoteOtrosEg.Validated

    Dim bufOtroEgreso As ClsOtrosEgresos
    If Trim(txtLoteOtrosEg.Text) = "" Then
      LimpiarPantalla()
    ElseIf modOtrosEgresos.ExisteOtrosEgresos(txtLoteOtrosEg.Text) Then
      bufOtroEgreso = modOtrosEgresos.ObtenerDatosDeOtrosEgresos(txtLoteOtrosEg.Text)
      MostrarDatosDeEgreso(bufOtroEgreso)
      strUltEgresoEncontrado = txtLoteOtrosEg.Text
      cmdBorrar.Enabled = True
      blnHayCambiosPedientesDeGrabar = False
      ' Only a record still in capture status stays editable. Any other stored status locks the
      ' fields and disables Save, Delete, Cancel and Register.
      If bufOtroEgreso.Status = "En Captura" Then
        HabilitarPantalla()
        HabilitarBarraDeHerramientasPara("En Captura")
      Else
        DesHabilitarPantalla()
        HabilitarBarraDeHerramientasPara("Registrado")
      End If

    Else
      MsgBox("Anticipo no existe", MsgBoxStyle.Exclamation, "Aviso")
      ' Clearing, focusing and then restoring the last found lot puts the box back to that lot,
      ' for example "15" after a missing "99" was typed. The other fields are not reloaded.
      txtLoteOtrosEg.Text = ""
      txtLoteOtrosEg.Focus()
      txtLoteOtrosEg.Text = strUltEgresoEncontrado
    End If
  End Sub

  Private Sub cmdPVProveedores_Click(sender As Object, e As EventArgs) Handles cmdPVProveedores.Click
    ' Presenta la Lista de Proveedores
    Dim frmLista As New frmListaDePV
    ' Prepara la consulta que presentará la ventana de Lista
    frmLista.ConsultaDeSeleccion = "Select  ProveedorID, Nombre from Proveedores Order by ProveedorID"
    ' Prepara el nombre con el que se identificará la consulta en la lista
    frmLista.NombreDeConsulta = "Proveedores"
    ' Presenta el grid de selección
    frmLista.ShowDialog()
    ' Si el usuario eligió alguno de los presentados
    If (frmLista.AccionSeleccionada = "Seleccionar") Then
      ' Coloca el ID del Proveedor seleccionado
      txtProveedorID.Text = frmLista.ValorDeRetorno
      ' Forza el evento de validación para que coloque el nombre 
      txtProveedorID_Validated(sender, e)
    End If
  End Sub

  Private Sub txtProveedorID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtProveedorID.KeyPress
    If Not blnEsCaracterPermitido Then
      e.Handled = True
    End If
  End Sub

  ''' <summary>
  ''' A key is allowed only if one of the three Caracter checks accepts it. Otherwise KeyPress marks
  ''' it handled, so it never reaches the box.
  ''' </summary>
  Private Sub txtProveedorID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtProveedorID.KeyDown
    blnEsCaracterPermitido = True
    If (Not CaracterEsNumero(sender, e)) And (Not CaracterEsLetra(sender, e)) And (Not CaracterEsBackSpace(sender, e)) Then
      blnEsCaracterPermitido = False
    End If
  End Sub

  Private Sub cmdGuardar_Click(sender As Object, e As EventArgs) Handles cmdGuardar.Click
    If DatosValidosDeOtrosEgresos() Then GuardarCambios()
  End Sub

  ''' <summary>
  ''' One handler covers all editable fields except the provider, whose change is flagged in its own
  ''' Validated handler.
  ''' </summary>
  Private Sub CamposEditados_Changed(sender As Object, e As EventArgs) Handles txtConcepto.TextChanged, numImporte.ValueChanged,
    txtReferencia.TextChanged, txtObservaciones.TextChanged, cboFormaEgreso.SelectedIndexChanged, dtpFechaDeRegistro.ValueChanged
    blnHayCambiosPedientesDeGrabar = True
  End Sub

  Private Sub txtProveedorID_Validated(sender As Object, e As EventArgs) Handles txtProveedorID.Validated
    Dim bufProveedor As clsProveedor
    If Trim(txtProveedorID.Text) = "" Then
      strUltimoProveedorEncontrado = ""
      lblNombreDeProveedor.Text = ""
    ElseIf ExisteProveedor(txtProveedorID.Text) Then
      bufProveedor = ObtenerDatosDeProveedor(txtProveedorID.Text)
      lblNombreDeProveedor.Text = bufProveedor.Nombre
      ' This runs on every successful validation, even if the same provider is validated again.
      blnHayCambiosPedientesDeGrabar = True
      strUltimoProveedorEncontrado = txtProveedorID.Text
    Else
      MsgBox("Proveedor no existe", MsgBoxStyle.Exclamation, "Aviso")
      txtProveedorID.Text = ""
      txtProveedorID.Focus()
      txtProveedorID.Text = strUltimoProveedorEncontrado
    End If
  End Sub

  Private Sub cmdRegistrar_Click(sender As Object, e As EventArgs) Handles cmdRegistrar.Click
    If DatosValidosDeOtrosEgresos() Then
      ' Save runs only if there are pending changes. A new record always has them, because a
      ' concept and a non-zero amount had to be entered.
      If blnHayCambiosPedientesDeGrabar Then GuardarCambios()
      RegistrarOtrosEgresos(txtLoteOtrosEg.Text)
      ' Reloading shows the status written by the registration. If that status is no longer
      ' capture, the reload also locks the fields.
      txtLoteOtrosEg_Validated(sender, e)
      MessageBox.Show("El Egreso ha sido registrado.", "Mensaje - Sistema", MessageBoxButtons.OK, MessageBoxIcon.Information)
      HabilitarBarraDeHerramientasPara("Registrado")
    End If
  End Sub

  Private Sub txtLoteOtrosEg_KeyDown(sender As Object, e As KeyEventArgs) Handles txtLoteOtrosEg.KeyDown
    ' F3 in the lot box opens the same lot picker as the list button.
    If e.KeyCode = Keys.F3 Then
      cmdPVLoteOtrosEg_Click(sender, e)
    End If
  End Sub

  Private Sub cboFormaEgreso_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFormaEgreso.SelectedIndexChanged
    ' Cash payments need no reference, so the reference is cleared and hidden. This handler shares
    ' its event with CamposEditados_Changed.
    If cboFormaEgreso.Text = "Efectivo" Then
      txtReferencia.Text = ""
      lblReferencia.Visible = False
      txtReferencia.Visible = False
    Else
      lblReferencia.Visible = True
      txtReferencia.Visible = True
    End If
  End Sub

  Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click

    Dim bufOtroEgreso As ClsOtrosEgresos
    If Trim(txtLoteOtrosEg.Text) = "" Then
      LimpiarPantalla()
      blnHayCambiosPedientesDeGrabar = False
    ElseIf ExisteOtrosEgresos(txtLoteOtrosEg.Text) Then
      bufOtroEgreso = ObtenerDatosDeOtrosEgresos(txtLoteOtrosEg.Text)
      MostrarDatosDeEgreso(bufOtroEgreso)
      strUltimoOtroEgresoEncontrado = txtLoteOtrosEg.Text
      cmdBorrar.Enabled = True
      blnHayCambiosPedientesDeGrabar = False
    Else
      ' A lot that is not found simply clears the screen.
      LimpiarPantalla()
    End If
    txtLoteOtrosEg.Focus()
  End Sub
End Class
