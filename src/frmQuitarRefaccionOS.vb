' Collects a quantity, a warehouse and a location in a modal dialog, and reports through
' strResultado whether the user accepted or cancelled; the caller reads the entered values from
' the controls. Warehouse and location codes can be typed or picked from frmListaDePV lookup
' lists. A typed warehouse is checked with modAlmacen.ExisteAlmacen, and its name is then read
' from the Almacenes table. The blnCerrarPantalla flag links the buttons to the Closing handler,
' so the form closes only after Aceptar passes its checks or Cancelar is pressed. The filtered
' text boxes share blnEsCaracterPermitido, which KeyDown sets and the KeyPress from the same
' keystroke reads.
Imports CarServiceManager.clsConexionABaseDeDatos

Public Class frmQuitarRefaccionOS
    Dim blnHayCambiosPedientesDeGrabar As Boolean
    Dim objSql As New clsConexionABaseDeDatos
    ''' <summary>
    ''' Holds the last warehouse code that passed validation. It is used to restore the box after a
    ''' bad entry and to detect a warehouse change, which makes the chosen location stale.
    ''' </summary>
    Dim strUltAlmacenEncontrado As String
    Dim strUltLocalizacionEncontrada As String
    ''' <summary>
    ''' Closing is cancelled while this is False, and it starts False, so the window's close box
    ''' does nothing until a button sets it.
    ''' </summary>
    Dim blnCerrarPantalla As Boolean
    ''' <summary>
    ''' KeyDown decides whether the key is allowed, and the following KeyPress sets Handled to drop
    ''' the character.
    ''' </summary>
    Dim blnEsCaracterPermitido As Boolean
    ''' <summary>
    ''' Set to "Aceptar" or "Cancelar" just before the form closes; until then it stays Nothing.
    ''' </summary>
    Public strResultado As String

    Private Sub frmQuitarRefaccionOS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The caller fills in the part's warehouse, so a change away from it clears the location too.
        strUltAlmacenEncontrado = Trim(txtAlmacen.Text)
    End Sub

    Private Sub cmdPVAlmacenes_Click(sender As Object, e As EventArgs) Handles cmdPVAlmacenes.Click
        Dim frm As New frmListaDePV

        frm.ConsultaDeSeleccion = "Select  AlmacenID, Nombre from Almacenes Order by AlmacenID"
        frm.NombreDeConsulta = "Almacenes"

        frm.ShowDialog()

        ' An empty return value means the list closed without a selection, so the fields are left
        ' as they were.
        If Trim(frm.ValorDeRetorno) <> "" Then
            txtAlmacen.Text = frm.ValorDeRetorno
            lblNombreAlmacen.Text = frm.SegundoValorDeRetorno
            ' Validation is called directly because setting Text from code does not raise
            ' Validated; this records the new warehouse and clears any stale location.
            txtAlmacen_Validated(sender, e)
        End If

    End Sub

    Private Sub txtAlmacen_Validated(sender As Object, e As EventArgs) Handles txtAlmacen.Validated
        ' An empty warehouse also clears the location, because locations are listed per warehouse.
        If Trim(txtAlmacen.Text) = "" Then
            Me.lblNombreAlmacen.Text = ""
            Me.txtLocalizacion.Text = ""
            Me.lblNombreLocalizacion.Text = ""

        Else
            If modAlmacen.ExisteAlmacen(txtAlmacen.Text) Then
                ' For example, if AL1 was accepted and AL2 is now entered, the location chosen
                ' under AL1 is cleared; re-entering AL1 keeps it. The empty test skips clearing
                ' when no warehouse has been accepted yet.
                If strUltAlmacenEncontrado <> "" AndAlso strUltAlmacenEncontrado <> Trim(txtAlmacen.Text) Then
                    Me.txtLocalizacion.Text = ""
                    Me.lblNombreLocalizacion.Text = ""
                End If
                strUltAlmacenEncontrado = Trim(txtAlmacen.Text)
                If objSql.ConectarBD Then
                    ' The code is trimmed and its backslashes and single quotes are doubled before
                    ' it goes into the literal. ConsultarUnDato reads the column aliased Dato. If
                    ' ConectarBD fails, the label keeps its previous text.
                    Me.lblNombreAlmacen.Text = objSql.ConsultarUnDato("Select Nombre as Dato From Almacenes Where AlmacenID = '" & Replace(Replace(Trim(strUltAlmacenEncontrado), "\", "\\"), "'", "''") & "'")
                    objSql.CerrarBD()
                End If
                blnHayCambiosPedientesDeGrabar = True
            Else
                MsgBox("Almacen no existe", vbExclamation, "Aviso")
                ' Restores the last accepted code, which is empty if there is none, and returns
                ' focus so the user can correct it.
                txtAlmacen.Text = strUltAlmacenEncontrado
                txtAlmacen.Focus()
            End If
        End If
    End Sub

    Private Sub cmdPVLocalizaciones_Click(sender As Object, e As EventArgs) Handles cmdPVLocalizaciones.Click
        Dim frm As New frmListaDePV

        ' Lists only the locations of the warehouse now in the box, using the same escaping as the
        ' name lookup.
        frm.ConsultaDeSeleccion = "Select LocalizacionID , Descripcion From localizaciones Where AlmacenID = '" & Replace(Replace(Trim(txtAlmacen.Text), "\", "\\"), "'", "''") & "' Order by LocalizacionID"
        frm.NombreDeConsulta = "Localizaciones de Almacen"
        frm.ShowDialog()

        If Trim(frm.ValorDeRetorno) <> "" Then
            txtLocalizacion.Text = frm.ValorDeRetorno
            lblNombreLocalizacion.Text = frm.SegundoValorDeRetorno
        End If
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        ' Or evaluates all three tests; a zero quantity or either empty code rejects the entry and
        ' keeps the dialog open.
        If Me.numCantidadARegresar.Value = 0 Or Me.txtAlmacen.Text = "" Or Me.txtLocalizacion.Text = "" Then
            MsgBox("Información incompleta, revisar", vbExclamation)
            blnCerrarPantalla = False
            Exit Sub
        End If

        ' For example, with 3 assigned, 4 is rejected and 3 is accepted.
        If Me.numCantidadARegresar.Value > Me.numCantAsignada.Value Then
            MsgBox("La cantidad a retirar no puede ser mayor a la cantidad asginada, revisar", vbExclamation)
            blnCerrarPantalla = False
            Exit Sub
        End If
        ' This must be set before Close, because Close raises Closing, which reads the flag at
        ' that moment.
        blnCerrarPantalla = True
        strResultado = "Aceptar"
        Me.Close()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        strResultado = "Cancelar"
        blnCerrarPantalla = True
        Me.Close()
    End Sub

    Private Sub frmQuitarRefaccionOS_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If blnCerrarPantalla = False Then
            ' Cancelling the event keeps the dialog open.
            e.Cancel = True
        End If

    End Sub


#Region "Capturas"

    Private Sub txtReferencia_KeyDown(sender As Object, e As KeyEventArgs) Handles txtReferencia.KeyDown
        blnEsCaracterPermitido = True

        ' Comparing with Not True tests each result for False, so the key is rejected only when it
        ' is not a digit, not a letter and not backspace.
        If CaracterEsNumero(sender, e) = Not True And CaracterEsLetra(sender, e) = Not True And CaracterEsBackSpace(sender, e) = Not True Then
            blnEsCaracterPermitido = False
        End If

    End Sub

    Private Sub txtReferencia_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtReferencia.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtDescripDeSalida_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDescripDeSalida.KeyDown
        blnEsCaracterPermitido = True

        ' Only the single quote is blocked in the description; every other key passes.
        If CaracterEsComillaSencilla(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub txtDescripDeSalida_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescripDeSalida.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtArticuloID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtArticuloID.KeyDown
        blnEsCaracterPermitido = True

        If CaracterEsNumero(sender, e) = Not True And CaracterEsLetra(sender, e) = Not True And CaracterEsBackSpace(sender, e) = Not True Then
            blnEsCaracterPermitido = False
        End If

    End Sub

    Private Sub txtArticuloID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtArticuloID.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtAlmacen_KeyDown(sender As Object, e As KeyEventArgs) Handles txtAlmacen.KeyDown
        blnEsCaracterPermitido = True

        If CaracterEsNumero(sender, e) = Not True And CaracterEsLetra(sender, e) = Not True And CaracterEsBackSpace(sender, e) = Not True Then
            blnEsCaracterPermitido = False
        End If

    End Sub

    Private Sub txtAlmacen_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAlmacen.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtLocalizacion_KeyDown(sender As Object, e As KeyEventArgs) Handles txtLocalizacion.KeyDown
        blnEsCaracterPermitido = True

        If CaracterEsNumero(sender, e) = Not True And CaracterEsLetra(sender, e) = Not True And CaracterEsBackSpace(sender, e) = Not True Then
            blnEsCaracterPermitido = False
        End If

    End Sub

    Private Sub txtLocalizacion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtLocalizacion.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

#End Region

    Private Sub numCantidadARegresar_ValueChanged(sender As Object, e As EventArgs) Handles numCantidadARegresar.ValueChanged

    End Sub

    Private Sub numCantidadARegresar_GotFocus(sender As Object, e As EventArgs) Handles numCantidadARegresar.GotFocus
        ' Selecting all the text on focus lets a typed number replace the current value instead of
        ' being added to it.
        Me.numCantidadARegresar.Select(0, Me.numCantidadARegresar.Text.Length())
    End Sub
End Class
