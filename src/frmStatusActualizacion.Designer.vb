<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStatusActualizacion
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
        Me.prBarra = New System.Windows.Forms.ProgressBar()
        Me.lblActualizacion = New System.Windows.Forms.Label()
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
        'lblActualizacion
        '
        Me.lblActualizacion.AutoSize = True
        Me.lblActualizacion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActualizacion.Location = New System.Drawing.Point(12, 13)
        Me.lblActualizacion.Name = "lblActualizacion"
        Me.lblActualizacion.Size = New System.Drawing.Size(188, 15)
        Me.lblActualizacion.TabIndex = 1
        Me.lblActualizacion.Text = "Actualizando la Base de Datos..."
        '
        'frmStatusActualizacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(367, 91)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblActualizacion)
        Me.Controls.Add(Me.prBarra)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStatusActualizacion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Actualización de Versión"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents prBarra As System.Windows.Forms.ProgressBar
    Friend WithEvents lblActualizacion As System.Windows.Forms.Label
End Class
