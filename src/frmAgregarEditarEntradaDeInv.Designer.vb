<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmAgregarEditarEntradaDeInv
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAgregarEditarEntradaDeInv))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.lblNoDeLote = New System.Windows.Forms.Label()
        Me.txtReferencia = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtArticuloID = New System.Windows.Forms.TextBox()
        Me.cmdPVArticulos = New System.Windows.Forms.Button()
        Me.lblDescripcionDeArticulo = New System.Windows.Forms.Label()
        Me.lblFecha = New System.Windows.Forms.Label()
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.lblNombreLocalizacion = New System.Windows.Forms.Label()
        Me.cmdPVLocalizaciones = New System.Windows.Forms.Button()
        Me.txtLocalizacion = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblNombreAlmacen = New System.Windows.Forms.Label()
        Me.cmdPVAlmacenes = New System.Windows.Forms.Button()
        Me.txtAlmacen = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtUnidadDeMedida = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblNombreDeUnidadDeMedida = New System.Windows.Forms.Label()
        Me.lblPctjeUtilidad = New System.Windows.Forms.Label()
        Me.numCantidad = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.numCostoUnitario = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.numImporte = New System.Windows.Forms.NumericUpDown()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel2.SuspendLayout()
        CType(Me.numCantidad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCostoUnitario, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numImporte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmdAceptar)
        Me.Panel2.Controls.Add(Me.cmdCancelar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 225)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(588, 48)
        Me.Panel2.TabIndex = 27
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAceptar.Location = New System.Drawing.Point(420, 10)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(70, 29)
        Me.cmdAceptar.TabIndex = 27
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(496, 10)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(80, 29)
        Me.cmdCancelar.TabIndex = 28
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'lblNoDeLote
        '
        Me.lblNoDeLote.AutoSize = True
        Me.lblNoDeLote.Location = New System.Drawing.Point(9, 28)
        Me.lblNoDeLote.Name = "lblNoDeLote"
        Me.lblNoDeLote.Size = New System.Drawing.Size(62, 15)
        Me.lblNoDeLote.TabIndex = 0
        Me.lblNoDeLote.Text = "Referencia"
        '
        'txtReferencia
        '
        Me.txtReferencia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtReferencia.Location = New System.Drawing.Point(115, 20)
        Me.txtReferencia.MaxLength = 10
        Me.txtReferencia.Name = "txtReferencia"
        Me.txtReferencia.Size = New System.Drawing.Size(104, 23)
        Me.txtReferencia.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 15)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Cla&ve de Artículo"
        '
        'txtArticuloID
        '
        Me.txtArticuloID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtArticuloID.Location = New System.Drawing.Point(115, 49)
        Me.txtArticuloID.MaxLength = 10
        Me.txtArticuloID.Name = "txtArticuloID"
        Me.txtArticuloID.Size = New System.Drawing.Size(104, 23)
        Me.txtArticuloID.TabIndex = 5
        '
        'cmdPVArticulos
        '
        Me.cmdPVArticulos.Image = CType(resources.GetObject("cmdPVArticulos.Image"), System.Drawing.Image)
        Me.cmdPVArticulos.Location = New System.Drawing.Point(225, 49)
        Me.cmdPVArticulos.Name = "cmdPVArticulos"
        Me.cmdPVArticulos.Size = New System.Drawing.Size(24, 25)
        Me.cmdPVArticulos.TabIndex = 6
        Me.cmdPVArticulos.TabStop = False
        Me.cmdPVArticulos.UseVisualStyleBackColor = True
        '
        'lblDescripcionDeArticulo
        '
        Me.lblDescripcionDeArticulo.BackColor = System.Drawing.Color.White
        Me.lblDescripcionDeArticulo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescripcionDeArticulo.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblDescripcionDeArticulo.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDescripcionDeArticulo.Location = New System.Drawing.Point(255, 51)
        Me.lblDescripcionDeArticulo.Name = "lblDescripcionDeArticulo"
        Me.lblDescripcionDeArticulo.Size = New System.Drawing.Size(318, 21)
        Me.lblDescripcionDeArticulo.TabIndex = 7
        Me.lblDescripcionDeArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFecha
        '
        Me.lblFecha.AutoSize = True
        Me.lblFecha.Location = New System.Drawing.Point(365, 28)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(97, 15)
        Me.lblFecha.TabIndex = 2
        Me.lblFecha.Text = "Fecha de Entrada"
        '
        'dtpFecha
        '
        Me.dtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFecha.Location = New System.Drawing.Point(472, 20)
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Size = New System.Drawing.Size(100, 23)
        Me.dtpFecha.TabIndex = 3
        '
        'lblNombreLocalizacion
        '
        Me.lblNombreLocalizacion.BackColor = System.Drawing.Color.White
        Me.lblNombreLocalizacion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombreLocalizacion.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblNombreLocalizacion.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNombreLocalizacion.Location = New System.Drawing.Point(255, 134)
        Me.lblNombreLocalizacion.Name = "lblNombreLocalizacion"
        Me.lblNombreLocalizacion.Size = New System.Drawing.Size(318, 21)
        Me.lblNombreLocalizacion.TabIndex = 18
        Me.lblNombreLocalizacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdPVLocalizaciones
        '
        Me.cmdPVLocalizaciones.Image = CType(resources.GetObject("cmdPVLocalizaciones.Image"), System.Drawing.Image)
        Me.cmdPVLocalizaciones.Location = New System.Drawing.Point(225, 133)
        Me.cmdPVLocalizaciones.Name = "cmdPVLocalizaciones"
        Me.cmdPVLocalizaciones.Size = New System.Drawing.Size(23, 23)
        Me.cmdPVLocalizaciones.TabIndex = 17
        Me.cmdPVLocalizaciones.TabStop = False
        Me.cmdPVLocalizaciones.UseVisualStyleBackColor = True
        '
        'txtLocalizacion
        '
        Me.txtLocalizacion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLocalizacion.Location = New System.Drawing.Point(115, 134)
        Me.txtLocalizacion.MaxLength = 10
        Me.txtLocalizacion.Name = "txtLocalizacion"
        Me.txtLocalizacion.Size = New System.Drawing.Size(104, 23)
        Me.txtLocalizacion.TabIndex = 16
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(9, 139)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 15)
        Me.Label13.TabIndex = 15
        Me.Label13.Text = "&Localización"
        '
        'lblNombreAlmacen
        '
        Me.lblNombreAlmacen.BackColor = System.Drawing.Color.White
        Me.lblNombreAlmacen.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombreAlmacen.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblNombreAlmacen.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNombreAlmacen.Location = New System.Drawing.Point(255, 107)
        Me.lblNombreAlmacen.Name = "lblNombreAlmacen"
        Me.lblNombreAlmacen.Size = New System.Drawing.Size(318, 21)
        Me.lblNombreAlmacen.TabIndex = 14
        Me.lblNombreAlmacen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdPVAlmacenes
        '
        Me.cmdPVAlmacenes.Image = CType(resources.GetObject("cmdPVAlmacenes.Image"), System.Drawing.Image)
        Me.cmdPVAlmacenes.Location = New System.Drawing.Point(225, 106)
        Me.cmdPVAlmacenes.Name = "cmdPVAlmacenes"
        Me.cmdPVAlmacenes.Size = New System.Drawing.Size(23, 23)
        Me.cmdPVAlmacenes.TabIndex = 13
        Me.cmdPVAlmacenes.TabStop = False
        Me.cmdPVAlmacenes.UseVisualStyleBackColor = True
        '
        'txtAlmacen
        '
        Me.txtAlmacen.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAlmacen.Location = New System.Drawing.Point(115, 107)
        Me.txtAlmacen.MaxLength = 10
        Me.txtAlmacen.Name = "txtAlmacen"
        Me.txtAlmacen.Size = New System.Drawing.Size(104, 23)
        Me.txtAlmacen.TabIndex = 12
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(9, 112)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(57, 15)
        Me.Label15.TabIndex = 11
        Me.Label15.Text = "Al&macén "
        '
        'txtUnidadDeMedida
        '
        Me.txtUnidadDeMedida.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUnidadDeMedida.Enabled = False
        Me.txtUnidadDeMedida.Location = New System.Drawing.Point(115, 78)
        Me.txtUnidadDeMedida.MaxLength = 10
        Me.txtUnidadDeMedida.Name = "txtUnidadDeMedida"
        Me.txtUnidadDeMedida.Size = New System.Drawing.Size(104, 23)
        Me.txtUnidadDeMedida.TabIndex = 9
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(9, 83)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(104, 15)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Unidad de Medida"
        '
        'lblNombreDeUnidadDeMedida
        '
        Me.lblNombreDeUnidadDeMedida.BackColor = System.Drawing.Color.White
        Me.lblNombreDeUnidadDeMedida.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombreDeUnidadDeMedida.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblNombreDeUnidadDeMedida.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNombreDeUnidadDeMedida.Location = New System.Drawing.Point(255, 79)
        Me.lblNombreDeUnidadDeMedida.Name = "lblNombreDeUnidadDeMedida"
        Me.lblNombreDeUnidadDeMedida.Size = New System.Drawing.Size(318, 21)
        Me.lblNombreDeUnidadDeMedida.TabIndex = 10
        Me.lblNombreDeUnidadDeMedida.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPctjeUtilidad
        '
        Me.lblPctjeUtilidad.AutoSize = True
        Me.lblPctjeUtilidad.Location = New System.Drawing.Point(9, 171)
        Me.lblPctjeUtilidad.Name = "lblPctjeUtilidad"
        Me.lblPctjeUtilidad.Size = New System.Drawing.Size(55, 15)
        Me.lblPctjeUtilidad.TabIndex = 19
        Me.lblPctjeUtilidad.Text = "Cantidad"
        '
        'numCantidad
        '
        Me.numCantidad.DecimalPlaces = 2
        Me.numCantidad.Location = New System.Drawing.Point(115, 163)
        Me.numCantidad.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.numCantidad.Name = "numCantidad"
        Me.numCantidad.Size = New System.Drawing.Size(104, 23)
        Me.numCantidad.TabIndex = 20
        Me.numCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCantidad.ThousandsSeparator = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(224, 171)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 15)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Costo Unitario"
        '
        'numCostoUnitario
        '
        Me.numCostoUnitario.DecimalPlaces = 2
        Me.numCostoUnitario.Location = New System.Drawing.Point(313, 163)
        Me.numCostoUnitario.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.numCostoUnitario.Name = "numCostoUnitario"
        Me.numCostoUnitario.Size = New System.Drawing.Size(95, 23)
        Me.numCostoUnitario.TabIndex = 22
        Me.numCostoUnitario.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCostoUnitario.ThousandsSeparator = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(417, 171)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 15)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Importe"
        '
        'numImporte
        '
        Me.numImporte.DecimalPlaces = 2
        Me.numImporte.Enabled = False
        Me.numImporte.Location = New System.Drawing.Point(472, 163)
        Me.numImporte.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.numImporte.Name = "numImporte"
        Me.numImporte.Size = New System.Drawing.Size(104, 23)
        Me.numImporte.TabIndex = 24
        Me.numImporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numImporte.ThousandsSeparator = True
        '
        'txtDescripcion
        '
        Me.txtDescripcion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescripcion.Location = New System.Drawing.Point(115, 192)
        Me.txtDescripcion.MaxLength = 100
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(461, 23)
        Me.txtDescripcion.TabIndex = 26
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(9, 197)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 15)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Observaciones"
        '
        'frmAgregarEditarEntradaDeInv
        '
        Me.AcceptButton = Me.cmdAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(588, 273)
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
        Me.Controls.Add(Me.lblNombreLocalizacion)
        Me.Controls.Add(Me.cmdPVLocalizaciones)
        Me.Controls.Add(Me.txtLocalizacion)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.lblNombreAlmacen)
        Me.Controls.Add(Me.cmdPVAlmacenes)
        Me.Controls.Add(Me.txtAlmacen)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.lblFecha)
        Me.Controls.Add(Me.dtpFecha)
        Me.Controls.Add(Me.lblDescripcionDeArticulo)
        Me.Controls.Add(Me.cmdPVArticulos)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtArticuloID)
        Me.Controls.Add(Me.lblNoDeLote)
        Me.Controls.Add(Me.txtReferencia)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAgregarEditarEntradaDeInv"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Agregar/Editar Entrada de Inventario"
        Me.Panel2.ResumeLayout(False)
        CType(Me.numCantidad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCostoUnitario, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numImporte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel2 As Panel
    Friend WithEvents lblNoDeLote As Label
    Friend WithEvents txtReferencia As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtArticuloID As TextBox
    Friend WithEvents cmdPVArticulos As Button
    Friend WithEvents lblDescripcionDeArticulo As Label
    Friend WithEvents lblFecha As Label
    Friend WithEvents dtpFecha As DateTimePicker
    Friend WithEvents lblNombreLocalizacion As Label
    Friend WithEvents cmdPVLocalizaciones As Button
    Friend WithEvents txtLocalizacion As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents lblNombreAlmacen As Label
    Friend WithEvents cmdPVAlmacenes As Button
    Friend WithEvents txtAlmacen As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents txtUnidadDeMedida As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents lblNombreDeUnidadDeMedida As Label
    Friend WithEvents lblPctjeUtilidad As Label
    Friend WithEvents numCantidad As NumericUpDown
    Friend WithEvents Label3 As Label
    Friend WithEvents numCostoUnitario As NumericUpDown
    Friend WithEvents Label4 As Label
    Friend WithEvents numImporte As NumericUpDown
    Friend WithEvents txtDescripcion As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents cmdAceptar As Button
    Friend WithEvents cmdCancelar As Button
End Class
