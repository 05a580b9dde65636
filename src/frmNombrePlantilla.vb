''' <summary>
''' Asks the name of a new filter template. frmReporteador shows the default instance and reads
''' txtNombreDePlantilla after ShowDialog; an empty name there means nothing is saved.
''' </summary>
Public Class frmNombrePlantilla

    ''' <summary>
    ''' The default instance is only hidden when it closes, so the name of an earlier template is
    ''' cleared each time it is shown again.
    ''' </summary>
    Private Sub frmNombrePlantilla_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged

        If Me.Visible Then
            txtNombreDePlantilla.Text = ""
        End If

    End Sub

    Private Sub frmNombrePlantilla_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Cancelar, Esc and the close box return no name.
        If Me.DialogResult <> System.Windows.Forms.DialogResult.OK Then
            txtNombreDePlantilla.Text = ""
        End If

    End Sub

End Class
