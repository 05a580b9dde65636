''' <summary>
''' Windows Forms screen that captures an item category: a code, a description and a profit
''' percentage. Leaving the code box looks up the stored description and percentage in
''' CategoriasDeArticulos. Aceptar checks the length and the required fields, then updates an
''' existing category or inserts a new one, and closes the form. Each KeyDown handler sets a shared
''' flag that the following KeyPress reads to discard blocked characters. The Closing handler
''' cancels a close unless Cancelar or a save has set blnCerrarPantalla first.
''' </summary>
Public Class frmCapturaCategoriaArt


    Private objSql As New clsConexionABaseDeDatos
    Private blnHayCambiosPedientesDeGrabar As Boolean
    Public strCategoriaSeleccionada As String
    Public strDescripcionSeleccionada As String

    ''' <summary>
    ''' Written by each KeyDown handler and read by the matching KeyPress, which fires after it for
    ''' the same key.
    ''' </summary>
    Dim blnEsCaracterPermitido As Boolean
    ''' <summary>
    ''' Stays False until Cancelar or GuardarCambios sets it; while False, Closing cancels every
    ''' close, including the window's close box.
    ''' </summary>
    Dim blnCerrarPantalla As Boolean

    Private Function DatosValidosDeCategoria() As Boolean

        ' Text made only of spaces counts as empty, since "   " trims to "".
        If Trim(txtCategoriaID.Text) = "" _
                Or Trim(txtDescripcion.Text) = "" Then

            MsgBox("Datos incompletos, revisar", MsgBoxStyle.Exclamation, "Aviso")
            DatosValidosDeCategoria = False

        Else
            DatosValidosDeCategoria = True
        End If

    End Function
    Private Sub GuardarCambios()

        Dim objCat As clsCategoria
        objCat = LlenarBufferConValoresDeCamposDeCategoria()

        ' Set before saving so the Me.Close that cmdAceptar_Click calls afterwards is not
        ' cancelled.
        blnCerrarPantalla = True

        ' An existing code updates the row; a new one is inserted, and objCat.CategoriaID is then
        ' copied back into the text box.
        If ExisteCategoria(objCat.CategoriaID) = True Then
            ActualizarCategoria(objCat)
        Else
            AgregarCategoria(objCat)
            txtCategoriaID.Text = objCat.CategoriaID
        End If

        MsgBox("Los datos han sido guardados", MsgBoxStyle.Information, "Mensaje")
        blnHayCambiosPedientesDeGrabar = False


    End Sub
    Private Function LlenarBufferConValoresDeCamposDeCategoria() As clsCategoria

        Dim objCat As New clsCategoria

        With objCat
            .CategoriaID = txtCategoriaID.Text
            .Descripcion = txtDescripcion.Text
            .PorcentajeUT = numPctjeUtilidad.Value
        End With

        LlenarBufferConValoresDeCamposDeCategoria = objCat

    End Function
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click

        blnCerrarPantalla = True
        Me.Close()

    End Sub

    Private Sub txtCategoriaID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCategoriaID.KeyDown

        ' Digits, letters and backspace pass; any other key sets the flag False, so KeyPress
        ' discards the character.
        blnEsCaracterPermitido = True
        If CaracterEsNumero(sender, e) = False And
            CaracterEsLetra(sender, e) = False And
            CaracterEsBackSpace(sender, e) = False Then

            blnEsCaracterPermitido = False

        End If

    End Sub

    Private Sub txtCategoriaID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCategoriaID.KeyPress

        If blnEsCaracterPermitido = False Then e.Handled = True

    End Sub

    Private Sub txtDescripcion_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDescripcion.KeyDown

        blnEsCaracterPermitido = True
        ' A single quote sets the flag False; every other key is allowed through.
        If CaracterEsComillaSencilla(sender, e) = True Then

            blnEsCaracterPermitido = False

        End If

    End Sub

    Private Sub txtCategoriaID_Validated(sender As Object, e As EventArgs) Handles txtCategoriaID.Validated

        If objSql.ConectarBD = True Then

            ' The trimmed code has its backslashes and single quotes doubled before it goes into
            ' the SQL literal, so O'K\ becomes O''K\\.
            Dim strCategoria As String = Replace(Replace(Trim(txtCategoriaID.Text), "\", "\\"), "'", "''")

            txtDescripcion.Text = objSql.ConsultarUnDato("Select Descripcion as Dato From " _
                                                         & "CategoriasDeArticulos " _
                                                         & "Where CategoriaID = '" _
                                                         & strCategoria & "'")
            ' Val reads the leading number of the returned text; text without one gives 0.
            numPctjeUtilidad.Value = Val(objSql.ConsultarUnDato("Select PctjeUtilidad as Dato From " _
                                                                     & "CategoriasDeArticulos " _
                                                                     & "Where CategoriaID = '" _
                                                                     & strCategoria & "'").ToString())

            objSql.CerrarBD()

        End If

    End Sub

    Private Sub txtDescripcion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescripcion.KeyPress

        If blnEsCaracterPermitido = False Then e.Handled = True

    End Sub

    Private Sub numPctjeUtilidad_GotFocus(sender As Object, e As EventArgs) Handles numPctjeUtilidad.GotFocus

        ' Selects the whole shown value so typing replaces it.
        numPctjeUtilidad.Select(0, numPctjeUtilidad.Text.Length)

    End Sub

    Private Sub frmCapturaCategoriaArt_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        If blnCerrarPantalla = False Then e.Cancel = True

    End Sub


    Private Sub numPctjeUtilidad_Validated(sender As Object, e As EventArgs) Handles numPctjeUtilidad.Validated

        If numPctjeUtilidad.Value = 0 Then
            numPctjeUtilidad.Value = 0
            Exit Sub
        End If

    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        ' The untrimmed text is checked before the other validation, so a three-character code
        ' like "ABC" shows the message and nothing is saved.
        If Len(txtCategoriaID.Text) <> 4 Then
            MsgBox("La Categoria debe ser de 4 letras, revisar", MsgBoxStyle.Exclamation, "Aviso")
            Exit Sub
        End If

        ' If validation fails, the message is shown and the form stays open, because Close is
        ' never reached.
        If DatosValidosDeCategoria() = True Then
            GuardarCambios()
            Me.Close()
        End If

    End Sub

End Class
