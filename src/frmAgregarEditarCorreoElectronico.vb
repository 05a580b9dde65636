''' <summary>
''' A dialog that edits one email step of a follow-up sequence and saves it as a new or existing
''' sequence detail record. The caller passes the sequence, email and title data through the setters
''' before showing it, and Load copies them into the labels and the title box. Load also uses the
''' sequence type to choose which day-offset controls are shown. Accept builds a buffer from the
''' controls and fields, validates it, then updates or inserts the record. The Closing handler
''' cancels any close until Accept succeeds or Cancel is pressed, and afterwards the caller reads
''' getOpcion to learn whether data was saved.
''' </summary>
Public Class frmAgregarEditarCorreoElectronico
    Private strSecuenciaID, strCorreoID, strtituloDeSecuencia As String
    Private strTipoSecuencia As String
    Private strTituloCorreo As String
    Private intNumeroDias As Integer
    Private blnOpcion As Boolean
    Private bufcorreo As modSeguimientoClientes.bufferCorreos
    Private strCuerpoCorreo As String
    Private strAsuntoDeCorreo As String
    Private blnHayCambiosPedientesDeGrabar As Boolean
    ''' <summary>
    ''' Starts True and is cleared in the constructor when UsuarioTieneAccesoA denies the session
    ''' user code "605"; callers read it through blnTienePermiso.
    ''' </summary>
    Private blnpermiso As Boolean = True
    ''' <summary>
    ''' The Closing handler reads this flag. It must be True before Me.Close runs, or the close is
    ''' cancelled and the dialog stays open.
    ''' </summary>
    Private blnCerrarPantalla As Boolean
    ''' <summary>
    ''' Set during KeyDown and read in the KeyPress of the same keystroke, because only KeyPress can
    ''' drop the typed character.
    ''' </summary>
    Private blnEsCaracterPermitido As Boolean

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        If Not UsuarioTieneAccesoA(strUsuarioDeSesion, "605") Then
            blnpermiso = False
        End If

    End Sub

    Public Function blnTienePermiso() As Boolean
        Return blnpermiso
    End Function

    Public Sub setSecuencia(ByVal strParametro As String)
        strSecuenciaID = strParametro
    End Sub

    Public Sub setCorreoID(ByVal strParametro As String)
        strCorreoID = strParametro
    End Sub

    Public Sub setTipoSecuencia(ByVal strParametro As String)
        strTipoSecuencia = strParametro
    End Sub

    Public Function getSecuenciaID() As String
        Return strSecuenciaID
    End Function

    Public Function getCorreoID() As String
        Return strCorreoID
    End Function

    Public Sub SetTituloDeSecuencia(ByVal strParametro As String)
        strtituloDeSecuencia = strParametro
    End Sub

    Public Function getTipoSecuencia() As String
        Return strTipoSecuencia
    End Function

    Public Sub setTituloCorreo(ByVal strParametro As String)
        strTituloCorreo = strParametro
    End Sub

    ''' <summary>
    ''' Takes a String and converts it with CInt, so "7" gives 7, while non-numeric text throws
    ''' InvalidCastException.
    ''' </summary>
    Public Sub setNumeroDias(ByVal intParametro As String)
        intNumeroDias = CInt(intParametro)
    End Sub

    Public Function getTituloCorreo() As String
        Return strTituloCorreo
    End Function

    Public Function getNumeroDias() As Integer
        Return intNumeroDias
    End Function

    Public Function getOpcion() As Boolean
        Return blnOpcion
    End Function

    Public Sub setCuerpoCorreo(ByVal strParametro As String)
        strCuerpoCorreo = strParametro
    End Sub

    Public Function getCuerpoCorreo() As String
        Return strCuerpoCorreo
    End Function

    Public Sub setAsuntoCorreo(ByVal strParametro As String)
        strAsuntoDeCorreo = strParametro
    End Sub

    Public Function getAsuntoDeCorreo() As String
        Return strAsuntoDeCorreo
    End Function

    ''' <summary>
    ''' ByRef, so the caller's buffer is filled in place. The email ID comes from the label, which
    ''' is empty for a new email. Body and subject come from the fields set by the caller rather
    ''' than from controls, and strSetupID is always "CSM".
    ''' </summary>
    Private Sub LlenarBufferDeCorreos(ByRef bufcorreo As modSeguimientoClientes.bufferCorreos)
        bufcorreo.strCorreoID = lblCorreoID.Text
        bufcorreo.strSecuenciaID = strSecuenciaID
        bufcorreo.strTituloCorreo = txtTituloCorr.Text
        bufcorreo.intEnviarDiasAntesSigSer = CInt(numDiasAntesDeFecRef.Value)
        bufcorreo.intEnvDiasDespuesCierre = CStr(numDiasDespuesDeFecDeCierre.Value)
        bufcorreo.strCuerpoCorreo = strCuerpoCorreo
        bufcorreo.strAsuntoDeCorreo = strAsuntoDeCorreo
        bufcorreo.strSetupID = "CSM"
    End Sub

    Public Sub GuardarDatos()
        Dim buf As modSeguimientoClientes.bufferCorreos

        LlenarBufferDeCorreos(buf)

        ' On failed validation blnCerrarPantalla goes False, so the Close in cmdAceptar_Click is
        ' cancelled and the user can correct the data.
        If DatosValidosDeCorreo(buf) Then
            blnCerrarPantalla = True

            ' The label's email ID decides between updating an existing detail and inserting a new
            ' one.
            If ExisteSecuenciaDetalle(lblCorreoID.Text) Then
                ActualizarSecuenciaDetalle(buf)
                blnHayCambiosPedientesDeGrabar = False
            Else
                ' The new ID from SigNumCorreo replaces the label value the buffer was given. It
                ' is written back to the label so a later save in the same dialog updates this
                ' record instead of inserting it again.
                buf.strCorreoID = SigNumCorreo()
                AgregarSecuenciaDetalle(buf)
                lblCorreoID.Text = buf.strCorreoID
                blnHayCambiosPedientesDeGrabar = False
            End If
        Else
            blnCerrarPantalla = False
        End If
    End Sub

    Private Sub frmAgregarEditarCorreoElectronico_Load(sender As Object, e As EventArgs) Handles Me.Load
        lblTituloDeSecuencia.Text = strtituloDeSecuencia
        lblCorreoID.Text = strCorreoID
        lblSecuenciaID.Text = strSecuenciaID
        lblTipoSecuencia.Text = strTipoSecuencia
        txtTituloCorr.Text = strTituloCorreo
        ' An exact string match. Only this type shows the after-closing-date option; every other
        ' type offers only days before the reference date.
        If strTipoSecuencia = "Para Seguimiento de Ordenes de Servicio" Then
            radParaEnviar1.Visible = True
            numDiasDespuesDeFecDeCierre.Visible = True
            lblDiasDespuesDeFecDeCierre.Visible = True
            lblDiasAntesDeFecRef.Text = "días antes de fecha de Siguiente Servicio"
        Else
            radParaEnviar1.Visible = False
            numDiasDespuesDeFecDeCierre.Visible = False
            lblDiasDespuesDeFecDeCierre.Visible = False
            lblDiasAntesDeFecRef.Text = "días antes de Fecha de Referencia"
        End If
    End Sub

    ''' <summary>
    ''' blnOpcion becomes True only when the data was saved. Close is always called, but it is
    ''' cancelled when the data was invalid.
    ''' </summary>
    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        GuardarDatos()
        If blnCerrarPantalla Then
            blnOpcion = True
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets the close flag so Closing lets the form go, and leaves blnOpcion False so the caller
    ''' knows nothing was saved.
    ''' </summary>
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        blnOpcion = False
        blnCerrarPantalla = True
        Me.Close()
    End Sub

    Private Sub frmAgregarEditarCorreoElectronico_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
    End Sub

    ''' <summary>
    ''' Checking this option enables the after-closing counter and zeroes the before-reference
    ''' counter. This keeps only one offset nonzero in the buffer, for example after-close 5 and
    ''' before-reference 0.
    ''' </summary>
    Private Sub radParaEnviar1_CheckedChanged(sender As Object, e As EventArgs) Handles radParaEnviar1.CheckedChanged
        If radParaEnviar1.Checked Then
            numDiasDespuesDeFecDeCierre.Enabled = True
            lblDiasDespuesDeFecDeCierre.Enabled = True
            numDiasAntesDeFecRef.Enabled = False
            lblDiasAntesDeFecRef.Enabled = False
            numDiasAntesDeFecRef.Value = 0
        Else
            numDiasAntesDeFecRef.Enabled = True
            lblDiasAntesDeFecRef.Enabled = True
            numDiasDespuesDeFecDeCierre.Enabled = False
            lblDiasDespuesDeFecDeCierre.Enabled = False
            numDiasDespuesDeFecDeCierre.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Mirrors radParaEnviar1: checking it enables the before-reference counter and zeroes the
    ''' after-closing counter.
    ''' </summary>
    Private Sub radParaEnviar2_CheckedChanged(sender As Object, e As EventArgs) Handles radParaEnviar2.CheckedChanged
        If radParaEnviar2.Checked Then
            numDiasAntesDeFecRef.Enabled = True
            lblDiasAntesDeFecRef.Enabled = True
            numDiasDespuesDeFecDeCierre.Enabled = False
            lblDiasDespuesDeFecDeCierre.Enabled = False
            numDiasDespuesDeFecDeCierre.Value = 0
        Else
            numDiasDespuesDeFecDeCierre.Enabled = True
            lblDiasDespuesDeFecDeCierre.Enabled = True
            numDiasAntesDeFecRef.Enabled = False
            numDiasAntesDeFecRef.Enabled = False
            numDiasAntesDeFecRef.Value = 0
        End If

    End Sub

    Private Sub txtTituloCorr_TextChanged(sender As Object, e As EventArgs) Handles txtTituloCorr.TextChanged
    End Sub

    Private Sub txtTituloCorr_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTituloCorr.KeyDown
        blnEsCaracterPermitido = True
        ' When CaracterEsComillaSencilla reports the key, the following KeyPress is marked
        ' handled, so that character never reaches the title.
        If CaracterEsComillaSencilla(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub txtTituloCorr_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTituloCorr.KeyPress
        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If
    End Sub

    Private Sub numDiasDespuesDeFecDeCierre_GotFocus(sender As Object, e As EventArgs) Handles numDiasDespuesDeFecDeCierre.GotFocus
        ' Selects the whole text on focus so typing replaces the value instead of appending to it.
        numDiasDespuesDeFecDeCierre.Select(0, numDiasDespuesDeFecDeCierre.Text.Length)
    End Sub

    Private Sub numDiasAntesDeFecRef_ValueChanged(sender As Object, e As EventArgs) Handles numDiasAntesDeFecRef.ValueChanged
        ' Reselects the text after every value change so the next keystroke overwrites it.
        numDiasAntesDeFecRef.Select(0, numDiasAntesDeFecRef.Text.Length)
    End Sub

    Private Sub frmAgregarEditarCorreoElectronico_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Cancels any close attempt, including the window's own close button, until Accept saved
        ' valid data or Cancel was pressed.
        If Not blnCerrarPantalla Then
            e.Cancel = True
        End If
    End Sub

End Class
