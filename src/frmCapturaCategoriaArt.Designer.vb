<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCapturaCategoriaArt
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCapturaCategoriaArt))
        Me.txtCategoriaID = New System.Windows.Forms.TextBox()
        Me.lblClaveDeCategoria = New System.Windows.Forms.Label()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.lblDescripcion = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.numPctjeUtilidad = New System.Windows.Forms.NumericUpDown()
        Me.lblPctjeUtilidad = New System.Windows.Forms.Label()
        Me.Panel2.SuspendLayout()
        CType(Me.numPctjeUtilidad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtCategoriaID
        '
        Me.txtCategoriaID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCategoriaID.Location = New System.Drawing.Point(139, 14)
        Me.txtCategoriaID.MaxLength = 4
        Me.txtCategoriaID.Name = "txtCategoriaID"
        Me.txtCategoriaID.Size = New System.Drawing.Size(82, 23)
        Me.txtCategoriaID.TabIndex = 2
        '
        'lblClaveDeCategoria
        '
        Me.lblClaveDeCategoria.AutoSize = True
        Me.lblClaveDeCategoria.Location = New System.Drawing.Point(14, 22)
        Me.lblClaveDeCategoria.Name = "lblClaveDeCategoria"
        Me.lblClaveDeCategoria.Size = New System.Drawing.Size(106, 15)
        Me.lblClaveDeCategoria.TabIndex = 1
        Me.lblClaveDeCategoria.Text = "Clave de Categoria"
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Location = New System.Drawing.Point(139, 44)
        Me.txtDescripcion.MaxLength = 100
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(261, 23)
        Me.txtDescripcion.TabIndex = 4
        '
        'lblDescripcion
        '
        Me.lblDescripcion.AutoSize = True
        Me.lblDescripcion.Location = New System.Drawing.Point(14, 52)
        Me.lblDescripcion.Name = "lblDescripcion"
        Me.lblDescripcion.Size = New System.Drawing.Size(69, 15)
        Me.lblDescripcion.TabIndex = 3
        Me.lblDescripcion.Text = "Descripción"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmdAceptar)
        Me.Panel2.Controls.Add(Me.cmdCancelar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 108)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(418, 45)
        Me.Panel2.TabIndex = 7
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAceptar.Location = New System.Drawing.Point(224, 9)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(85, 27)
        Me.cmdAceptar.TabIndex = 7
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(316, 9)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(85, 27)
        Me.cmdCancelar.TabIndex = 8
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'numPctjeUtilidad
        '
        Me.numPctjeUtilidad.DecimalPlaces = 2
        Me.numPctjeUtilidad.Location = New System.Drawing.Point(139, 73)
        Me.numPctjeUtilidad.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numPctjeUtilidad.Name = "numPctjeUtilidad"
        Me.numPctjeUtilidad.Size = New System.Drawing.Size(82, 23)
        Me.numPctjeUtilidad.TabIndex = 6
        Me.numPctjeUtilidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numPctjeUtilidad.ThousandsSeparator = True
        '
        'lblPctjeUtilidad
        '
        Me.lblPctjeUtilidad.AutoSize = True
        Me.lblPctjeUtilidad.Location = New System.Drawing.Point(14, 81)
        Me.lblPctjeUtilidad.Name = "lblPctjeUtilidad"
        Me.lblPctjeUtilidad.Size = New System.Drawing.Size(77, 15)
        Me.lblPctjeUtilidad.TabIndex = 5
        Me.lblPctjeUtilidad.Text = "% de Utilidad"
        '
        'frmCapturaCategoriaArt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(418, 153)
        Me.Controls.Add(Me.lblPctjeUtilidad)
        Me.Controls.Add(Me.numPctjeUtilidad)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.lblDescripcion)
        Me.Controls.Add(Me.txtCategoriaID)
        Me.Controls.Add(Me.lblClaveDeCategoria)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCapturaCategoriaArt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Categoría"
        Me.Panel2.ResumeLayout(False)
        CType(Me.numPctjeUtilidad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtCategoriaID As TextBox
    Friend WithEvents lblClaveDeCategoria As Label
    Friend WithEvents txtDescripcion As TextBox
    Friend WithEvents lblDescripcion As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents cmdAceptar As Button
    Friend WithEvents cmdCancelar As Button
    Friend WithEvents numPctjeUtilidad As NumericUpDown
    Friend WithEvents lblPctjeUtilidad As Label
End Class
