''' <summary>
''' Date picker for the date filters of the modules. Callers place it with Left and Top, and after
''' ShowDialog read MonthCalendar1.SelectionStart only when strAccion is "Fecha Seleccionada"; any
''' other way of closing leaves strAccion empty.
''' </summary>
Public Class frmFecha

    Public strAccion As String = ""

    Private Sub MonthCalendar1_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateSelected

        strAccion = "Fecha Seleccionada"
        Me.Close()

    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        strAccion = "Fecha Seleccionada"
        Me.Close()

    End Sub

End Class
