''' <summary>
''' Progress window shown by clsActualizadorVersiones while the update scripts run.
''' </summary>
Public Class frmStatusActualizacion

    ''' <summary>
    ''' Forces a repaint now, because no paint happens while the synchronous update runs.
    ''' </summary>
    Public Sub setProgresoBarra(ByVal intParametro As Integer)

        prBarra.Value = intParametro

        Me.Refresh()

    End Sub

End Class
