''' <summary>
''' A dialog for adding or editing a unit of measure, made of an ID and a description. Accept copies
''' both text boxes into a ClsUnidadDeMedida and validates them. It then calls
''' ActualizarUnidadDeMedida when ExisteUnidadDeMedida reports the ID, and AgregarUnidadDeMedida
''' otherwise. Key filtering is split: each KeyDown decides whether the key is allowed and stores
''' that in a shared flag, and the matching KeyPress discards the character when the flag is false.
''' The Closing handler cancels every close unless blnCerrarPantalla has been set to true.
''' </summary>
Public Class frmAgregarEditarUnidadDeMedida

    Private objSql As New clsConexionABaseDeDatos
    Private blnHayCambiosPedientesDeGrabar As Boolean
    Public strUnidadDeMedidaSeleccionada As String
    Public strDescripcionSeleccionada As String
    ''' <summary>
    ''' Shared by both text boxes. KeyDown writes it and KeyPress for the same key reads it, so the
    ''' two handlers must stay paired.
    ''' </summary>
    Private blnEsCaracterPermitido As Boolean
    ''' <summary>
    ''' The Closing handler reads this flag. It is set to true only after validation passes or by
    ''' Cancel.
    ''' </summary>
    Private blnCerrarPantalla As Boolean

    Friend Function DatosValidosDeUnidadDeMedida() As Boolean
        ' Trim makes an entry of only spaces count as empty.
        If Trim(txtUnidadDeMedidaID.Text) = "" Or Trim(txtDescripcion.Text) = "" Then
            MsgBox("Datos incompletos, revisar", MsgBoxStyle.Exclamation, "Aviso")
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub GuardarCambios()
        Dim ObjUnidadDeMedida As ClsUnidadDeMedida
        ' The buffer is filled before validation. When validation fails, the buffer is simply
        ' discarded.
        ObjUnidadDeMedida = LlenarBufferConValoresDeCamposDeUnidadDeMedida()
        If DatosValidosDeUnidadDeMedida() Then
            ' This is set before saving so that the Close call in cmdAceptar_Click is allowed
            ' through.
            blnCerrarPantalla = True

            Dim blnExisteUnidadDeMedida As Boolean
            blnExisteUnidadDeMedida = ExisteUnidadDeMedida(txtUnidadDeMedidaID.Text)
            If blnExisteUnidadDeMedida Then
                ActualizarUnidadDeMedida(ObjUnidadDeMedida)
                MsgBox("Los datos han sido guardados", MsgBoxStyle.Information, "Mensaje")
                blnHayCambiosPedientesDeGrabar = False
            Else
                ObjUnidadDeMedida.UnidadID = txtUnidadDeMedidaID.Text
                AgregarUnidadDeMedida(ObjUnidadDeMedida)
                ' Writes back whatever UnidadID holds after AgregarUnidadDeMedida, so any value
                ' that call assigns appears in the field.
                txtUnidadDeMedidaID.Text = ObjUnidadDeMedida.UnidadID
                MsgBox("Los datos han sido guardados", MsgBoxStyle.Information, "Mensaje")
                blnHayCambiosPedientesDeGrabar = False
            End If
        Else
            ' Keeps the form open after Accept's Close, so the user can correct the data.
            blnCerrarPantalla = False
        End If
    End Sub
    Private Function LlenarBufferConValoresDeCamposDeUnidadDeMedida() As ClsUnidadDeMedida
        Dim objUnidadDeMedida As New ClsUnidadDeMedida

        objUnidadDeMedida.UnidadID = txtUnidadDeMedidaID.Text
        objUnidadDeMedida.Descripcion = txtDescripcion.Text
        Return objUnidadDeMedida
    End Function

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        GuardarCambios()
        ' Close runs unconditionally. The Closing handler cancels it when validation failed.
        Close()
    End Sub
    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        blnCerrarPantalla = True
        Me.Close()
    End Sub

    Private Sub txtUnidadDeMedidaID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUnidadDeMedidaID.KeyDown
        blnEsCaracterPermitido = True
        ' Only digits, letters and backspace pass. The And operator evaluates all three checks.
        If Not CaracterEsNumero(sender, e) And _
          Not CaracterEsLetra(sender, e) And _
          Not CaracterEsBackSpace(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub
    Private Sub txtUnidadDeMedidaID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUnidadDeMedidaID.KeyPress
        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtDescripcion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDescripcion.KeyDown
        blnEsCaracterPermitido = True
        ' Blocks only the single quote. Every other key is allowed in the description.
        If CaracterEsComillaSencilla(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub
    Private Sub txtDescripcion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress
        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtUnidadDeMedidaID_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUnidadDeMedidaID.Validated
        If objSql.ConectarBD Then
            ' Doubles backslashes, then single quotes, before placing the trimmed ID in the SQL
            ' literal. The result replaces the description text whenever ConectarBD returns True.
            txtDescripcion.Text = objSql.ConsultarUnDato("Select Descripcion as Dato From UnidadesDeMedida Where UnidadDeMedidaID = '" & Replace(Replace(Trim(txtUnidadDeMedidaID.Text), "\", "\\"), "'", "''") & "'")
            objSql.CerrarBD()
        End If
    End Sub

    Private Sub frmAgregarEditarUnidadDeMedida_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If blnCerrarPantalla = False Then
            e.Cancel = True
        End If
    End Sub
End Class
