''' <summary>
''' Asks which format of the service order to print. getOpcion gives "OSR" for the client copy
''' taken at reception or "OSE" for the delivery copy; getRespuesta is True only after Aceptar.
''' </summary>
Public Class frmTipoImpresionOrdenServicio

    Private strOpcion As String = ""
    Private blnRespuesta As Boolean

    Public Function getOpcion() As String
        Return strOpcion
    End Function

    Public Function getRespuesta() As Boolean
        Return blnRespuesta
    End Function

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        If radOrdenRecepcion.Checked Then
            strOpcion = "OSR"
        Else
            strOpcion = "OSE"
        End If

        blnRespuesta = True
        Me.Close()

    End Sub

End Class
