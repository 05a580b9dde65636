' Edits a brand record from a form. Accept rejects a blank name, copies the trimmed text boxes
' into a clsMarca, updates the record when ExisteMarca returns True for its ID, and otherwise
' assigns SigIDDeMarca and inserts it. The Closing handler cancels every close until Accept or
' Cancel has set blnCerrarPantalla.
Imports System.ComponentModel
Imports MySql.Data.MySqlClient

Public Class frmMarca
    Private objSql As New clsConexionABaseDeDatos
    Dim blnEsComaSencilla As Boolean
    Dim blnCerrarPantalla As Boolean
    Dim blnEsCaracterPermitido As Boolean
    Function DatosValidosDeMarca() As Boolean
        If Trim(txtmArca.Text) = "" Then
            MsgBox("Datos incompletos, revisar", MsgBoxStyle.Exclamation, "Aviso")
            Return False
        End If

        DatosValidosDeMarca = True
    End Function

    Private Sub GuardarCambios()
        Dim objMarca As clsMarca

        objMarca = LlenarBufferConValoresDeCamposDeMarca()

        If ExisteMarca(objMarca.MarcaID) Then
            ActualizarMarca(objMarca)
            blnCerrarPantalla = True
        Else
            ' The new ID is assigned only just before insertion.
            objMarca.MarcaID = SigIDDeMarca()
            AgregarMarca(objMarca)
            ' The assigned ID is shown back on the form.
            txtMarcaID.Text = objMarca.MarcaID
            blnCerrarPantalla = True
        End If
    End Sub

    Private Function LlenarBufferConValoresDeCamposDeMarca() As clsMarca
        Dim objMarca As New clsMarca

        objMarca.MarcaID = Trim(txtMarcaID.Text)
        objMarca.Marca = Trim(txtmArca.Text)

        LlenarBufferConValoresDeCamposDeMarca = objMarca
    End Function
    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If DatosValidosDeMarca() Then
            GuardarCambios()
            Me.Close()
        End If
    End Sub
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        blnCerrarPantalla = True
        Me.Close()
    End Sub
    Private Sub txtmArca_KeyDown(sender As Object, e As KeyEventArgs) Handles txtmArca.KeyDown
        ' This resets on every key, so one rejected quote does not block later keys.
        blnEsCaracterPermitido = True

        If CaracterEsComillaSencilla(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub
    Private Sub txtmArca_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtmArca.KeyPress
        ' KeyDown fires before KeyPress for the same key, so the flag it set decides whether this
        ' character is dropped.
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub frmMarca_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' Closing without Accept or Cancel, such as from the title bar, is blocked here.
        If blnCerrarPantalla = False Then
            e.Cancel = True
        End If
    End Sub
End Class
