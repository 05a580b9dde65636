''' <summary>
''' Shows an image at its real size. Callers load picImagen.Image from the file and call
''' ShowDialog; the window scrolls when the image is larger than it.
''' </summary>
Public Class frmVisorDeImagenes

End Class
