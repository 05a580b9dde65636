<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAgregarEditarRefacPOS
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAgregarEditarRefacPOS))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.lblDescripcion = New System.Windows.Forms.Label()
        Me.txtArticuloID = New System.Windows.Forms.TextBox()
        Me.lblClaveDeCategoria = New System.Windows.Forms.Label()
        Me.lblPctjeUtilidad = New System.Windows.Forms.Label()
        Me.numCantidad = New System.Windows.Forms.NumericUpDown()
        Me.cmdClavePlantillaPV = New System.Windows.Forms.Button()
        Me.txtDescripcion = New System.Windows.Forms.Label()
        Me.lblNombreDeUnidadDeMedida = New System.Windows.Forms.Label()
        Me.txtUnidadDeMedida = New System.Windows.Forms.TextBox()
        Me.lblUnidadDeMedida = New System.Windows.Forms.Label()
        Me.Panel2.SuspendLayout()
        CType(Me.numCantidad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmdAceptar)
        Me.Panel2.Controls.Add(Me.cmdCancelar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 144)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(470, 51)
        Me.Panel2.TabIndex = 10
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAceptar.Location = New System.Drawing.Point(296, 12)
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
        Me.cmdCancelar.Location = New System.Drawing.Point(378, 12)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(80, 27)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'lblDescripcion
        '
        Me.lblDescripcion.AutoSize = True
        Me.lblDescripcion.Location = New System.Drawing.Point(7, 50)
        Me.lblDescripcion.Name = "lblDescripcion"
        Me.lblDescripcion.Size = New System.Drawing.Size(69, 15)
        Me.lblDescripcion.TabIndex = 3
        Me.lblDescripcion.Text = "Descripción"
        '
        'txtArticuloID
        '
        Me.txtArticuloID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtArticuloID.Location = New System.Drawing.Point(116, 15)
        Me.txtArticuloID.MaxLength = 10
        Me.txtArticuloID.Name = "txtArticuloID"
        Me.txtArticuloID.Size = New System.Drawing.Size(95, 23)
        Me.txtArticuloID.TabIndex = 1
        '
        'lblClaveDeCategoria
        '
        Me.lblClaveDeCategoria.AutoSize = True
        Me.lblClaveDeCategoria.Location = New System.Drawing.Point(7, 23)
        Me.lblClaveDeCategoria.Name = "lblClaveDeCategoria"
        Me.lblClaveDeCategoria.Size = New System.Drawing.Size(97, 15)
        Me.lblClaveDeCategoria.TabIndex = 0
        Me.lblClaveDeCategoria.Text = "Clave de Artículo"
        '
        'lblPctjeUtilidad
        '
        Me.lblPctjeUtilidad.AutoSize = True
        Me.lblPctjeUtilidad.Location = New System.Drawing.Point(7, 110)
        Me.lblPctjeUtilidad.Name = "lblPctjeUtilidad"
        Me.lblPctjeUtilidad.Size = New System.Drawing.Size(55, 15)
        Me.lblPctjeUtilidad.TabIndex = 8
        Me.lblPctjeUtilidad.Text = "Cantidad"
        '
        'numCantidad
        '
        Me.numCantidad.DecimalPlaces = 2
        Me.numCantidad.Location = New System.Drawing.Point(115, 102)
        Me.numCantidad.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numCantidad.Name = "numCantidad"
        Me.numCantidad.Size = New System.Drawing.Size(96, 23)
        Me.numCantidad.TabIndex = 9
        Me.numCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCantidad.ThousandsSeparator = True
        '
        'cmdClavePlantillaPV
        '
        Me.cmdClavePlantillaPV.Image = CType(resources.GetObject("cmdClavePlantillaPV.Image"), System.Drawing.Image)
        Me.cmdClavePlantillaPV.Location = New System.Drawing.Point(217, 15)
        Me.cmdClavePlantillaPV.Name = "cmdClavePlantillaPV"
        Me.cmdClavePlantillaPV.Size = New System.Drawing.Size(23, 23)
        Me.cmdClavePlantillaPV.TabIndex = 2
        Me.cmdClavePlantillaPV.UseVisualStyleBackColor = True
        '
        'txtDescripcion
        '
        Me.txtDescripcion.BackColor = System.Drawing.Color.White
        Me.txtDescripcion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescripcion.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.txtDescripcion.Location = New System.Drawing.Point(116, 44)
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(339, 21)
        Me.txtDescripcion.TabIndex = 4
        Me.txtDescripcion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNombreDeUnidadDeMedida
        '
        Me.lblNombreDeUnidadDeMedida.BackColor = System.Drawing.Color.White
        Me.lblNombreDeUnidadDeMedida.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombreDeUnidadDeMedida.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblNombreDeUnidadDeMedida.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNombreDeUnidadDeMedida.Location = New System.Drawing.Point(217, 71)
        Me.lblNombreDeUnidadDeMedida.Name = "lblNombreDeUnidadDeMedida"
        Me.lblNombreDeUnidadDeMedida.Size = New System.Drawing.Size(238, 23)
        Me.lblNombreDeUnidadDeMedida.TabIndex = 7
        Me.lblNombreDeUnidadDeMedida.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtUnidadDeMedida
        '
        Me.txtUnidadDeMedida.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUnidadDeMedida.Enabled = False
        Me.txtUnidadDeMedida.Location = New System.Drawing.Point(116, 71)
        Me.txtUnidadDeMedida.MaxLength = 10
        Me.txtUnidadDeMedida.Name = "txtUnidadDeMedida"
        Me.txtUnidadDeMedida.Size = New System.Drawing.Size(95, 23)
        Me.txtUnidadDeMedida.TabIndex = 6
        '
        'lblUnidadDeMedida
        '
        Me.lblUnidadDeMedida.AutoSize = True
        Me.lblUnidadDeMedida.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnidadDeMedida.Location = New System.Drawing.Point(7, 79)
        Me.lblUnidadDeMedida.Name = "lblUnidadDeMedida"
        Me.lblUnidadDeMedida.Size = New System.Drawing.Size(104, 15)
        Me.lblUnidadDeMedida.TabIndex = 5
        Me.lblUnidadDeMedida.Text = "Unidad de Medida"
        '
        'frmAgregarEditarRefacPOS
        '
        Me.AcceptButton = Me.cmdAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(470, 195)
        Me.Controls.Add(Me.lblNombreDeUnidadDeMedida)
        Me.Controls.Add(Me.txtUnidadDeMedida)
        Me.Controls.Add(Me.lblUnidadDeMedida)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.cmdClavePlantillaPV)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lblDescripcion)
        Me.Controls.Add(Me.txtArticuloID)
        Me.Controls.Add(Me.lblClaveDeCategoria)
        Me.Controls.Add(Me.lblPctjeUtilidad)
        Me.Controls.Add(Me.numCantidad)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAgregarEditarRefacPOS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Agregar/Editar Refacción"
        Me.Panel2.ResumeLayout(False)
        CType(Me.numCantidad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents lblDescripcion As System.Windows.Forms.Label
    Friend WithEvents txtArticuloID As System.Windows.Forms.TextBox
    Friend WithEvents lblClaveDeCategoria As System.Windows.Forms.Label
    Friend WithEvents lblPctjeUtilidad As System.Windows.Forms.Label
    Friend WithEvents numCantidad As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmdClavePlantillaPV As System.Windows.Forms.Button
    Friend WithEvents txtDescripcion As System.Windows.Forms.Label
    Friend WithEvents lblNombreDeUnidadDeMedida As System.Windows.Forms.Label
    Friend WithEvents txtUnidadDeMedida As System.Windows.Forms.TextBox
    Friend WithEvents lblUnidadDeMedida As System.Windows.Forms.Label
End Class
