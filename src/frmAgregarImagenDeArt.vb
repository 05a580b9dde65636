' Dialog that asks only for an image file path and reports "Aceptar" or "Cancelar" through
' strResultado. Its Closing handler cancels any close until one of the buttons has set
' blnCerrarPantalla, and neither button closes the form itself.
Imports System.ComponentModel
Imports System.Windows.Forms

Public Class frmAgregarImagenDeArt
    Dim blnCerrarPantalla As Boolean
    Public strResultado As String

    Private Sub cmdBuscarImagen_Click(sender As Object, e As EventArgs) Handles cmdBuscarImagen.Click
        OpenFileDialog1.Title = "Cargar Archivo Imagen"
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.DefaultExt = "bmp"
        OpenFileDialog1.ValidateNames = True
        ' Entries alternate description and pattern; the first entry offers all five image
        ' extensions at once.
        OpenFileDialog1.Filter = "(Image Files)|*.jpg;*.png;*.bmp;*.gif;*.ico|Jpg, | *.jpg|Png, | *.png|Bmp, | *.bmp|Gif, | *.gif|Ico | *.ico"
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            txtRutaArchivoDeImagen.Text = OpenFileDialog1.FileName
        Else
            txtRutaArchivoDeImagen.Text = ""
        End If
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        ' An empty path keeps closing blocked; otherwise the next close request is allowed.
        If txtRutaArchivoDeImagen.Text = "" Then
            MsgBox("Datos incompletos, revisar", MsgBoxStyle.Exclamation, "Aviso")
            blnCerrarPantalla = False
        Else
            blnCerrarPantalla = True
            strResultado = "Aceptar"
        End If
    End Sub

    Private Sub frmAgregarImagenDeArt_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        If Not blnCerrarPantalla Then
            e.Cancel = True
        End If
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' Setting the flag here lets a later close go through with "Cancelar" recorded.
        strResultado = "Cancelar"
        blnCerrarPantalla = True
    End Sub
End Class
