<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAgregarImagen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAgregarImagen))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.txtTituloDeImagen = New System.Windows.Forms.TextBox()
        Me.lblSeleccionarImagen = New System.Windows.Forms.Label()
        Me.cmdBuscarImagen = New System.Windows.Forms.Button()
        Me.txtRutaArchivoDeImagen = New System.Windows.Forms.TextBox()
        Me.lblTituloDeImagen = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmdAceptar)
        Me.Panel2.Controls.Add(Me.cmdCancelar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 80)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(617, 47)
        Me.Panel2.TabIndex = 5
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAceptar.Location = New System.Drawing.Point(443, 10)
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
        Me.cmdCancelar.Location = New System.Drawing.Point(525, 10)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(80, 27)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'txtTituloDeImagen
        '
        Me.txtTituloDeImagen.Location = New System.Drawing.Point(136, 15)
        Me.txtTituloDeImagen.MaxLength = 100
        Me.txtTituloDeImagen.Name = "txtTituloDeImagen"
        Me.txtTituloDeImagen.Size = New System.Drawing.Size(437, 20)
        Me.txtTituloDeImagen.TabIndex = 1
        '
        'lblSeleccionarImagen
        '
        Me.lblSeleccionarImagen.AutoSize = True
        Me.lblSeleccionarImagen.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeleccionarImagen.Location = New System.Drawing.Point(20, 48)
        Me.lblSeleccionarImagen.Name = "lblSeleccionarImagen"
        Me.lblSeleccionarImagen.Size = New System.Drawing.Size(110, 15)
        Me.lblSeleccionarImagen.TabIndex = 2
        Me.lblSeleccionarImagen.Text = "Seleccionar Imagen"
        '
        'cmdBuscarImagen
        '
        Me.cmdBuscarImagen.Location = New System.Drawing.Point(579, 40)
        Me.cmdBuscarImagen.Name = "cmdBuscarImagen"
        Me.cmdBuscarImagen.Size = New System.Drawing.Size(26, 23)
        Me.cmdBuscarImagen.TabIndex = 4
        Me.cmdBuscarImagen.Text = "..."
        Me.cmdBuscarImagen.UseVisualStyleBackColor = True
        '
        'txtRutaArchivoDeImagen
        '
        Me.txtRutaArchivoDeImagen.Enabled = False
        Me.txtRutaArchivoDeImagen.Location = New System.Drawing.Point(136, 42)
        Me.txtRutaArchivoDeImagen.MaxLength = 1000
        Me.txtRutaArchivoDeImagen.Name = "txtRutaArchivoDeImagen"
        Me.txtRutaArchivoDeImagen.Size = New System.Drawing.Size(437, 20)
        Me.txtRutaArchivoDeImagen.TabIndex = 3
        '
        'lblTituloDeImagen
        '
        Me.lblTituloDeImagen.AutoSize = True
        Me.lblTituloDeImagen.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTituloDeImagen.Location = New System.Drawing.Point(20, 20)
        Me.lblTituloDeImagen.Name = "lblTituloDeImagen"
        Me.lblTituloDeImagen.Size = New System.Drawing.Size(97, 15)
        Me.lblTituloDeImagen.TabIndex = 0
        Me.lblTituloDeImagen.Text = "Título de Imagen"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frmAgregarImagen
        '
        Me.AcceptButton = Me.cmdAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(617, 127)
        Me.Controls.Add(Me.txtRutaArchivoDeImagen)
        Me.Controls.Add(Me.lblTituloDeImagen)
        Me.Controls.Add(Me.cmdBuscarImagen)
        Me.Controls.Add(Me.txtTituloDeImagen)
        Me.Controls.Add(Me.lblSeleccionarImagen)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAgregarImagen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Agregar Imagen"
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel2 As Panel
    Friend WithEvents cmdAceptar As Button
    Friend WithEvents cmdCancelar As Button
    Friend WithEvents txtTituloDeImagen As TextBox
    Friend WithEvents lblSeleccionarImagen As Label
    Friend WithEvents cmdBuscarImagen As Button
    Friend WithEvents txtRutaArchivoDeImagen As TextBox
    Friend WithEvents lblTituloDeImagen As Label
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
End Class
