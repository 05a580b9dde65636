Imports System.ComponentModel

Public Class frmCapturaManoDeObra

    Private objSql As New clsConexionABaseDeDatos
    Private blnHayCambiosPedientesDeGrabar As Boolean
    Public strCategoriaSeleccionada As String
    Public strDescripcionSeleccionada As String
    Private blnEsCaracterPermitido As Boolean
    Private blnCerrarPantalla As Boolean

    Public Function DatosValidosDeManoDeObra() As Boolean
        'Verificamos que la clave y descripcion no esten vacias
        If Trim(txtManoDeObraID.Text) = "" Or Trim(txtDescripcion.Text) = "" Then
            MsgBox("Datos incompletos, revisar", vbExclamation, "Aviso")
            Return False
        End If

        Return True
    End Function


    Private Sub GuardarCambios()

        'Llenamos un buffer con los valores de la mano de obra
        Dim objManoDeObra As clsManoDeObra = LlenarBufferConValoresDeCamposDeManoDeObra()

        'Verificamos si existe la mano de obra, para actualizarla
        If ExisteManoDeObra(txtManoDeObraID.Text) = True Then

            ActualizarManoDeObra(objManoDeObra)

            'De lo contrario la agregamos
        Else
            'Pasamos la clave de la Mano de Obra
            objManoDeObra.ID = txtManoDeObraID.Text

            'Ejecutamos el procedimiento que agrega 
            AgregarManoDeObra(objManoDeObra)

            'Actualizamos la clave de la mano de obra
            txtManoDeObraID.Text = objManoDeObra.ID
        End If

        'Confirmamos con un mensaje
        MsgBox("Los datos han sido guardados", vbInformation + vbOKOnly, "Mensaje")

        ' Cleared only after the save has finished.
        blnHayCambiosPedientesDeGrabar = False

    End Sub

    Private Function LlenarBufferConValoresDeCamposDeManoDeObra() As clsManoDeObra

        Dim objManoDeObra As New clsManoDeObra
        objManoDeObra.ID = txtManoDeObraID.Text
        objManoDeObra.Descripcion = txtDescripcion.Text
        ' Value lies between 0 and 999999999, with two decimals.
        objManoDeObra.Costo = numCosto.Value

        Return objManoDeObra
    End Function
    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If DatosValidosDeManoDeObra() Then
            GuardarCambios()
            ' The flag must be set before Close so the Closing handler lets the form go.
            blnCerrarPantalla = True
            Me.Close()
        End If

    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        blnCerrarPantalla = True
        Me.Close()
    End Sub

    Private Sub txtManoDeObraID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtManoDeObraID.KeyDown

        ' Reset on every key so that one rejected key does not block the ones after it.
        blnEsCaracterPermitido = True

        'Si no es un numero o letra y no es un backspace, entonces no es un carácter permitido
        If Not CaracterEsNumero(sender, e) And Not CaracterEsLetra(sender, e) And Not CaracterEsBackSpace(sender, e) Then
            'No permitimos que se escriba nada
            blnEsCaracterPermitido = False

        End If
    End Sub

    ''' <summary>
    ''' KeyDown runs before KeyPress for the same key, so this reads the verdict just set. The flag
    ''' is shared with the description box.
    ''' </summary>
    Private Sub txtManoDeObraID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtManoDeObraID.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtDescripcion_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDescripcion.KeyDown

        blnEsCaracterPermitido = True

        'En SQL los apostrofos sencillos llegan a tener problemas
        If CaracterEsComillaSencilla(sender, e) Then
            'No permitimos que se escriba nada
            blnEsCaracterPermitido = False

        End If
    End Sub

    Private Sub txtDescripcion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescripcion.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub numCosto_GotFocus(sender As Object, e As EventArgs) Handles numCosto.GotFocus

        'Seleccionamos el total del texto, de ésta forma al escribir se borra
        'de lo contrario se quedaan los valores anteriores y lo que se teclee se concatenará
        numCosto.Select(0, numCosto.Text.Length)
    End Sub


    ''' <summary>
    ''' Any close not started by the buttons is cancelled here, including the title-bar X and
    ''' Alt+F4. Aceptar's DialogResult would also close a modal dialog after failed validation, and
    ''' this keeps it open.
    ''' </summary>
    Private Sub frmCapturaManoDeObra_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing

        'En caso de que no se haya pinchado en Aceptar o Cancelar
        If blnCerrarPantalla = False Then
            'Cancelar que se cierre el formulario
            e.Cancel = True
        End If
    End Sub
End Class
