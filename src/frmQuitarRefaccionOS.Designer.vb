<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuitarRefaccionOS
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQuitarRefaccionOS))
        Me.txtDescripDeSalida = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblFecha = New System.Windows.Forms.Label()
        Me.lblReferencia = New System.Windows.Forms.Label()
        Me.txtReferencia = New System.Windows.Forms.TextBox()
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.numCantAsignada = New System.Windows.Forms.NumericUpDown()
        Me.lblExistencia = New System.Windows.Forms.Label()
        Me.lblCantidad = New System.Windows.Forms.Label()
        Me.numCantidadARegresar = New System.Windows.Forms.NumericUpDown()
        Me.lblNombreLocalizacion = New System.Windows.Forms.Label()
        Me.cmdPVLocalizaciones = New System.Windows.Forms.Button()
        Me.txtLocalizacion = New System.Windows.Forms.TextBox()
        Me.lblLocalizacion = New System.Windows.Forms.Label()
        Me.lblNombreAlmacen = New System.Windows.Forms.Label()
        Me.cmdPVAlmacenes = New System.Windows.Forms.Button()
        Me.txtAlmacen = New System.Windows.Forms.TextBox()
        Me.lblAlmacen = New System.Windows.Forms.Label()
        Me.lblNombreDeUnidadDeMedida = New System.Windows.Forms.Label()
        Me.txtUnidadDeMedida = New System.Windows.Forms.TextBox()
        Me.lblUnidadDeMedida = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.txtDescripcion = New System.Windows.Forms.Label()
        Me.txtArticuloID = New System.Windows.Forms.TextBox()
        Me.lblClaveDeArticulo = New System.Windows.Forms.Label()
        CType(Me.numCantAsignada, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCantidadARegresar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtDescripDeSalida
        '
        Me.txtDescripDeSalida.Enabled = False
        Me.txtDescripDeSalida.Location = New System.Drawing.Point(142, 32)
        Me.txtDescripDeSalida.MaxLength = 100
        Me.txtDescripDeSalida.Name = "txtDescripDeSalida"
        Me.txtDescripDeSalida.Size = New System.Drawing.Size(383, 20)
        Me.txtDescripDeSalida.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(9, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 15)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Descripción"
        '
        'lblFecha
        '
        Me.lblFecha.AutoSize = True
        Me.lblFecha.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblFecha.Location = New System.Drawing.Point(379, 13)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(41, 15)
        Me.lblFecha.TabIndex = 2
        Me.lblFecha.Text = "Fecha "
        '
        'lblReferencia
        '
        Me.lblReferencia.AutoSize = True
        Me.lblReferencia.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblReferencia.Location = New System.Drawing.Point(9, 14)
        Me.lblReferencia.Name = "lblReferencia"
        Me.lblReferencia.Size = New System.Drawing.Size(62, 15)
        Me.lblReferencia.TabIndex = 0
        Me.lblReferencia.Text = "Referencia"
        '
        'txtReferencia
        '
        Me.txtReferencia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtReferencia.Enabled = False
        Me.txtReferencia.Location = New System.Drawing.Point(142, 6)
        Me.txtReferencia.MaxLength = 10
        Me.txtReferencia.Name = "txtReferencia"
        Me.txtReferencia.Size = New System.Drawing.Size(95, 20)
        Me.txtReferencia.TabIndex = 1
        '
        'dtpFecha
        '
        Me.dtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFecha.Location = New System.Drawing.Point(425, 7)
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Size = New System.Drawing.Size(100, 20)
        Me.dtpFecha.TabIndex = 3
        '
        'numCantAsignada
        '
        Me.numCantAsignada.DecimalPlaces = 2
        Me.numCantAsignada.Enabled = False
        Me.numCantAsignada.Location = New System.Drawing.Point(142, 157)
        Me.numCantAsignada.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numCantAsignada.Name = "numCantAsignada"
        Me.numCantAsignada.Size = New System.Drawing.Size(95, 20)
        Me.numCantAsignada.TabIndex = 21
        Me.numCantAsignada.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCantAsignada.ThousandsSeparator = True
        '
        'lblExistencia
        '
        Me.lblExistencia.AutoSize = True
        Me.lblExistencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExistencia.Location = New System.Drawing.Point(7, 162)
        Me.lblExistencia.Name = "lblExistencia"
        Me.lblExistencia.Size = New System.Drawing.Size(132, 15)
        Me.lblExistencia.TabIndex = 20
        Me.lblExistencia.Text = "Cant. Asignada a Orden"
        '
        'lblCantidad
        '
        Me.lblCantidad.AutoSize = True
        Me.lblCantidad.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblCantidad.Location = New System.Drawing.Point(305, 162)
        Me.lblCantidad.Name = "lblCantidad"
        Me.lblCantidad.Size = New System.Drawing.Size(115, 15)
        Me.lblCantidad.TabIndex = 22
        Me.lblCantidad.Text = "Cantidad a Regresar "
        '
        'numCantidadARegresar
        '
        Me.numCantidadARegresar.DecimalPlaces = 2
        Me.numCantidadARegresar.Location = New System.Drawing.Point(429, 157)
        Me.numCantidadARegresar.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numCantidadARegresar.Name = "numCantidadARegresar"
        Me.numCantidadARegresar.Size = New System.Drawing.Size(95, 20)
        Me.numCantidadARegresar.TabIndex = 23
        Me.numCantidadARegresar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCantidadARegresar.ThousandsSeparator = True
        '
        'lblNombreLocalizacion
        '
        Me.lblNombreLocalizacion.BackColor = System.Drawing.Color.White
        Me.lblNombreLocalizacion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombreLocalizacion.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblNombreLocalizacion.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNombreLocalizacion.Location = New System.Drawing.Point(273, 135)
        Me.lblNombreLocalizacion.Name = "lblNombreLocalizacion"
        Me.lblNombreLocalizacion.Size = New System.Drawing.Size(252, 19)
        Me.lblNombreLocalizacion.TabIndex = 19
        Me.lblNombreLocalizacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdPVLocalizaciones
        '
        Me.cmdPVLocalizaciones.Image = CType(resources.GetObject("cmdPVLocalizaciones.Image"), System.Drawing.Image)
        Me.cmdPVLocalizaciones.Location = New System.Drawing.Point(243, 133)
        Me.cmdPVLocalizaciones.Name = "cmdPVLocalizaciones"
        Me.cmdPVLocalizaciones.Size = New System.Drawing.Size(22, 22)
        Me.cmdPVLocalizaciones.TabIndex = 18
        Me.cmdPVLocalizaciones.TabStop = False
        Me.cmdPVLocalizaciones.UseVisualStyleBackColor = True
        '
        'txtLocalizacion
        '
        Me.txtLocalizacion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLocalizacion.Location = New System.Drawing.Point(142, 134)
        Me.txtLocalizacion.MaxLength = 10
        Me.txtLocalizacion.Name = "txtLocalizacion"
        Me.txtLocalizacion.Size = New System.Drawing.Size(95, 20)
        Me.txtLocalizacion.TabIndex = 17
        '
        'lblLocalizacion
        '
        Me.lblLocalizacion.AutoSize = True
        Me.lblLocalizacion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocalizacion.Location = New System.Drawing.Point(9, 136)
        Me.lblLocalizacion.Name = "lblLocalizacion"
        Me.lblLocalizacion.Size = New System.Drawing.Size(129, 15)
        Me.lblLocalizacion.TabIndex = 16
        Me.lblLocalizacion.Text = "Regresar a &Localización"
        '
        'lblNombreAlmacen
        '
        Me.lblNombreAlmacen.BackColor = System.Drawing.Color.White
        Me.lblNombreAlmacen.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombreAlmacen.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblNombreAlmacen.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNombreAlmacen.Location = New System.Drawing.Point(273, 108)
        Me.lblNombreAlmacen.Name = "lblNombreAlmacen"
        Me.lblNombreAlmacen.Size = New System.Drawing.Size(252, 20)
        Me.lblNombreAlmacen.TabIndex = 15
        Me.lblNombreAlmacen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdPVAlmacenes
        '
        Me.cmdPVAlmacenes.Image = CType(resources.GetObject("cmdPVAlmacenes.Image"), System.Drawing.Image)
        Me.cmdPVAlmacenes.Location = New System.Drawing.Point(243, 107)
        Me.cmdPVAlmacenes.Name = "cmdPVAlmacenes"
        Me.cmdPVAlmacenes.Size = New System.Drawing.Size(22, 22)
        Me.cmdPVAlmacenes.TabIndex = 14
        Me.cmdPVAlmacenes.TabStop = False
        Me.cmdPVAlmacenes.UseVisualStyleBackColor = True
        '
        'txtAlmacen
        '
        Me.txtAlmacen.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAlmacen.Location = New System.Drawing.Point(142, 108)
        Me.txtAlmacen.MaxLength = 10
        Me.txtAlmacen.Name = "txtAlmacen"
        Me.txtAlmacen.Size = New System.Drawing.Size(95, 20)
        Me.txtAlmacen.TabIndex = 13
        '
        'lblAlmacen
        '
        Me.lblAlmacen.AutoSize = True
        Me.lblAlmacen.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlmacen.Location = New System.Drawing.Point(9, 110)
        Me.lblAlmacen.Name = "lblAlmacen"
        Me.lblAlmacen.Size = New System.Drawing.Size(114, 15)
        Me.lblAlmacen.TabIndex = 12
        Me.lblAlmacen.Text = "Regresar a Al&macén "
        '
        'lblNombreDeUnidadDeMedida
        '
        Me.lblNombreDeUnidadDeMedida.BackColor = System.Drawing.Color.White
        Me.lblNombreDeUnidadDeMedida.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombreDeUnidadDeMedida.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblNombreDeUnidadDeMedida.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNombreDeUnidadDeMedida.Location = New System.Drawing.Point(243, 82)
        Me.lblNombreDeUnidadDeMedida.Name = "lblNombreDeUnidadDeMedida"
        Me.lblNombreDeUnidadDeMedida.Size = New System.Drawing.Size(282, 19)
        Me.lblNombreDeUnidadDeMedida.TabIndex = 11
        Me.lblNombreDeUnidadDeMedida.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtUnidadDeMedida
        '
        Me.txtUnidadDeMedida.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUnidadDeMedida.Enabled = False
        Me.txtUnidadDeMedida.Location = New System.Drawing.Point(142, 82)
        Me.txtUnidadDeMedida.MaxLength = 10
        Me.txtUnidadDeMedida.Name = "txtUnidadDeMedida"
        Me.txtUnidadDeMedida.Size = New System.Drawing.Size(95, 20)
        Me.txtUnidadDeMedida.TabIndex = 10
        '
        'lblUnidadDeMedida
        '
        Me.lblUnidadDeMedida.AutoSize = True
        Me.lblUnidadDeMedida.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnidadDeMedida.Location = New System.Drawing.Point(9, 86)
        Me.lblUnidadDeMedida.Name = "lblUnidadDeMedida"
        Me.lblUnidadDeMedida.Size = New System.Drawing.Size(104, 15)
        Me.lblUnidadDeMedida.TabIndex = 9
        Me.lblUnidadDeMedida.Text = "Unidad de Medida"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmdAceptar)
        Me.Panel2.Controls.Add(Me.cmdCancelar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 186)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(539, 47)
        Me.Panel2.TabIndex = 24
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAceptar.Location = New System.Drawing.Point(365, 10)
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
        Me.cmdCancelar.Location = New System.Drawing.Point(447, 10)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(80, 27)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'txtDescripcion
        '
        Me.txtDescripcion.BackColor = System.Drawing.Color.White
        Me.txtDescripcion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescripcion.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.txtDescripcion.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.txtDescripcion.Location = New System.Drawing.Point(243, 56)
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(282, 19)
        Me.txtDescripcion.TabIndex = 8
        Me.txtDescripcion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtArticuloID
        '
        Me.txtArticuloID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtArticuloID.Enabled = False
        Me.txtArticuloID.Location = New System.Drawing.Point(142, 56)
        Me.txtArticuloID.MaxLength = 10
        Me.txtArticuloID.Name = "txtArticuloID"
        Me.txtArticuloID.Size = New System.Drawing.Size(95, 20)
        Me.txtArticuloID.TabIndex = 7
        '
        'lblClaveDeArticulo
        '
        Me.lblClaveDeArticulo.AutoSize = True
        Me.lblClaveDeArticulo.Location = New System.Drawing.Point(9, 63)
        Me.lblClaveDeArticulo.Name = "lblClaveDeArticulo"
        Me.lblClaveDeArticulo.Size = New System.Drawing.Size(89, 13)
        Me.lblClaveDeArticulo.TabIndex = 6
        Me.lblClaveDeArticulo.Text = "Clave de Artículo"
        '
        'frmQuitarRefaccionOS
        '
        Me.AcceptButton = Me.cmdAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(539, 233)
        Me.Controls.Add(Me.txtDescripDeSalida)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblFecha)
        Me.Controls.Add(Me.lblReferencia)
        Me.Controls.Add(Me.txtReferencia)
        Me.Controls.Add(Me.dtpFecha)
        Me.Controls.Add(Me.numCantAsignada)
        Me.Controls.Add(Me.lblExistencia)
        Me.Controls.Add(Me.lblCantidad)
        Me.Controls.Add(Me.numCantidadARegresar)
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
        Me.Controls.Add(Me.txtArticuloID)
        Me.Controls.Add(Me.lblClaveDeArticulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmQuitarRefaccionOS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Quitar Refacción"
        CType(Me.numCantAsignada, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCantidadARegresar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDescripDeSalida As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblFecha As System.Windows.Forms.Label
    Friend WithEvents lblReferencia As System.Windows.Forms.Label
    Friend WithEvents txtReferencia As System.Windows.Forms.TextBox
    Friend WithEvents dtpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents numCantAsignada As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblExistencia As System.Windows.Forms.Label
    Friend WithEvents lblCantidad As System.Windows.Forms.Label
    Friend WithEvents numCantidadARegresar As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblNombreLocalizacion As System.Windows.Forms.Label
    Friend WithEvents cmdPVLocalizaciones As System.Windows.Forms.Button
    Friend WithEvents txtLocalizacion As System.Windows.Forms.TextBox
    Friend WithEvents lblLocalizacion As System.Windows.Forms.Label
    Friend WithEvents lblNombreAlmacen As System.Windows.Forms.Label
    Friend WithEvents cmdPVAlmacenes As System.Windows.Forms.Button
    Friend WithEvents txtAlmacen As System.Windows.Forms.TextBox
    Friend WithEvents lblAlmacen As System.Windows.Forms.Label
    Friend WithEvents lblNombreDeUnidadDeMedida As System.Windows.Forms.Label
    Friend WithEvents txtUnidadDeMedida As System.Windows.Forms.TextBox
    Friend WithEvents lblUnidadDeMedida As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents txtDescripcion As System.Windows.Forms.Label
    Friend WithEvents txtArticuloID As System.Windows.Forms.TextBox
    Friend WithEvents lblClaveDeArticulo As System.Windows.Forms.Label
End Class
