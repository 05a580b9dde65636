<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAgregarEditarPartidaFactura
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAgregarEditarPartidaFactura))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.numImporte = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.numCostoUnitario = New System.Windows.Forms.NumericUpDown()
        Me.lblPctjeUtilidad = New System.Windows.Forms.Label()
        Me.numCantidad = New System.Windows.Forms.NumericUpDown()
        Me.lblNombreDeUnidadDeMedida = New System.Windows.Forms.Label()
        Me.txtUnidadDeMedida = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblDescripcionDeArticulo = New System.Windows.Forms.Label()
        Me.cmdPVArticulos = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtArticuloID = New System.Windows.Forms.TextBox()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.lblDescripcion = New System.Windows.Forms.Label()
        Me.lblNombreLocalizacion = New System.Windows.Forms.Label()
        Me.cmdPVLocalizaciones = New System.Windows.Forms.Button()
        Me.txtLocalizacion = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblNombreAlmacen = New System.Windows.Forms.Label()
        Me.cmdPVAlmacenes = New System.Windows.Forms.Button()
        Me.txtAlmacen = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblPrecioU = New System.Windows.Forms.Label()
        Me.numPrecioU = New System.Windows.Forms.NumericUpDown()
        Me.numExistencia = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel2.SuspendLayout()
        CType(Me.numImporte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCostoUnitario, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCantidad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPrecioU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numExistencia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmdAceptar)
        Me.Panel2.Controls.Add(Me.cmdCancelar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 215)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(888, 55)
        Me.Panel2.TabIndex = 27
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAceptar.Location = New System.Drawing.Point(692, 12)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(82, 33)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(780, 12)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(93, 33)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(696, 187)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 15)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Importe"
        '
        'numImporte
        '
        Me.numImporte.DecimalPlaces = 2
        Me.numImporte.Enabled = False
        Me.numImporte.Location = New System.Drawing.Point(752, 185)
        Me.numImporte.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numImporte.Name = "numImporte"
        Me.numImporte.Size = New System.Drawing.Size(121, 23)
        Me.numImporte.TabIndex = 26
        Me.numImporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numImporte.ThousandsSeparator = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(262, 187)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 15)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Costo Unitario"
        '
        'numCostoUnitario
        '
        Me.numCostoUnitario.DecimalPlaces = 2
        Me.numCostoUnitario.Enabled = False
        Me.numCostoUnitario.Location = New System.Drawing.Point(355, 185)
        Me.numCostoUnitario.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numCostoUnitario.Name = "numCostoUnitario"
        Me.numCostoUnitario.Size = New System.Drawing.Size(111, 23)
        Me.numCostoUnitario.TabIndex = 22
        Me.numCostoUnitario.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCostoUnitario.ThousandsSeparator = True
        '
        'lblPctjeUtilidad
        '
        Me.lblPctjeUtilidad.AutoSize = True
        Me.lblPctjeUtilidad.Location = New System.Drawing.Point(9, 187)
        Me.lblPctjeUtilidad.Name = "lblPctjeUtilidad"
        Me.lblPctjeUtilidad.Size = New System.Drawing.Size(55, 15)
        Me.lblPctjeUtilidad.TabIndex = 19
        Me.lblPctjeUtilidad.Text = "Cantidad"
        '
        'numCantidad
        '
        Me.numCantidad.DecimalPlaces = 2
        Me.numCantidad.Location = New System.Drawing.Point(134, 185)
        Me.numCantidad.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numCantidad.Name = "numCantidad"
        Me.numCantidad.Size = New System.Drawing.Size(121, 23)
        Me.numCantidad.TabIndex = 20
        Me.numCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCantidad.ThousandsSeparator = True
        '
        'lblNombreDeUnidadDeMedida
        '
        Me.lblNombreDeUnidadDeMedida.BackColor = System.Drawing.Color.White
        Me.lblNombreDeUnidadDeMedida.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombreDeUnidadDeMedida.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblNombreDeUnidadDeMedida.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNombreDeUnidadDeMedida.Location = New System.Drawing.Point(297, 127)
        Me.lblNombreDeUnidadDeMedida.Name = "lblNombreDeUnidadDeMedida"
        Me.lblNombreDeUnidadDeMedida.Size = New System.Drawing.Size(576, 24)
        Me.lblNombreDeUnidadDeMedida.TabIndex = 16
        Me.lblNombreDeUnidadDeMedida.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtUnidadDeMedida
        '
        Me.txtUnidadDeMedida.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUnidadDeMedida.Enabled = False
        Me.txtUnidadDeMedida.Location = New System.Drawing.Point(134, 127)
        Me.txtUnidadDeMedida.MaxLength = 10
        Me.txtUnidadDeMedida.Name = "txtUnidadDeMedida"
        Me.txtUnidadDeMedida.Size = New System.Drawing.Size(121, 23)
        Me.txtUnidadDeMedida.TabIndex = 15
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(10, 129)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(104, 15)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "Unidad de Medida"
        '
        'lblDescripcionDeArticulo
        '
        Me.lblDescripcionDeArticulo.BackColor = System.Drawing.Color.White
        Me.lblDescripcionDeArticulo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescripcionDeArticulo.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblDescripcionDeArticulo.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDescripcionDeArticulo.Location = New System.Drawing.Point(296, 10)
        Me.lblDescripcionDeArticulo.Name = "lblDescripcionDeArticulo"
        Me.lblDescripcionDeArticulo.Size = New System.Drawing.Size(576, 24)
        Me.lblDescripcionDeArticulo.TabIndex = 3
        Me.lblDescripcionDeArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdPVArticulos
        '
        Me.cmdPVArticulos.Image = CType(resources.GetObject("cmdPVArticulos.Image"), System.Drawing.Image)
        Me.cmdPVArticulos.Location = New System.Drawing.Point(262, 9)
        Me.cmdPVArticulos.Name = "cmdPVArticulos"
        Me.cmdPVArticulos.Size = New System.Drawing.Size(27, 27)
        Me.cmdPVArticulos.TabIndex = 2
        Me.cmdPVArticulos.TabStop = False
        Me.cmdPVArticulos.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Cla&ve de Artículo"
        '
        'txtArticuloID
        '
        Me.txtArticuloID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtArticuloID.Location = New System.Drawing.Point(134, 10)
        Me.txtArticuloID.MaxLength = 10
        Me.txtArticuloID.Name = "txtArticuloID"
        Me.txtArticuloID.Size = New System.Drawing.Size(121, 23)
        Me.txtArticuloID.TabIndex = 1
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Location = New System.Drawing.Point(133, 40)
        Me.txtDescripcion.MaxLength = 100
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(739, 23)
        Me.txtDescripcion.TabIndex = 5
        '
        'lblDescripcion
        '
        Me.lblDescripcion.AutoSize = True
        Me.lblDescripcion.Location = New System.Drawing.Point(9, 44)
        Me.lblDescripcion.Name = "lblDescripcion"
        Me.lblDescripcion.Size = New System.Drawing.Size(72, 15)
        Me.lblDescripcion.TabIndex = 4
        Me.lblDescripcion.Text = "Descripción:"
        '
        'lblNombreLocalizacion
        '
        Me.lblNombreLocalizacion.BackColor = System.Drawing.Color.White
        Me.lblNombreLocalizacion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombreLocalizacion.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblNombreLocalizacion.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNombreLocalizacion.Location = New System.Drawing.Point(297, 97)
        Me.lblNombreLocalizacion.Name = "lblNombreLocalizacion"
        Me.lblNombreLocalizacion.Size = New System.Drawing.Size(576, 24)
        Me.lblNombreLocalizacion.TabIndex = 13
        Me.lblNombreLocalizacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdPVLocalizaciones
        '
        Me.cmdPVLocalizaciones.Enabled = False
        Me.cmdPVLocalizaciones.Image = CType(resources.GetObject("cmdPVLocalizaciones.Image"), System.Drawing.Image)
        Me.cmdPVLocalizaciones.Location = New System.Drawing.Point(262, 96)
        Me.cmdPVLocalizaciones.Name = "cmdPVLocalizaciones"
        Me.cmdPVLocalizaciones.Size = New System.Drawing.Size(27, 27)
        Me.cmdPVLocalizaciones.TabIndex = 12
        Me.cmdPVLocalizaciones.TabStop = False
        Me.cmdPVLocalizaciones.UseVisualStyleBackColor = True
        '
        'txtLocalizacion
        '
        Me.txtLocalizacion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLocalizacion.Enabled = False
        Me.txtLocalizacion.Location = New System.Drawing.Point(134, 97)
        Me.txtLocalizacion.MaxLength = 10
        Me.txtLocalizacion.Name = "txtLocalizacion"
        Me.txtLocalizacion.Size = New System.Drawing.Size(121, 23)
        Me.txtLocalizacion.TabIndex = 11
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(10, 103)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 15)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "&Localización"
        '
        'lblNombreAlmacen
        '
        Me.lblNombreAlmacen.BackColor = System.Drawing.Color.White
        Me.lblNombreAlmacen.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombreAlmacen.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblNombreAlmacen.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNombreAlmacen.Location = New System.Drawing.Point(297, 67)
        Me.lblNombreAlmacen.Name = "lblNombreAlmacen"
        Me.lblNombreAlmacen.Size = New System.Drawing.Size(576, 24)
        Me.lblNombreAlmacen.TabIndex = 9
        Me.lblNombreAlmacen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdPVAlmacenes
        '
        Me.cmdPVAlmacenes.Enabled = False
        Me.cmdPVAlmacenes.Image = CType(resources.GetObject("cmdPVAlmacenes.Image"), System.Drawing.Image)
        Me.cmdPVAlmacenes.Location = New System.Drawing.Point(262, 66)
        Me.cmdPVAlmacenes.Name = "cmdPVAlmacenes"
        Me.cmdPVAlmacenes.Size = New System.Drawing.Size(27, 27)
        Me.cmdPVAlmacenes.TabIndex = 8
        Me.cmdPVAlmacenes.TabStop = False
        Me.cmdPVAlmacenes.UseVisualStyleBackColor = True
        '
        'txtAlmacen
        '
        Me.txtAlmacen.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAlmacen.Enabled = False
        Me.txtAlmacen.Location = New System.Drawing.Point(134, 67)
        Me.txtAlmacen.MaxLength = 10
        Me.txtAlmacen.Name = "txtAlmacen"
        Me.txtAlmacen.Size = New System.Drawing.Size(121, 23)
        Me.txtAlmacen.TabIndex = 7
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(10, 73)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(57, 15)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "Al&macén "
        '
        'lblPrecioU
        '
        Me.lblPrecioU.AutoSize = True
        Me.lblPrecioU.Location = New System.Drawing.Point(483, 187)
        Me.lblPrecioU.Name = "lblPrecioU"
        Me.lblPrecioU.Size = New System.Drawing.Size(85, 15)
        Me.lblPrecioU.TabIndex = 23
        Me.lblPrecioU.Text = "Precio Unitario"
        '
        'numPrecioU
        '
        Me.numPrecioU.DecimalPlaces = 2
        Me.numPrecioU.Location = New System.Drawing.Point(579, 185)
        Me.numPrecioU.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numPrecioU.Name = "numPrecioU"
        Me.numPrecioU.Size = New System.Drawing.Size(111, 23)
        Me.numPrecioU.TabIndex = 24
        Me.numPrecioU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numPrecioU.ThousandsSeparator = True
        '
        'numExistencia
        '
        Me.numExistencia.DecimalPlaces = 2
        Me.numExistencia.Enabled = False
        Me.numExistencia.Location = New System.Drawing.Point(134, 157)
        Me.numExistencia.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numExistencia.Name = "numExistencia"
        Me.numExistencia.Size = New System.Drawing.Size(121, 23)
        Me.numExistencia.TabIndex = 18
        Me.numExistencia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numExistencia.ThousandsSeparator = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 159)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 15)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Existencia"
        '
        'frmAgregarEditarPartidaFactura
        '
        Me.AcceptButton = Me.cmdAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(888, 270)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.numExistencia)
        Me.Controls.Add(Me.lblPrecioU)
        Me.Controls.Add(Me.numPrecioU)
        Me.Controls.Add(Me.lblNombreLocalizacion)
        Me.Controls.Add(Me.cmdPVLocalizaciones)
        Me.Controls.Add(Me.txtLocalizacion)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.lblNombreAlmacen)
        Me.Controls.Add(Me.cmdPVAlmacenes)
        Me.Controls.Add(Me.txtAlmacen)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.lblDescripcion)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.numImporte)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.numCostoUnitario)
        Me.Controls.Add(Me.lblPctjeUtilidad)
        Me.Controls.Add(Me.numCantidad)
        Me.Controls.Add(Me.lblNombreDeUnidadDeMedida)
        Me.Controls.Add(Me.txtUnidadDeMedida)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblDescripcionDeArticulo)
        Me.Controls.Add(Me.cmdPVArticulos)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtArticuloID)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAgregarEditarPartidaFactura"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Agregar Partida de Factura"
        Me.Panel2.ResumeLayout(False)
        CType(Me.numImporte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCostoUnitario, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCantidad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPrecioU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numExistencia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents numImporte As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents numCostoUnitario As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblPctjeUtilidad As System.Windows.Forms.Label
    Friend WithEvents numCantidad As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblNombreDeUnidadDeMedida As System.Windows.Forms.Label
    Friend WithEvents txtUnidadDeMedida As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblDescripcionDeArticulo As System.Windows.Forms.Label
    Friend WithEvents cmdPVArticulos As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtArticuloID As System.Windows.Forms.TextBox
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents lblDescripcion As System.Windows.Forms.Label
    Friend WithEvents lblNombreLocalizacion As System.Windows.Forms.Label
    Friend WithEvents cmdPVLocalizaciones As System.Windows.Forms.Button
    Friend WithEvents txtLocalizacion As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblNombreAlmacen As System.Windows.Forms.Label
    Friend WithEvents cmdPVAlmacenes As System.Windows.Forms.Button
    Friend WithEvents txtAlmacen As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblPrecioU As System.Windows.Forms.Label
    Friend WithEvents numPrecioU As System.Windows.Forms.NumericUpDown
    Friend WithEvents numExistencia As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
