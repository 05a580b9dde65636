<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAgregarEditarTransferDeInventario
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAgregarEditarTransferDeInventario))
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.numImporte = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.numCostoUnitario = New System.Windows.Forms.NumericUpDown()
        Me.lblPctjeUtilidad = New System.Windows.Forms.Label()
        Me.numCantidad = New System.Windows.Forms.NumericUpDown()
        Me.lblNombreDeUnidadDeMedida = New System.Windows.Forms.Label()
        Me.txtUnidadDeMedida = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblNombreALocalizacion = New System.Windows.Forms.Label()
        Me.cmdPVALocalizacion = New System.Windows.Forms.Button()
        Me.txtALocalizacion = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblNombreDeLocalizacion = New System.Windows.Forms.Label()
        Me.cmdPVDeLocalizacion = New System.Windows.Forms.Button()
        Me.txtDeLocalizacion = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblFecha = New System.Windows.Forms.Label()
        Me.lblDescripcionDeArticulo = New System.Windows.Forms.Label()
        Me.cmdPVArticulos = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtArticuloID = New System.Windows.Forms.TextBox()
        Me.lblNoDeLote = New System.Windows.Forms.Label()
        Me.txtReferencia = New System.Windows.Forms.TextBox()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.numExistencia = New System.Windows.Forms.NumericUpDown()
        Me.lblExistencia = New System.Windows.Forms.Label()
        CType(Me.numImporte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCostoUnitario, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCantidad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.numExistencia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtDescripcion
        '
        Me.txtDescripcion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescripcion.Location = New System.Drawing.Point(115, 182)
        Me.txtDescripcion.MaxLength = 100
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(461, 20)
        Me.txtDescripcion.TabIndex = 28
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(9, 187)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 15)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "Descripción"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(417, 165)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 13)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Importe"
        '
        'numImporte
        '
        Me.numImporte.DecimalPlaces = 2
        Me.numImporte.Enabled = False
        Me.numImporte.Location = New System.Drawing.Point(472, 157)
        Me.numImporte.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numImporte.Name = "numImporte"
        Me.numImporte.Size = New System.Drawing.Size(104, 20)
        Me.numImporte.TabIndex = 26
        Me.numImporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numImporte.ThousandsSeparator = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(224, 165)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Costo Unitario"
        '
        'numCostoUnitario
        '
        Me.numCostoUnitario.DecimalPlaces = 2
        Me.numCostoUnitario.Enabled = False
        Me.numCostoUnitario.Location = New System.Drawing.Point(313, 157)
        Me.numCostoUnitario.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numCostoUnitario.Name = "numCostoUnitario"
        Me.numCostoUnitario.Size = New System.Drawing.Size(95, 20)
        Me.numCostoUnitario.TabIndex = 24
        Me.numCostoUnitario.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCostoUnitario.ThousandsSeparator = True
        '
        'lblPctjeUtilidad
        '
        Me.lblPctjeUtilidad.AutoSize = True
        Me.lblPctjeUtilidad.Location = New System.Drawing.Point(9, 164)
        Me.lblPctjeUtilidad.Name = "lblPctjeUtilidad"
        Me.lblPctjeUtilidad.Size = New System.Drawing.Size(49, 13)
        Me.lblPctjeUtilidad.TabIndex = 21
        Me.lblPctjeUtilidad.Text = "Cantidad"
        '
        'numCantidad
        '
        Me.numCantidad.DecimalPlaces = 2
        Me.numCantidad.Location = New System.Drawing.Point(115, 157)
        Me.numCantidad.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numCantidad.Name = "numCantidad"
        Me.numCantidad.Size = New System.Drawing.Size(104, 20)
        Me.numCantidad.TabIndex = 22
        Me.numCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCantidad.ThousandsSeparator = True
        '
        'lblNombreDeUnidadDeMedida
        '
        Me.lblNombreDeUnidadDeMedida.BackColor = System.Drawing.Color.White
        Me.lblNombreDeUnidadDeMedida.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombreDeUnidadDeMedida.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblNombreDeUnidadDeMedida.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNombreDeUnidadDeMedida.Location = New System.Drawing.Point(255, 84)
        Me.lblNombreDeUnidadDeMedida.Name = "lblNombreDeUnidadDeMedida"
        Me.lblNombreDeUnidadDeMedida.Size = New System.Drawing.Size(318, 19)
        Me.lblNombreDeUnidadDeMedida.TabIndex = 14
        Me.lblNombreDeUnidadDeMedida.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtUnidadDeMedida
        '
        Me.txtUnidadDeMedida.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUnidadDeMedida.Enabled = False
        Me.txtUnidadDeMedida.Location = New System.Drawing.Point(115, 84)
        Me.txtUnidadDeMedida.MaxLength = 10
        Me.txtUnidadDeMedida.Name = "txtUnidadDeMedida"
        Me.txtUnidadDeMedida.Size = New System.Drawing.Size(104, 20)
        Me.txtUnidadDeMedida.TabIndex = 13
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(9, 89)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(104, 15)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "Unidad de Medida"
        '
        'lblNombreALocalizacion
        '
        Me.lblNombreALocalizacion.BackColor = System.Drawing.Color.White
        Me.lblNombreALocalizacion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombreALocalizacion.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblNombreALocalizacion.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNombreALocalizacion.Location = New System.Drawing.Point(255, 108)
        Me.lblNombreALocalizacion.Name = "lblNombreALocalizacion"
        Me.lblNombreALocalizacion.Size = New System.Drawing.Size(318, 19)
        Me.lblNombreALocalizacion.TabIndex = 18
        Me.lblNombreALocalizacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdPVALocalizacion
        '
        Me.cmdPVALocalizacion.Image = CType(resources.GetObject("cmdPVALocalizacion.Image"), System.Drawing.Image)
        Me.cmdPVALocalizacion.Location = New System.Drawing.Point(225, 108)
        Me.cmdPVALocalizacion.Name = "cmdPVALocalizacion"
        Me.cmdPVALocalizacion.Size = New System.Drawing.Size(23, 23)
        Me.cmdPVALocalizacion.TabIndex = 17
        Me.cmdPVALocalizacion.TabStop = False
        Me.cmdPVALocalizacion.UseVisualStyleBackColor = True
        '
        'txtALocalizacion
        '
        Me.txtALocalizacion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtALocalizacion.Location = New System.Drawing.Point(115, 109)
        Me.txtALocalizacion.MaxLength = 10
        Me.txtALocalizacion.Name = "txtALocalizacion"
        Me.txtALocalizacion.Size = New System.Drawing.Size(104, 20)
        Me.txtALocalizacion.TabIndex = 16
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(9, 114)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(83, 15)
        Me.Label13.TabIndex = 15
        Me.Label13.Text = "A &Localización"
        '
        'lblNombreDeLocalizacion
        '
        Me.lblNombreDeLocalizacion.BackColor = System.Drawing.Color.White
        Me.lblNombreDeLocalizacion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombreDeLocalizacion.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblNombreDeLocalizacion.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNombreDeLocalizacion.Location = New System.Drawing.Point(255, 36)
        Me.lblNombreDeLocalizacion.Name = "lblNombreDeLocalizacion"
        Me.lblNombreDeLocalizacion.Size = New System.Drawing.Size(318, 19)
        Me.lblNombreDeLocalizacion.TabIndex = 7
        Me.lblNombreDeLocalizacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdPVDeLocalizacion
        '
        Me.cmdPVDeLocalizacion.Image = CType(resources.GetObject("cmdPVDeLocalizacion.Image"), System.Drawing.Image)
        Me.cmdPVDeLocalizacion.Location = New System.Drawing.Point(225, 33)
        Me.cmdPVDeLocalizacion.Name = "cmdPVDeLocalizacion"
        Me.cmdPVDeLocalizacion.Size = New System.Drawing.Size(23, 23)
        Me.cmdPVDeLocalizacion.TabIndex = 6
        Me.cmdPVDeLocalizacion.TabStop = False
        Me.cmdPVDeLocalizacion.UseVisualStyleBackColor = True
        '
        'txtDeLocalizacion
        '
        Me.txtDeLocalizacion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDeLocalizacion.Location = New System.Drawing.Point(115, 34)
        Me.txtDeLocalizacion.MaxLength = 10
        Me.txtDeLocalizacion.Name = "txtDeLocalizacion"
        Me.txtDeLocalizacion.Size = New System.Drawing.Size(104, 20)
        Me.txtDeLocalizacion.TabIndex = 5
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(9, 39)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(89, 15)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "De Localización"
        '
        'lblFecha
        '
        Me.lblFecha.AutoSize = True
        Me.lblFecha.Location = New System.Drawing.Point(346, 18)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(120, 13)
        Me.lblFecha.TabIndex = 2
        Me.lblFecha.Text = "Fecha de Transferencia"
        '
        'lblDescripcionDeArticulo
        '
        Me.lblDescripcionDeArticulo.BackColor = System.Drawing.Color.White
        Me.lblDescripcionDeArticulo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescripcionDeArticulo.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblDescripcionDeArticulo.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDescripcionDeArticulo.Location = New System.Drawing.Point(255, 60)
        Me.lblDescripcionDeArticulo.Name = "lblDescripcionDeArticulo"
        Me.lblDescripcionDeArticulo.Size = New System.Drawing.Size(318, 19)
        Me.lblDescripcionDeArticulo.TabIndex = 11
        Me.lblDescripcionDeArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdPVArticulos
        '
        Me.cmdPVArticulos.Image = CType(resources.GetObject("cmdPVArticulos.Image"), System.Drawing.Image)
        Me.cmdPVArticulos.Location = New System.Drawing.Point(225, 59)
        Me.cmdPVArticulos.Name = "cmdPVArticulos"
        Me.cmdPVArticulos.Size = New System.Drawing.Size(23, 23)
        Me.cmdPVArticulos.TabIndex = 10
        Me.cmdPVArticulos.TabStop = False
        Me.cmdPVArticulos.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Cla&ve de Artículo"
        '
        'txtArticuloID
        '
        Me.txtArticuloID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtArticuloID.Location = New System.Drawing.Point(115, 59)
        Me.txtArticuloID.MaxLength = 10
        Me.txtArticuloID.Name = "txtArticuloID"
        Me.txtArticuloID.Size = New System.Drawing.Size(104, 20)
        Me.txtArticuloID.TabIndex = 9
        '
        'lblNoDeLote
        '
        Me.lblNoDeLote.AutoSize = True
        Me.lblNoDeLote.Location = New System.Drawing.Point(9, 18)
        Me.lblNoDeLote.Name = "lblNoDeLote"
        Me.lblNoDeLote.Size = New System.Drawing.Size(59, 13)
        Me.lblNoDeLote.TabIndex = 0
        Me.lblNoDeLote.Text = "Referencia"
        '
        'txtReferencia
        '
        Me.txtReferencia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtReferencia.Location = New System.Drawing.Point(115, 10)
        Me.txtReferencia.MaxLength = 10
        Me.txtReferencia.Name = "txtReferencia"
        Me.txtReferencia.Size = New System.Drawing.Size(104, 20)
        Me.txtReferencia.TabIndex = 1
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAceptar.Location = New System.Drawing.Point(422, 10)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(70, 29)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(498, 10)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(80, 29)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'dtpFecha
        '
        Me.dtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFecha.Location = New System.Drawing.Point(472, 10)
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Size = New System.Drawing.Size(100, 20)
        Me.dtpFecha.TabIndex = 3
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmdAceptar)
        Me.Panel2.Controls.Add(Me.cmdCancelar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 223)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(590, 48)
        Me.Panel2.TabIndex = 29
        '
        'numExistencia
        '
        Me.numExistencia.DecimalPlaces = 2
        Me.numExistencia.Enabled = False
        Me.numExistencia.Location = New System.Drawing.Point(115, 133)
        Me.numExistencia.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numExistencia.Name = "numExistencia"
        Me.numExistencia.Size = New System.Drawing.Size(104, 20)
        Me.numExistencia.TabIndex = 20
        Me.numExistencia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numExistencia.ThousandsSeparator = True
        '
        'lblExistencia
        '
        Me.lblExistencia.AutoSize = True
        Me.lblExistencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExistencia.Location = New System.Drawing.Point(9, 138)
        Me.lblExistencia.Name = "lblExistencia"
        Me.lblExistencia.Size = New System.Drawing.Size(58, 15)
        Me.lblExistencia.TabIndex = 19
        Me.lblExistencia.Text = "Existencia"
        '
        'frmAgregarEditarTransferDeInventario
        '
        Me.AcceptButton = Me.cmdAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(590, 271)
        Me.Controls.Add(Me.numExistencia)
        Me.Controls.Add(Me.lblExistencia)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.numImporte)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.numCostoUnitario)
        Me.Controls.Add(Me.lblPctjeUtilidad)
        Me.Controls.Add(Me.numCantidad)
        Me.Controls.Add(Me.lblNombreDeUnidadDeMedida)
        Me.Controls.Add(Me.txtUnidadDeMedida)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblNombreALocalizacion)
        Me.Controls.Add(Me.cmdPVALocalizacion)
        Me.Controls.Add(Me.txtALocalizacion)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.lblNombreDeLocalizacion)
        Me.Controls.Add(Me.cmdPVDeLocalizacion)
        Me.Controls.Add(Me.txtDeLocalizacion)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.lblFecha)
        Me.Controls.Add(Me.lblDescripcionDeArticulo)
        Me.Controls.Add(Me.cmdPVArticulos)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtArticuloID)
        Me.Controls.Add(Me.lblNoDeLote)
        Me.Controls.Add(Me.txtReferencia)
        Me.Controls.Add(Me.dtpFecha)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAgregarEditarTransferDeInventario"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Agregar/Editar Transferencia de Inventario"
        CType(Me.numImporte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCostoUnitario, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCantidad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.numExistencia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents numImporte As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents numCostoUnitario As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblPctjeUtilidad As System.Windows.Forms.Label
    Friend WithEvents numCantidad As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblNombreDeUnidadDeMedida As System.Windows.Forms.Label
    Friend WithEvents txtUnidadDeMedida As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblNombreALocalizacion As System.Windows.Forms.Label
    Friend WithEvents cmdPVALocalizacion As System.Windows.Forms.Button
    Friend WithEvents txtALocalizacion As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblNombreDeLocalizacion As System.Windows.Forms.Label
    Friend WithEvents cmdPVDeLocalizacion As System.Windows.Forms.Button
    Friend WithEvents txtDeLocalizacion As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblFecha As System.Windows.Forms.Label
    Friend WithEvents lblDescripcionDeArticulo As System.Windows.Forms.Label
    Friend WithEvents cmdPVArticulos As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtArticuloID As System.Windows.Forms.TextBox
    Friend WithEvents lblNoDeLote As System.Windows.Forms.Label
    Friend WithEvents txtReferencia As System.Windows.Forms.TextBox
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents dtpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents numExistencia As NumericUpDown
    Friend WithEvents lblExistencia As Label
End Class
