<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSplashScreen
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
        Me.lblNombreDeAplicacion = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblInformacionDeRegistro = New System.Windows.Forms.Label()
        Me.lblInformacionDeRegistro2 = New System.Windows.Forms.Label()
        Me.pbIniciandoApp = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'lblNombreDeAplicacion
        '
        Me.lblNombreDeAplicacion.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombreDeAplicacion.ForeColor = System.Drawing.Color.White
        Me.lblNombreDeAplicacion.Location = New System.Drawing.Point(12, 30)
        Me.lblNombreDeAplicacion.Name = "lblNombreDeAplicacion"
        Me.lblNombreDeAplicacion.Size = New System.Drawing.Size(426, 40)
        Me.lblNombreDeAplicacion.TabIndex = 0
        Me.lblNombreDeAplicacion.Text = "CarService Manager"
        Me.lblNombreDeAplicacion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVersion
        '
        Me.lblVersion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.Color.White
        Me.lblVersion.Location = New System.Drawing.Point(12, 72)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(426, 18)
        Me.lblVersion.TabIndex = 1
        Me.lblVersion.Text = "Versión"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblInformacionDeRegistro
        '
        Me.lblInformacionDeRegistro.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInformacionDeRegistro.ForeColor = System.Drawing.Color.White
        Me.lblInformacionDeRegistro.Location = New System.Drawing.Point(12, 130)
        Me.lblInformacionDeRegistro.Name = "lblInformacionDeRegistro"
        Me.lblInformacionDeRegistro.Size = New System.Drawing.Size(426, 18)
        Me.lblInformacionDeRegistro.TabIndex = 2
        '
        'lblInformacionDeRegistro2
        '
        Me.lblInformacionDeRegistro2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInformacionDeRegistro2.ForeColor = System.Drawing.Color.White
        Me.lblInformacionDeRegistro2.Location = New System.Drawing.Point(12, 150)
        Me.lblInformacionDeRegistro2.Name = "lblInformacionDeRegistro2"
        Me.lblInformacionDeRegistro2.Size = New System.Drawing.Size(426, 18)
        Me.lblInformacionDeRegistro2.TabIndex = 3
        '
        'pbIniciandoApp
        '
        Me.pbIniciandoApp.Location = New System.Drawing.Point(12, 175)
        Me.pbIniciandoApp.Name = "pbIniciandoApp"
        Me.pbIniciandoApp.Size = New System.Drawing.Size(426, 18)
        Me.pbIniciandoApp.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbIniciandoApp.TabIndex = 4
        '
        'frmSplashScreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(450, 210)
        Me.ControlBox = False
        Me.Controls.Add(Me.pbIniciandoApp)
        Me.Controls.Add(Me.lblInformacionDeRegistro2)
        Me.Controls.Add(Me.lblInformacionDeRegistro)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblNombreDeAplicacion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSplashScreen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CarService Manager"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblNombreDeAplicacion As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblInformacionDeRegistro As System.Windows.Forms.Label
    Friend WithEvents lblInformacionDeRegistro2 As System.Windows.Forms.Label
    Friend WithEvents pbIniciandoApp As System.Windows.Forms.ProgressBar
End Class
