<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAgregarImagenDeArt
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAgregarImagenDeArt))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.txtRutaArchivoDeImagen = New System.Windows.Forms.TextBox()
        Me.cmdBuscarImagen = New System.Windows.Forms.Button()
        Me.lblSeleccionarImagen = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmdAceptar)
        Me.Panel2.Controls.Add(Me.cmdCancelar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 52)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(611, 47)
        Me.Panel2.TabIndex = 3
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAceptar.Location = New System.Drawing.Point(437, 10)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(76, 27)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(519, 10)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(80, 27)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'txtRutaArchivoDeImagen
        '
        Me.txtRutaArchivoDeImagen.Enabled = False
        Me.txtRutaArchivoDeImagen.Location = New System.Drawing.Point(130, 21)
        Me.txtRutaArchivoDeImagen.MaxLength = 1000
        Me.txtRutaArchivoDeImagen.Name = "txtRutaArchivoDeImagen"
        Me.txtRutaArchivoDeImagen.Size = New System.Drawing.Size(437, 20)
        Me.txtRutaArchivoDeImagen.TabIndex = 1
        '
        'cmdBuscarImagen
        '
        Me.cmdBuscarImagen.Location = New System.Drawing.Point(573, 19)
        Me.cmdBuscarImagen.Name = "cmdBuscarImagen"
        Me.cmdBuscarImagen.Size = New System.Drawing.Size(26, 23)
        Me.cmdBuscarImagen.TabIndex = 2
        Me.cmdBuscarImagen.Text = "..."
        Me.cmdBuscarImagen.UseVisualStyleBackColor = True
        '
        'lblSeleccionarImagen
        '
        Me.lblSeleccionarImagen.AutoSize = True
        Me.lblSeleccionarImagen.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeleccionarImagen.Location = New System.Drawing.Point(12, 27)
        Me.lblSeleccionarImagen.Name = "lblSeleccionarImagen"
        Me.lblSeleccionarImagen.Size = New System.Drawing.Size(110, 15)
        Me.lblSeleccionarImagen.TabIndex = 0
        Me.lblSeleccionarImagen.Text = "Seleccionar Imagen"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frmAgregarImagenDeArt
        '
        Me.AcceptButton = Me.cmdAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(611, 99)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.txtRutaArchivoDeImagen)
        Me.Controls.Add(Me.cmdBuscarImagen)
        Me.Controls.Add(Me.lblSeleccionarImagen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAgregarImagenDeArt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Agregar Imagen"
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel2 As Panel
    Friend WithEvents cmdAceptar As Button
    Friend WithEvents cmdCancelar As Button
    Friend WithEvents txtRutaArchivoDeImagen As TextBox
    Friend WithEvents cmdBuscarImagen As Button
    Friend WithEvents lblSeleccionarImagen As Label
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
End Class
