' Dialog that collects an image title and a file path, and reports the outcome through
' strResultado. The Closing handler cancels every close unless blnCerrarPantalla has been set
' true, either by Aceptar after validation or by Cancelar, so the window's own close button alone
' does nothing. The title box filters keystrokes in two steps: KeyDown decides and KeyPress
' discards.
Imports System.ComponentModel
Imports System.Windows.Forms

Public Class frmAgregarImagen
    ''' <summary>
    ''' Starts False, so any close attempt is cancelled until a button handler sets it.
    ''' </summary>
    Dim blnCerrarPantalla As Boolean
    Public strResultado As String
    Dim blnEsCaracterPermitido As Boolean

    Private Sub cmdBuscarImagen_Click(sender As Object, e As EventArgs) Handles cmdBuscarImagen.Click
        OpenFileDialog1.Title = "Cargar Archivo Imagen"
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.DefaultExt = "bmp"
        OpenFileDialog1.ValidateNames = True
        OpenFileDialog1.Filter = "(Image Files)|*.jpg;*.png;*.bmp;*.gif;*.ico|Jpg, | *.jpg|Png, | *.png|Bmp, | *.bmp|Gif, | *.gif|Ico | *.ico"
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            txtRutaArchivoDeImagen.Text = OpenFileDialog1.FileName
        Else
            txtRutaArchivoDeImagen.Text = ""
        End If
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        ' Both fields must be non-empty; if either is empty, blnCerrarPantalla stays False and the
        ' window stays open.
        If txtTituloDeImagen.Text = "" Or txtRutaArchivoDeImagen.Text = "" Then
            MsgBox("Datos incompletos, revisar", MsgBoxStyle.Exclamation, "Aviso")
            blnCerrarPantalla = False
        Else
            blnCerrarPantalla = True
            strResultado = "Aceptar"
            Me.Close()
        End If
    End Sub

    Private Sub frmAgregarImagen_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        If Not blnCerrarPantalla Then
            e.Cancel = True
        End If
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        strResultado = "Cancelar"
        blnCerrarPantalla = True
        Me.Close()
    End Sub

    Private Sub txtTituloDeImagen_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTituloDeImagen.KeyDown
        'Si el usuario presiona la tecla de comilla sencilla no permitir que pase al textbox 
        blnEsCaracterPermitido = True
        If CaracterEsComillaSencilla(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub txtTituloDeImagen_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTituloDeImagen.KeyPress
        'Cancelar la accion del usuario
        If blnEsCaracterPermitido = False Then
            ' Marking the event handled stops the character from being inserted into the box.
            e.Handled = True
        End If
    End Sub
End Class
