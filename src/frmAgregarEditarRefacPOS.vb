''' <summary>
''' Dialog that captures an article ID and a quantity, and reports which button closed it through
''' strResultado. Typing or picking an ID from the F3 list runs the validation handler. That handler
''' looks up the article, fills the description and unit of measure, and reads the unit's name from
''' the database. Closing is cancelled unless blnCerrarPantalla is True, and only the Aceptar and
''' Cancelar handlers set it to True. The title-bar close button therefore cannot dismiss the
''' dialog.
''' </summary>
Public Class frmAgregarEditarRefacPOS
    Public strResultado As String
    Dim blnEsNumero As Boolean
    Dim blnEsComaSencilla As Boolean
    Dim blnEsCaracterPermitido As Boolean
    Dim blnCerrarPantalla As Boolean
    Dim strUltArticuloEncontrado As String
    Dim objSql As New clsConexionABaseDeDatos

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        ' Both an empty ID and a zero quantity block acceptance, and the flag stays False so the
        ' Closing handler keeps the form open.
        If txtArticuloID.Text = "" Or numCantidad.Value = 0 Then
            blnCerrarPantalla = False
            MsgBox("Datos Incompletos, revisar", vbCritical, "Aviso")
        Else
            blnCerrarPantalla = True
            strResultado = "Aceptar"
            Me.Close()
        End If
    End Sub
    Private Sub cmdClavePlantillaPV_Click(sender As Object, e As EventArgs) Handles cmdClavePlantillaPV.Click
        Dim frmSel As New frmListaDePV
        frmSel.ConsultaDeSeleccion = "Select  ArticuloID, Descripcion From Articulos order by ArticuloID"
        frmSel.NombreDeConsulta = "Refacciones"
        frmSel.ShowDialog()
        ' The validation handler is called directly so the article data loads even though focus
        ' never left the text box, and the list's second value then replaces the description.
        txtArticuloID.Text = frmSel.ValorDeRetorno
        txtArticuloID_Validated(sender, e)
        txtDescripcion.Text = frmSel.SegundoValorDeRetorno
    End Sub
    Private Sub txtArticuloID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtArticuloID.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdClavePlantillaPV_Click(sender, e)
        End If

        ' The flag set here is read by the KeyPress handler, which fires after KeyDown for the
        ' same key, so a rejected key is swallowed there.
        blnEsCaracterPermitido = True

        If Not CaracterEsNumero(sender, e) And Not CaracterEsLetra(sender, e) And Not CaracterEsBackSpace(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        blnCerrarPantalla = True
        strResultado = "Cancelar"
        Me.Close()
    End Sub
    Private Sub txtArticuloID_Validated(sender As Object, e As EventArgs) Handles txtArticuloID.Validated
        If Trim(txtArticuloID.Text) = "" Then
            txtDescripcion.Text = ""
            numCantidad.Value = 0
            txtUnidadDeMedida.Text = ""
            lblNombreDeUnidadDeMedida.Text = ""
            numCantidad.Value = 0
        Else
            If ExisteArticulo(txtArticuloID.Text) Then
                Dim objArticulo As clsArticulo = ObtenerDatosDeArticulo(txtArticuloID.Text)
                strUltArticuloEncontrado = objArticulo.ArticuloID
                txtArticuloID.Text = objArticulo.ArticuloID
                txtDescripcion.Text = objArticulo.Descripcion
                txtUnidadDeMedida.Text = objArticulo.UnidadDeMedidaID

                If objSql.ConectarBD Then
                    ' Backslashes are doubled and single quotes are doubled before the unit ID is
                    ' embedded in the query text.
                    lblNombreDeUnidadDeMedida.Text = objSql.ConsultarUnDato("Select Descripcion as Dato From UnidadesDeMedida Where UnidadDeMedidaID = '" & Replace(Replace(Trim(txtUnidadDeMedida.Text), "\", "\\"), "'", "''") & "'")
                    objSql.CerrarBD()
                End If

                numCantidad.Focus()
                numCantidad.Select()
            Else
                MsgBox("Artículo no existe", vbExclamation, "Aviso")
                ' After the warning, the box is restored to the last article found, or left empty
                ' if none was found since the form loaded.
                txtArticuloID.Text = ""
                txtArticuloID.Focus()
                txtArticuloID.Text = strUltArticuloEncontrado
            End If
        End If
    End Sub

    Private Sub frmAgregarEditarRefacPOS_Load(sender As Object, e As EventArgs) Handles Me.Load
        strUltArticuloEncontrado = ""
    End Sub

    Private Sub txtArticuloID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtArticuloID.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub numCantidad_GotFocus(sender As Object, e As EventArgs) Handles numCantidad.GotFocus
        ' Selecting all of the text lets the next typed number replace the current quantity
        ' instead of being appended to it.
        numCantidad.[Select](0, numCantidad.Text.Length)
    End Sub

    Private Sub frmAgregarEditarRefacPOS_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If blnCerrarPantalla = False Then
            e.Cancel = True
        End If

    End Sub
End Class
