''' <summary>
''' A toolbar of inventory buttons where each click handler builds a different form, checks its
''' blnTienePermiso flag before showing anything, and opens the form modally only when the flag is
''' True. Each handler owns its form instance from construction to disposal. No state is shared
''' between handlers.
''' </summary>
Public Class uctInventarios
    Private Sub cmdArticulos_Click(sender As Object, e As EventArgs) Handles cmdArticulos.Click
        Dim frm As New frmArticulos
        ' The flag is read straight after construction, so it must already be set when the
        ' constructor finishes; when it is False the form is disposed unseen.
        If frm.blnTienePermiso = False Then
            frm.Dispose()
            Return
        End If
        frm.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so each handler disposes it
        ' here.
        frm.Dispose()
    End Sub

    Private Sub cmdCategoriasDeArticulos_Click(sender As Object, e As EventArgs) Handles cmdCategoriasDeArticulos.Click
        Dim frm As New frmCategoriasDeArticulos
        If frm.blnTienePermiso = False Then
            frm.Dispose()
            Return
        End If
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' The Handles clause, not the method name, ties this handler to cmdUnidadesDeMedida.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles cmdUnidadesDeMedida.Click
        Dim frm As New frmUnidadesDeMedida
        If frm.blnTienePermiso = False Then
            frm.Dispose()
            Return
        End If
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub cmdAlmacenesDeArticulos_Click(sender As Object, e As EventArgs) Handles cmdAlmacenesDeArticulos.Click
        Dim frm As New frmAlmacenes
        If frm.blnTienePermiso = False Then
            frm.Dispose()
            Return
        End If
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub cmdEntradas_Click(sender As Object, e As EventArgs) Handles cmdEntradas.Click
        Dim frm As New frmEntradasDeInventario
        If frm.blnTienePermiso = False Then
            frm.Dispose()
            Return
        End If
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub cmdTransferencias_Click(sender As Object, e As EventArgs) Handles cmdTransferencias.Click
        Dim frm As New frmTransferDeInventario
        If frm.blnTienePermiso = False Then
            frm.Dispose()
            Return
        End If
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Same check, show and dispose order as the handlers above.
    ''' </summary>
    Private Sub cmdSalidas_Click(sender As Object, e As EventArgs) Handles cmdSalidas.Click
        Dim frm As New frmSalidasDeInventario
        If frm.blnTienePermiso = False Then
            frm.Dispose()
            Return
        End If
        frm.ShowDialog()
        frm.Dispose()
    End Sub
End Class
