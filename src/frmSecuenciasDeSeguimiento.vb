''' <summary>
''' Edits one tracking-sequence record: an ID typed or picked from a list is looked up and shown,
''' and saving either updates that record or inserts a new one under the next sequence number.
''' txtNoDeLote_Validated is the shared loader, reused by Load and the picker button. GuardarCambios
''' sets ValorDeRetorno for the caller and sets blnCerrarPantalla. The Closing handler cancels every
''' close unless that flag is True, so Aceptar closes only after a valid save, while the cancel
''' button always closes. The description box rejects the single quote through a KeyDown/KeyPress
''' pair.
''' </summary>
Public Class frmSecuenciasDeSeguimiento

  Dim blnHayCambiosPedientesDeGrabar As Boolean
  ''' <summary>
  ''' Last ID that loaded successfully; it is put back into the ID box when a typed ID does not
  ''' exist.
  ''' </summary>
  Dim strUltSecuenciaEncontrada As String
  Dim blnEsNumero As Boolean
  Dim blnEsComaSencilla As Boolean
  Dim strValorDeRetorno As String
  Dim strRegistroAConsultar As String
  ''' <summary>
  ''' Starts True and is cleared in the constructor when the session user fails the access check for
  ''' "604"; read through blnTienePermiso.
  ''' </summary>
  Dim blnpermiso As Boolean = True
  ''' <summary>
  ''' Every close is cancelled while this is False.
  ''' </summary>
  Dim blnCerrarPantalla As Boolean
  ''' <summary>
  ''' Set in KeyDown and read in the KeyPress that follows for the same key.
  ''' </summary>
  Dim blnEsCaracterPermitido As Boolean

  Public Property ValorDeRetorno() As String
    Get
      ValorDeRetorno = strValorDeRetorno
    End Get
    Set(ByVal Value As String)
      strValorDeRetorno = Value
    End Set
  End Property

  Public Property RegistroAConsultar() As String
    Get
      RegistroAConsultar = strRegistroAConsultar
    End Get
    Set(ByVal Value As String)
      strRegistroAConsultar = Value
    End Set
  End Property

  Sub New()

    ' Llamada necesaria para el Diseñador de Windows Forms.
    InitializeComponent()

    ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
    If UsuarioTieneAccesoA(strUsuarioDeSesion, "604") = False Then
      blnpermiso = False
    End If
  End Sub

  Function blnTienePermiso() As Boolean
    Return blnpermiso
  End Function

  Sub GuardarCambios()
    Dim bufSecuencia As bufferSecuencias

    ' The buffer's ID comes from the ID box, so an empty or unknown ID falls through to the insert
    ' branch below.
    LlenarBufferConValoresDeCampos(bufSecuencia)
    If DatosValidosSecuencia(bufSecuencia) = True Then
      If ExisteSecuencia(txtNoDeLote.Text) = True Then
        ActualizarSecuencias(bufSecuencia)
      Else
        ' A new record never keeps a typed ID; it gets the next number, which is then shown in the
        ' box.
        bufSecuencia.strSecuenciaID = SigNumSecuencia()
        AgregarSecuencia(bufSecuencia)
        txtNoDeLote.Text = bufSecuencia.strSecuenciaID
      End If
      blnHayCambiosPedientesDeGrabar = False
      blnCerrarPantalla = True
    Else
      ' Invalid data leaves this False, so a following Close is cancelled and the form stays open
      ' for correction.
      blnCerrarPantalla = False
    End If

    ' Set whether or not the save succeeded.
    ValorDeRetorno = txtNoDeLote.Text
  End Sub

  Private Sub LlenarBufferConValoresDeCampos(ByRef bufSecuencias As bufferSecuencias)
    bufSecuencias.strSecuenciaID = txtNoDeLote.Text
    bufSecuencias.strDescripcion = txtDescripcion.Text
    ' Combo index 0 maps to "OR" and any other index to "CL"; the status combo maps 0 to "AC" and
    ' anything else to "NA". MostrarDatosDeSecuencia applies the reverse mapping.
    If Me.cboTipoDeSecuencia.SelectedIndex = 0 Then
      bufSecuencias.strTipoSecuencia = "OR"
    Else
      bufSecuencias.strTipoSecuencia = "CL"
    End If
    bufSecuencias.strSetupID = "CSM"
    If cboStatus.SelectedIndex = 0 Then
      bufSecuencias.strStatus = "AC"
    Else
      bufSecuencias.strStatus = "NA"
    End If
  End Sub

  Sub LimpiarPantalla()
    txtNoDeLote.Text = ""
    txtDescripcion.Text = ""
    cboStatus.SelectedIndex = 0
    cboTipoDeSecuencia.SelectedIndex = 0
    Me.txtDescripcion.Focus()
  End Sub

  Private Sub MostrarDatosDeSecuencia(ByVal bufSecuencia As bufferSecuencias)
    txtNoDeLote.Text = bufSecuencia.strSecuenciaID
    txtDescripcion.Text = bufSecuencia.strDescripcion
    ' Any type other than "OR", not only "CL", selects index 1; status works the same way with
    ' "AC".
    If bufSecuencia.strTipoSecuencia = "OR" Then
      cboTipoDeSecuencia.SelectedIndex = 0
    Else
      cboTipoDeSecuencia.SelectedIndex = 1
    End If
    If bufSecuencia.strStatus = "AC" Then
      cboStatus.SelectedIndex = 0
    Else
      cboStatus.SelectedIndex = 1
    End If
  End Sub

  Private Sub frmSecuenciasDeSeguimiento_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    cboStatus.Text = "Activa"
    Me.cboTipoDeSecuencia.SelectedIndex = 0
    Me.blnHayCambiosPedientesDeGrabar = False
    Me.strUltSecuenciaEncontrada = ""
    ' When the caller preset an ID, the Validated handler is called directly to load it as if the
    ' user had typed it.
    If Me.RegistroAConsultar <> "" Then
      Me.txtNoDeLote.Text = Me.RegistroAConsultar
      txtNoDeLote_Validated(sender, e)
    End If
    txtNoDeLote.Focus()
  End Sub

  Private Sub frmSecuenciasDeSeguimiento_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    ' Saving here can set blnCerrarPantalla, which the Closing handler checks.
    If blnHayCambiosPedientesDeGrabar Then
      If MsgBox("¿Desea guardar los cambios pendientes?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Mensaje") = MsgBoxResult.Yes Then
        GuardarCambios()
      End If
      ValorDeRetorno = txtNoDeLote.Text
    End If
  End Sub

  Private Sub txtNoDeLote_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNoDeLote.Validated
    Dim bufSecuencia As bufferSecuencias

    If Trim(txtNoDeLote.Text) = "" Then
      LimpiarPantalla()
    Else
      If ExisteSecuencia(txtNoDeLote.Text) Then
        bufSecuencia = ObtenerDatosdeSecuencia(txtNoDeLote.Text)
        MostrarDatosDeSecuencia(bufSecuencia)
        Me.strUltSecuenciaEncontrada = txtNoDeLote.Text
        Me.blnHayCambiosPedientesDeGrabar = False
      Else
        MsgBox("Secuencia no existe", MsgBoxStyle.Exclamation, "Aviso")
        ' The box is emptied and focused before the last found ID is restored, so the user returns
        ' to the field showing the previous valid record.
        Me.txtNoDeLote.Text = ""
        txtNoDeLote.Focus()
        txtNoDeLote.Text = Me.strUltSecuenciaEncontrada
      End If
    End If
  End Sub

  Private Sub cmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Dim bufSecuencia As bufferSecuencias

    If blnHayCambiosPedientesDeGrabar Then
      If MsgBox("¿Desea guardar los cambios pendientes?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Mensaje") = MsgBoxResult.Yes Then
        LlenarBufferConValoresDeCampos(bufSecuencia)
        ' Validating first means invalid data aborts the reset and keeps the entered values,
        ' rather than clearing them after a failed save.
        If DatosValidosSecuencia(bufSecuencia) = True Then
          GuardarCambios()
        Else
          Exit Sub
        End If
      End If
    End If

    LimpiarPantalla()
    Me.strUltSecuenciaEncontrada = ""
    blnHayCambiosPedientesDeGrabar = False
  End Sub

  Private Sub cmdPVNoDeLote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Dim fPV As New frmListaDePV

    fPV.ConsultaDeSeleccion = "Select  SecuenciaID, Descripcion from secuenciasegclienteshdr"
    fPV.NombreDeConsulta = "SecuenciasCorreos"
    fPV.ShowDialog()
    ' The picker's return value goes into the ID box and then through the Validated handler; an
    ' empty selection clears the screen there.
    txtNoDeLote.Text = fPV.ValorDeRetorno
    ValorDeRetorno = fPV.ValorDeRetorno
    txtNoDeLote_Validated(sender, e)
  End Sub

  Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    If Trim(txtNoDeLote.Text) = "" Then
      LimpiarPantalla()
      blnHayCambiosPedientesDeGrabar = False
    Else
      ' Reloads the stored record, discarding edits; an ID that does not exist simply clears the
      ' form.
      If ExisteSecuencia(txtNoDeLote.Text) Then
        Dim bufCliente As bufferSecuencias
        bufCliente = ObtenerDatosdeSecuencia(txtNoDeLote.Text)
        MostrarDatosDeSecuencia(bufCliente)
        Me.strUltSecuenciaEncontrada = txtNoDeLote.Text
        blnHayCambiosPedientesDeGrabar = False
      Else
        LimpiarPantalla()
      End If
    End If
  End Sub

  Private Sub cmdBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    If MsgBox("El registro se eliminará permanentemente ¿desea continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Mensaje") = MsgBoxResult.Yes Then
      ' Deletes whatever ID is currently in the box.
      BorrarSecuencia(txtNoDeLote.Text)
      LimpiarPantalla()
      txtNoDeLote.Focus()
      blnHayCambiosPedientesDeGrabar = False
      strUltSecuenciaEncontrada = ""
    End If
  End Sub

  Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
    ' If GuardarCambios rejects the data, the Close below is cancelled by the Closing handler.
    GuardarCambios()
    Me.Close()
  End Sub

  Private Sub cmdCancelar_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
    ' Setting the flag first lets the Closing handler allow the close even without saving.
    blnCerrarPantalla = True
    Me.Close()
  End Sub

  Private Sub frmSecuenciasDeSeguimiento_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
    If blnCerrarPantalla = False Then
      e.Cancel = True
    End If
  End Sub

  Private Sub txtDescripcion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDescripcion.KeyDown
    blnEsCaracterPermitido = True
    ' Setting e.Handled in KeyPress is what stops the character from being inserted, so KeyDown
    ' only records the decision.
    If CaracterEsComillaSencilla(sender, e) Then
      blnEsCaracterPermitido = False
    End If
  End Sub

  Private Sub txtDescripcion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress
    If Not blnEsCaracterPermitido Then
      e.Handled = True
    End If
  End Sub

End Class
