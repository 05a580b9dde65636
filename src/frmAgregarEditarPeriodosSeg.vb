' Edits one row of PeriodosDeSeguimiento: an ID, a description and a number of days. Leaving the
' ID field loads that row's stored description and days, and Accept copies the fields into a
' buffer, validates it, then updates the row or adds a new one. The shared flag blnCerrarPantalla
' decides whether the Closing handler lets the form close. Each KeyDown handler sets
' blnEsCaracterPermitido, and the KeyPress for the same key reads it to swallow rejected keys.
Imports System.ComponentModel
Public Class frmAgregarEditarPeriodosSeg

    Dim objSql As New clsConexionABaseDeDatos

    Dim blnHayCambiosPedientesDeGrabar As Boolean
    Public strPeriodoSeleccionado As String
    Public strDescripcionSeleccionada As String

    Dim blnEsComaSencilla As Boolean
    Dim blnCerrarPantalla As Boolean

    ''' <summary>
    ''' Starts True and is cleared in the constructor when the session user lacks access "601";
    ''' callers read it through blnTienePermiso.
    ''' </summary>
    Dim blnpermiso As Boolean = True

    Dim blnEsCaracterPermitido As Boolean

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        If UsuarioTieneAccesoA(modDatosDeSesion.strUsuarioDeSesion, "601") = False Then
            blnpermiso = False
        End If
    End Sub
    Public Function blnTienePermiso() As Boolean
        Return blnpermiso
    End Function
    Private Sub GuardarCambios()
        Dim bufferPeriodoDeSeguimeinto As New bufPeriodosDeSeguimiento

        LlenarBufferConValoresDeCamposDePeriodo(bufferPeriodoDeSeguimeinto)

        If DatosValidosDePeriodo(bufferPeriodoDeSeguimeinto) = True Then
            ' Set before saving so the Close in cmdAceptar_Click goes through; on failed
            ' validation it stays False and the form stays open.
            blnCerrarPantalla = True
            If ExistePeriodoDeSeguimiento(txtPeriodoID.Text) = True Then
                ActualizarPeriodoDeSeguimiento(bufferPeriodoDeSeguimeinto)
            Else
                bufferPeriodoDeSeguimeinto.strPeriodoID = txtPeriodoID.Text
                AgregarPeriodoDeSeguimiento(bufferPeriodoDeSeguimeinto)
                ' Copies the ID held in the buffer after the add call back into the text box.
                txtPeriodoID.Text = bufferPeriodoDeSeguimeinto.strPeriodoID
            End If
            MsgBox("Los datos han sido guardados", MsgBoxStyle.Information, "Mensaje")
            blnHayCambiosPedientesDeGrabar = False
        Else
            blnCerrarPantalla = False
        End If

    End Sub
    Private Sub LlenarBufferConValoresDeCamposDePeriodo(ByRef buferPeriodoDeSeguimeinto As bufPeriodosDeSeguimiento)

        buferPeriodoDeSeguimeinto.strPeriodoID = txtPeriodoID.Text
        buferPeriodoDeSeguimeinto.strDescripcion = txtDescripcion.Text
        buferPeriodoDeSeguimeinto.intNumDias = numDiasEnPeriodo.Value

    End Sub
    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        GuardarCambios()
        ' Runs even when saving failed; the Closing handler then cancels it.
        Me.Close()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        blnCerrarPantalla = True
        Me.Close()
    End Sub

    Private Sub txtPeriodoID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPeriodoID.KeyDown
        ' KeyDown fires before KeyPress for the same key, so this flag decides the KeyPress
        ' outcome; only digits, letters and backspace pass.
        blnEsCaracterPermitido = True
        If CaracterEsNumero(sender, e) = False And CaracterEsLetra(sender, e) = False And CaracterEsBackSpace(sender, e) = False Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub txtPeriodoID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPeriodoID.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtDescripcion_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDescripcion.KeyDown
        blnEsCaracterPermitido = True
        ' Only a single quote is rejected in the description.
        If CaracterEsComillaSencilla(sender, e) = True Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub txtDescripcion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescripcion.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtPeriodoID_Validated(sender As Object, e As EventArgs) Handles txtPeriodoID.Validated
        If objSql.ConectarBD = True Then
            ' The ID is trimmed and backslashes and single quotes are doubled before it is placed
            ' inside the quoted SQL literals below.
            Dim strPeriodoIDSeguro As String = Trim(txtPeriodoID.Text).Replace("\", "\\").Replace("'", "''")
            txtDescripcion.Text = objSql.ConsultarUnDato("Select Descripcion as Dato From PeriodosDeSeguimiento Where PeriodoID = '" & strPeriodoIDSeguro & "'")
            numDiasEnPeriodo.Value = CDec(objSql.ConsultarUnDatoNumerico("Select NumDiasEnPeriodo as Dato From PeriodosDeSeguimiento Where PeriodoID = '" & strPeriodoIDSeguro & "'").ToString)
            objSql.CerrarBD()
        End If
    End Sub

    Private Sub frmAgregarEditarPeriodosSeg_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' The flag starts False, so every close attempt is cancelled until Cancel or a valid save
        ' sets it.
        If blnCerrarPantalla = False Then
            e.Cancel = True
        End If
    End Sub

    Private Sub numDiasEnPeriodo_GotFocus(sender As Object, e As EventArgs) Handles numDiasEnPeriodo.GotFocus
        ' Selecting the whole value on focus lets typing replace it.
        numDiasEnPeriodo.Select(0, numDiasEnPeriodo.Text.Length)
    End Sub
End Class
