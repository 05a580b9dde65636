<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAgregarEditarRefaccionOS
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAgregarEditarRefaccionOS))
        Me.txtDescripcion = New System.Windows.Forms.Label
        Me.cmdClaveArticuloPV = New System.Windows.Forms.Button
        Me.txtArticuloID = New System.Windows.Forms.TextBox
        Me.lblClaveDeArticulo = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cmdAceptar = New System.Windows.Forms.Button
        Me.cmdCancelar = New System.Windows.Forms.Button
        Me.lblNombreDeUnidadDeMedida = New System.Windows.Forms.Label
        Me.txtUnidadDeMedida = New System.Windows.Forms.TextBox
        Me.lblUnidadDeMedida = New System.Windows.Forms.Label
        Me.lblNombreAlmacen = New System.Windows.Forms.Label
        Me.cmdPVAlmacenes = New System.Windows.Forms.Button
        Me.txtAlmacen = New System.Windows.Forms.TextBox
        Me.lblAlmacen = New System.Windows.Forms.Label
        Me.lblNombreLocalizacion = New System.Windows.Forms.Label
        Me.cmdPVLocalizaciones = New System.Windows.Forms.Button
        Me.txtLocalizacion = New System.Windows.Forms.TextBox
        Me.lblLocalizacion = New System.Windows.Forms.Label
        Me.lblImporte = New System.Windows.Forms.Label
        Me.numImporte = New System.Windows.Forms.NumericUpDown
        Me.lblCostoUnitario = New System.Windows.Forms.Label
        Me.numCostoUnitario = New System.Windows.Forms.NumericUpDown
        Me.lblCantidad = New System.Windows.Forms.Label
        Me.numCantidad = New System.Windows.Forms.NumericUpDown
        Me.lblExistencia = New System.Windows.Forms.Label
        Me.numExistencia = New System.Windows.Forms.NumericUpDown
        Me.lblPrecioUnitario = New System.Windows.Forms.Label
        Me.numPrecioUntario = New System.Windows.Forms.NumericUpDown
        Me.lblFecha = New System.Windows.Forms.Label
        Me.lblReferencia = New System.Windows.Forms.Label
        Me.txtReferencia = New System.Windows.Forms.TextBox
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker
        Me.txtDescripDeSalida = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Panel2.SuspendLayout()
        CType(Me.numImporte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCostoUnitario, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCantidad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numExistencia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPrecioUntario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtDescripcion
        '
        Me.txtDescripcion.BackColor = System.Drawing.Color.White
        Me.txtDescripcion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescripcion.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.txtDescripcion.Location = New System.Drawing.Point(252, 62)
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(252, 19)
        Me.txtDescripcion.TabIndex = 9
        Me.txtDescripcion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdClaveArticuloPV
        '
        Me.cmdClaveArticuloPV.Image = CType(resources.GetObject("cmdClaveArticuloPV.Image"), System.Drawing.Image)
        Me.cmdClaveArticuloPV.Location = New System.Drawing.Point(222, 61)
        Me.cmdClaveArticuloPV.Name = "cmdClaveArticuloPV"
        Me.cmdClaveArticuloPV.Size = New System.Drawing.Size(22, 22)
        Me.cmdClaveArticuloPV.TabIndex = 8
        Me.cmdClaveArticuloPV.UseVisualStyleBackColor = True
        '
        'txtArticuloID
        '
        Me.txtArticuloID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtArticuloID.Location = New System.Drawing.Point(121, 62)
        Me.txtArticuloID.MaxLength = 10
        Me.txtArticuloID.Name = "txtArticuloID"
        Me.txtArticuloID.Size = New System.Drawing.Size(95, 20)
        Me.txtArticuloID.TabIndex = 7
        '
        'lblClaveDeArticulo
        '
        Me.lblClaveDeArticulo.AutoSize = True
        Me.lblClaveDeArticulo.Location = New System.Drawing.Point(12, 69)
        Me.lblClaveDeArticulo.Name = "lblClaveDeArticulo"
        Me.lblClaveDeArticulo.Size = New System.Drawing.Size(89, 13)
        Me.lblClaveDeArticulo.TabIndex = 6
        Me.lblClaveDeArticulo.Text = "Clave de Artículo"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmdAceptar)
        Me.Panel2.Controls.Add(Me.cmdCancelar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 243)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(516, 47)
        Me.Panel2.TabIndex = 31
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAceptar.Location = New System.Drawing.Point(342, 10)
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
        Me.cmdCancelar.Location = New System.Drawing.Point(424, 10)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(80, 27)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'lblNombreDeUnidadDeMedida
        '
        Me.lblNombreDeUnidadDeMedida.BackColor = System.Drawing.Color.White
        Me.lblNombreDeUnidadDeMedida.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombreDeUnidadDeMedida.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblNombreDeUnidadDeMedida.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNombreDeUnidadDeMedida.Location = New System.Drawing.Point(222, 88)
        Me.lblNombreDeUnidadDeMedida.Name = "lblNombreDeUnidadDeMedida"
        Me.lblNombreDeUnidadDeMedida.Size = New System.Drawing.Size(282, 19)
        Me.lblNombreDeUnidadDeMedida.TabIndex = 12
        Me.lblNombreDeUnidadDeMedida.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtUnidadDeMedida
        '
        Me.txtUnidadDeMedida.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUnidadDeMedida.Enabled = False
        Me.txtUnidadDeMedida.Location = New System.Drawing.Point(121, 88)
        Me.txtUnidadDeMedida.MaxLength = 10
        Me.txtUnidadDeMedida.Name = "txtUnidadDeMedida"
        Me.txtUnidadDeMedida.Size = New System.Drawing.Size(95, 20)
        Me.txtUnidadDeMedida.TabIndex = 11
        '
        'lblUnidadDeMedida
        '
        Me.lblUnidadDeMedida.AutoSize = True
        Me.lblUnidadDeMedida.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnidadDeMedida.Location = New System.Drawing.Point(12, 92)
        Me.lblUnidadDeMedida.Name = "lblUnidadDeMedida"
        Me.lblUnidadDeMedida.Size = New System.Drawing.Size(104, 15)
        Me.lblUnidadDeMedida.TabIndex = 10
        Me.lblUnidadDeMedida.Text = "Unidad de Medida"
        '
        'lblNombreAlmacen
        '
        Me.lblNombreAlmacen.BackColor = System.Drawing.Color.White
        Me.lblNombreAlmacen.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombreAlmacen.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblNombreAlmacen.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNombreAlmacen.Location = New System.Drawing.Point(252, 114)
        Me.lblNombreAlmacen.Name = "lblNombreAlmacen"
        Me.lblNombreAlmacen.Size = New System.Drawing.Size(252, 20)
        Me.lblNombreAlmacen.TabIndex = 16
        Me.lblNombreAlmacen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdPVAlmacenes
        '
        Me.cmdPVAlmacenes.Image = CType(resources.GetObject("cmdPVAlmacenes.Image"), System.Drawing.Image)
        Me.cmdPVAlmacenes.Location = New System.Drawing.Point(222, 113)
        Me.cmdPVAlmacenes.Name = "cmdPVAlmacenes"
        Me.cmdPVAlmacenes.Size = New System.Drawing.Size(22, 22)
        Me.cmdPVAlmacenes.TabIndex = 15
        Me.cmdPVAlmacenes.TabStop = False
        Me.cmdPVAlmacenes.UseVisualStyleBackColor = True
        '
        'txtAlmacen
        '
        Me.txtAlmacen.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAlmacen.Location = New System.Drawing.Point(121, 114)
        Me.txtAlmacen.MaxLength = 10
        Me.txtAlmacen.Name = "txtAlmacen"
        Me.txtAlmacen.Size = New System.Drawing.Size(95, 20)
        Me.txtAlmacen.TabIndex = 14
        '
        'lblAlmacen
        '
        Me.lblAlmacen.AutoSize = True
        Me.lblAlmacen.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlmacen.Location = New System.Drawing.Point(12, 116)
        Me.lblAlmacen.Name = "lblAlmacen"
        Me.lblAlmacen.Size = New System.Drawing.Size(57, 15)
        Me.lblAlmacen.TabIndex = 13
        Me.lblAlmacen.Text = "Al&macén "
        '
        'lblNombreLocalizacion
        '
        Me.lblNombreLocalizacion.BackColor = System.Drawing.Color.White
        Me.lblNombreLocalizacion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombreLocalizacion.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblNombreLocalizacion.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNombreLocalizacion.Location = New System.Drawing.Point(252, 141)
        Me.lblNombreLocalizacion.Name = "lblNombreLocalizacion"
        Me.lblNombreLocalizacion.Size = New System.Drawing.Size(252, 19)
        Me.lblNombreLocalizacion.TabIndex = 20
        Me.lblNombreLocalizacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdPVLocalizaciones
        '
        Me.cmdPVLocalizaciones.Image = CType(resources.GetObject("cmdPVLocalizaciones.Image"), System.Drawing.Image)
        Me.cmdPVLocalizaciones.Location = New System.Drawing.Point(222, 139)
        Me.cmdPVLocalizaciones.Name = "cmdPVLocalizaciones"
        Me.cmdPVLocalizaciones.Size = New System.Drawing.Size(22, 22)
        Me.cmdPVLocalizaciones.TabIndex = 19
        Me.cmdPVLocalizaciones.TabStop = False
        Me.cmdPVLocalizaciones.UseVisualStyleBackColor = True
        '
        'txtLocalizacion
        '
        Me.txtLocalizacion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLocalizacion.Location = New System.Drawing.Point(121, 140)
        Me.txtLocalizacion.MaxLength = 10
        Me.txtLocalizacion.Name = "txtLocalizacion"
        Me.txtLocalizacion.Size = New System.Drawing.Size(95, 20)
        Me.txtLocalizacion.TabIndex = 18
        '
        'lblLocalizacion
        '
        Me.lblLocalizacion.AutoSize = True
        Me.lblLocalizacion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocalizacion.Location = New System.Drawing.Point(12, 142)
        Me.lblLocalizacion.Name = "lblLocalizacion"
        Me.lblLocalizacion.Size = New System.Drawing.Size(72, 15)
        Me.lblLocalizacion.TabIndex = 17
        Me.lblLocalizacion.Text = "&Localización"
        '
        'lblImporte
        '
        Me.lblImporte.AutoSize = True
        Me.lblImporte.Location = New System.Drawing.Point(300, 224)
        Me.lblImporte.Name = "lblImporte"
        Me.lblImporte.Size = New System.Drawing.Size(42, 13)
        Me.lblImporte.TabIndex = 29
        Me.lblImporte.Text = "Importe"
        '
        'numImporte
        '
        Me.numImporte.DecimalPlaces = 2
        Me.numImporte.Enabled = False
        Me.numImporte.Location = New System.Drawing.Point(409, 217)
        Me.numImporte.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numImporte.Name = "numImporte"
        Me.numImporte.Size = New System.Drawing.Size(95, 20)
        Me.numImporte.TabIndex = 30
        Me.numImporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numImporte.ThousandsSeparator = True
        '
        'lblCostoUnitario
        '
        Me.lblCostoUnitario.AutoSize = True
        Me.lblCostoUnitario.Location = New System.Drawing.Point(12, 200)
        Me.lblCostoUnitario.Name = "lblCostoUnitario"
        Me.lblCostoUnitario.Size = New System.Drawing.Size(73, 13)
        Me.lblCostoUnitario.TabIndex = 25
        Me.lblCostoUnitario.Text = "Costo Unitario"
        '
        'numCostoUnitario
        '
        Me.numCostoUnitario.DecimalPlaces = 2
        Me.numCostoUnitario.Enabled = False
        Me.numCostoUnitario.Location = New System.Drawing.Point(121, 192)
        Me.numCostoUnitario.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numCostoUnitario.Name = "numCostoUnitario"
        Me.numCostoUnitario.Size = New System.Drawing.Size(95, 20)
        Me.numCostoUnitario.TabIndex = 26
        Me.numCostoUnitario.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCostoUnitario.ThousandsSeparator = True
        '
        'lblCantidad
        '
        Me.lblCantidad.AutoSize = True
        Me.lblCantidad.Location = New System.Drawing.Point(300, 174)
        Me.lblCantidad.Name = "lblCantidad"
        Me.lblCantidad.Size = New System.Drawing.Size(49, 13)
        Me.lblCantidad.TabIndex = 23
        Me.lblCantidad.Text = "Cantidad"
        '
        'numCantidad
        '
        Me.numCantidad.DecimalPlaces = 2
        Me.numCantidad.Location = New System.Drawing.Point(409, 167)
        Me.numCantidad.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numCantidad.Name = "numCantidad"
        Me.numCantidad.Size = New System.Drawing.Size(95, 20)
        Me.numCantidad.TabIndex = 24
        Me.numCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCantidad.ThousandsSeparator = True
        '
        'lblExistencia
        '
        Me.lblExistencia.AutoSize = True
        Me.lblExistencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExistencia.Location = New System.Drawing.Point(12, 172)
        Me.lblExistencia.Name = "lblExistencia"
        Me.lblExistencia.Size = New System.Drawing.Size(58, 15)
        Me.lblExistencia.TabIndex = 21
        Me.lblExistencia.Text = "Existencia"
        '
        'numExistencia
        '
        Me.numExistencia.DecimalPlaces = 2
        Me.numExistencia.Enabled = False
        Me.numExistencia.Location = New System.Drawing.Point(121, 167)
        Me.numExistencia.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numExistencia.Name = "numExistencia"
        Me.numExistencia.Size = New System.Drawing.Size(95, 20)
        Me.numExistencia.TabIndex = 22
        Me.numExistencia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numExistencia.ThousandsSeparator = True
        '
        'lblPrecioUnitario
        '
        Me.lblPrecioUnitario.AutoSize = True
        Me.lblPrecioUnitario.Location = New System.Drawing.Point(300, 199)
        Me.lblPrecioUnitario.Name = "lblPrecioUnitario"
        Me.lblPrecioUnitario.Size = New System.Drawing.Size(76, 13)
        Me.lblPrecioUnitario.TabIndex = 27
        Me.lblPrecioUnitario.Text = "Precio Unitario"
        '
        'numPrecioUntario
        '
        Me.numPrecioUntario.DecimalPlaces = 2
        Me.numPrecioUntario.Location = New System.Drawing.Point(409, 191)
        Me.numPrecioUntario.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numPrecioUntario.Name = "numPrecioUntario"
        Me.numPrecioUntario.Size = New System.Drawing.Size(95, 20)
        Me.numPrecioUntario.TabIndex = 28
        Me.numPrecioUntario.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numPrecioUntario.ThousandsSeparator = True
        '
        'lblFecha
        '
        Me.lblFecha.AutoSize = True
        Me.lblFecha.Location = New System.Drawing.Point(358, 19)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(40, 13)
        Me.lblFecha.TabIndex = 2
        Me.lblFecha.Text = "Fecha "
        '
        'lblReferencia
        '
        Me.lblReferencia.AutoSize = True
        Me.lblReferencia.Location = New System.Drawing.Point(12, 20)
        Me.lblReferencia.Name = "lblReferencia"
        Me.lblReferencia.Size = New System.Drawing.Size(59, 13)
        Me.lblReferencia.TabIndex = 0
        Me.lblReferencia.Text = "Referencia"
        '
        'txtReferencia
        '
        Me.txtReferencia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtReferencia.Location = New System.Drawing.Point(121, 12)
        Me.txtReferencia.MaxLength = 10
        Me.txtReferencia.Name = "txtReferencia"
        Me.txtReferencia.Size = New System.Drawing.Size(95, 20)
        Me.txtReferencia.TabIndex = 1
        '
        'dtpFecha
        '
        Me.dtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFecha.Location = New System.Drawing.Point(404, 13)
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Size = New System.Drawing.Size(100, 20)
        Me.dtpFecha.TabIndex = 3
        '
        'txtDescripDeSalida
        '
        Me.txtDescripDeSalida.Location = New System.Drawing.Point(121, 38)
        Me.txtDescripDeSalida.MaxLength = 100
        Me.txtDescripDeSalida.Name = "txtDescripDeSalida"
        Me.txtDescripDeSalida.Size = New System.Drawing.Size(383, 20)
        Me.txtDescripDeSalida.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 15)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Observaciones"
        '
        'frmAgregarEditarRefaccionOS
        '
        Me.AcceptButton = Me.cmdAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(516, 290)
        Me.Controls.Add(Me.txtDescripDeSalida)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblFecha)
        Me.Controls.Add(Me.lblReferencia)
        Me.Controls.Add(Me.txtReferencia)
        Me.Controls.Add(Me.dtpFecha)
        Me.Controls.Add(Me.lblPrecioUnitario)
        Me.Controls.Add(Me.numPrecioUntario)
        Me.Controls.Add(Me.numExistencia)
        Me.Controls.Add(Me.lblExistencia)
        Me.Controls.Add(Me.lblImporte)
        Me.Controls.Add(Me.numImporte)
        Me.Controls.Add(Me.lblCostoUnitario)
        Me.Controls.Add(Me.numCostoUnitario)
        Me.Controls.Add(Me.lblCantidad)
        Me.Controls.Add(Me.numCantidad)
        Me.Controls.Add(Me.lblNombreLocalizacion)
        Me.Controls.Add(Me.cmdPVLocalizaciones)
        Me.Controls.Add(Me.txtLocalizacion)
        Me.Controls.Add(Me.lblLocalizacion)
        Me.Controls.Add(Me.lblNombreAlmacen)
        Me.Controls.Add(Me.cmdPVAlmacenes)
        Me.Controls.Add(Me.txtAlmacen)
        Me.Controls.Add(Me.lblAlmacen)
        Me.Controls.Add(Me.lblNombreDeUnidadDeMedida)
        Me.Controls.Add(Me.txtUnidadDeMedida)
        Me.Controls.Add(Me.lblUnidadDeMedida)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.cmdClaveArticuloPV)
        Me.Controls.Add(Me.txtArticuloID)
        Me.Controls.Add(Me.lblClaveDeArticulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAgregarEditarRefaccionOS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Agregar/Editar Refacción"
        Me.Panel2.ResumeLayout(False)
        CType(Me.numImporte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCostoUnitario, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCantidad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numExistencia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPrecioUntario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDescripcion As System.Windows.Forms.Label
    Friend WithEvents cmdClaveArticuloPV As System.Windows.Forms.Button
    Friend WithEvents txtArticuloID As System.Windows.Forms.TextBox
    Friend WithEvents lblClaveDeArticulo As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents lblNombreDeUnidadDeMedida As System.Windows.Forms.Label
    Friend WithEvents txtUnidadDeMedida As System.Windows.Forms.TextBox
    Friend WithEvents lblUnidadDeMedida As System.Windows.Forms.Label
    Friend WithEvents lblNombreAlmacen As System.Windows.Forms.Label
    Friend WithEvents cmdPVAlmacenes As System.Windows.Forms.Button
    Friend WithEvents txtAlmacen As System.Windows.Forms.TextBox
    Friend WithEvents lblAlmacen As System.Windows.Forms.Label
    Friend WithEvents lblNombreLocalizacion As System.Windows.Forms.Label
    Friend WithEvents cmdPVLocalizaciones As System.Windows.Forms.Button
    Friend WithEvents txtLocalizacion As System.Windows.Forms.TextBox
    Friend WithEvents lblLocalizacion As System.Windows.Forms.Label
    Friend WithEvents lblImporte As System.Windows.Forms.Label
    Friend WithEvents numImporte As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCostoUnitario As System.Windows.Forms.Label
    Friend WithEvents numCostoUnitario As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCantidad As System.Windows.Forms.Label
    Friend WithEvents numCantidad As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblExistencia As System.Windows.Forms.Label
    Friend WithEvents numExistencia As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblPrecioUnitario As System.Windows.Forms.Label
    Friend WithEvents numPrecioUntario As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblFecha As System.Windows.Forms.Label
    Friend WithEvents lblReferencia As System.Windows.Forms.Label
    Friend WithEvents txtReferencia As System.Windows.Forms.TextBox
    Friend WithEvents dtpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtDescripDeSalida As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
