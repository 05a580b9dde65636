<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBarraRespaldos
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBarraRespaldos))
        Me.prBarra = New System.Windows.Forms.ProgressBar()
        Me.lblRespaldo = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'prBarra
        '
        Me.prBarra.Location = New System.Drawing.Point(12, 36)
        Me.prBarra.Name = "prBarra"
        Me.prBarra.Size = New System.Drawing.Size(343, 23)
        Me.prBarra.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.prBarra.TabIndex = 0
        '
        'lblRespaldo
        '
        Me.lblRespaldo.AutoSize = True
        Me.lblRespaldo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRespaldo.Location = New System.Drawing.Point(12, 13)
        Me.lblRespaldo.Name = "lblRespaldo"
        Me.lblRespaldo.Size = New System.Drawing.Size(124, 15)
        Me.lblRespaldo.TabIndex = 1
        Me.lblRespaldo.Text = "Realizando Respaldo..."
        '
        'frmBarraRespaldos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(367, 91)
        Me.Controls.Add(Me.lblRespaldo)
        Me.Controls.Add(Me.prBarra)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBarraRespaldos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Respaldo de Base de Datos"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents prBarra As System.Windows.Forms.ProgressBar
    Friend WithEvents lblRespaldo As System.Windows.Forms.Label
End Class
