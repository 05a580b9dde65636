<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAvisoImportante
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAvisoImportante))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblAvisoImportante = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdAyuda = New System.Windows.Forms.Button()
        Me.cmdReactivarLicencia = New System.Windows.Forms.Button()
        Me.cmdRenovarLicencia = New System.Windows.Forms.Button()
        Me.cmdCerrar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblMensaje02 = New System.Windows.Forms.Label()
        Me.lblMensaje01 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(19, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'lblAvisoImportante
        '
        Me.lblAvisoImportante.AutoSize = True
        Me.lblAvisoImportante.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAvisoImportante.Location = New System.Drawing.Point(107, 22)
        Me.lblAvisoImportante.Name = "lblAvisoImportante"
        Me.lblAvisoImportante.Size = New System.Drawing.Size(202, 30)
        Me.lblAvisoImportante.TabIndex = 1
        Me.lblAvisoImportante.Text = "Aviso IMPORTANTE!"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.cmdAyuda)
        Me.Panel2.Controls.Add(Me.cmdReactivarLicencia)
        Me.Panel2.Controls.Add(Me.cmdRenovarLicencia)
        Me.Panel2.Controls.Add(Me.cmdCerrar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 199)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(418, 42)
        Me.Panel2.TabIndex = 27
        '
        'cmdAyuda
        '
        Me.cmdAyuda.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAyuda.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAyuda.Location = New System.Drawing.Point(12, 6)
        Me.cmdAyuda.Name = "cmdAyuda"
        Me.cmdAyuda.Size = New System.Drawing.Size(65, 26)
        Me.cmdAyuda.TabIndex = 31
        Me.cmdAyuda.Text = " Ayuda"
        Me.cmdAyuda.UseVisualStyleBackColor = True
        '
        'cmdReactivarLicencia
        '
        Me.cmdReactivarLicencia.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdReactivarLicencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReactivarLicencia.Location = New System.Drawing.Point(196, 6)
        Me.cmdReactivarLicencia.Name = "cmdReactivarLicencia"
        Me.cmdReactivarLicencia.Size = New System.Drawing.Size(115, 26)
        Me.cmdReactivarLicencia.TabIndex = 30
        Me.cmdReactivarLicencia.Text = "Reactivar Licencia"
        Me.cmdReactivarLicencia.UseVisualStyleBackColor = True
        '
        'cmdRenovarLicencia
        '
        Me.cmdRenovarLicencia.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRenovarLicencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRenovarLicencia.Location = New System.Drawing.Point(83, 6)
        Me.cmdRenovarLicencia.Name = "cmdRenovarLicencia"
        Me.cmdRenovarLicencia.Size = New System.Drawing.Size(107, 26)
        Me.cmdRenovarLicencia.TabIndex = 29
        Me.cmdRenovarLicencia.Text = "Renovar Licencia"
        Me.cmdRenovarLicencia.UseVisualStyleBackColor = True
        '
        'cmdCerrar
        '
        Me.cmdCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCerrar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCerrar.Location = New System.Drawing.Point(350, 6)
        Me.cmdCerrar.Name = "cmdCerrar"
        Me.cmdCerrar.Size = New System.Drawing.Size(57, 26)
        Me.cmdCerrar.TabIndex = 0
        Me.cmdCerrar.Text = "&Cerrar"
        Me.cmdCerrar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 132)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(386, 40)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Adquiera su renovación de licencia haciendo clic en el botón que dice ""Renovar Li" & _
    "cencia"""
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMensaje02
        '
        Me.lblMensaje02.BackColor = System.Drawing.Color.White
        Me.lblMensaje02.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMensaje02.Location = New System.Drawing.Point(16, 101)
        Me.lblMensaje02.Name = "lblMensaje02"
        Me.lblMensaje02.Size = New System.Drawing.Size(386, 31)
        Me.lblMensaje02.TabIndex = 30
        Me.lblMensaje02.Text = "Fecha de expiración: Mes/Dia/Año"
        Me.lblMensaje02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMensaje01
        '
        Me.lblMensaje01.BackColor = System.Drawing.Color.White
        Me.lblMensaje01.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMensaje01.Location = New System.Drawing.Point(16, 72)
        Me.lblMensaje01.Name = "lblMensaje01"
        Me.lblMensaje01.Size = New System.Drawing.Size(386, 29)
        Me.lblMensaje01.TabIndex = 31
        Me.lblMensaje01.Text = "La licencia de uso de CarService Manager exipirará en 15 días"
        Me.lblMensaje01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmAvisoImportante
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCerrar
        Me.ClientSize = New System.Drawing.Size(418, 241)
        Me.Controls.Add(Me.lblMensaje01)
        Me.Controls.Add(Me.lblMensaje02)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lblAvisoImportante)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAvisoImportante"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Aviso Importante"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblAvisoImportante As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdCerrar As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdRenovarLicencia As System.Windows.Forms.Button
    Friend WithEvents lblMensaje02 As System.Windows.Forms.Label
    Friend WithEvents lblMensaje01 As System.Windows.Forms.Label
    Friend WithEvents cmdReactivarLicencia As System.Windows.Forms.Button
    Friend WithEvents cmdAyuda As System.Windows.Forms.Button
End Class
