<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegOtrosEgresos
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRegOtrosEgresos))
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.cboFormaEgreso = New System.Windows.Forms.ComboBox()
    Me.txtReferencia = New System.Windows.Forms.TextBox()
    Me.lblReferencia = New System.Windows.Forms.Label()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.lblObservaciones = New System.Windows.Forms.Label()
    Me.txtConcepto = New System.Windows.Forms.TextBox()
    Me.txtObservaciones = New System.Windows.Forms.TextBox()
    Me.lblConcepto = New System.Windows.Forms.Label()
    Me.cmdCerrar = New System.Windows.Forms.Button()
    Me.numImporte = New System.Windows.Forms.NumericUpDown()
    Me.lblImporte = New System.Windows.Forms.Label()
    Me.lblNombreDeProveedor = New System.Windows.Forms.Label()
    Me.cmdPVProveedores = New System.Windows.Forms.Button()
    Me.txtProveedorID = New System.Windows.Forms.TextBox()
    Me.lblProveedorID = New System.Windows.Forms.Label()
    Me.Panel4 = New System.Windows.Forms.Panel()
    Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
    Me.cmdNuevo = New System.Windows.Forms.ToolStripButton()
    Me.cmdCancelar = New System.Windows.Forms.ToolStripButton()
    Me.cmdGuardar = New System.Windows.Forms.ToolStripButton()
    Me.cmdBorrar = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
    Me.cmdRegistrar = New System.Windows.Forms.ToolStripButton()
    Me.cmdPVLoteOtrosEg = New System.Windows.Forms.Button()
    Me.lblStatus = New System.Windows.Forms.Label()
    Me.cboStatus = New System.Windows.Forms.ComboBox()
    Me.lblFechaDeRegistro = New System.Windows.Forms.Label()
    Me.dtpFechaDeRegistro = New System.Windows.Forms.DateTimePicker()
    Me.lblLoteOtrosIng = New System.Windows.Forms.Label()
    Me.txtLoteOtrosEg = New System.Windows.Forms.TextBox()
    Me.Panel1.SuspendLayout()
    CType(Me.numImporte, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel4.SuspendLayout()
    Me.ToolStrip1.SuspendLayout()
    Me.SuspendLayout()
    '
    'Panel1
    '
    Me.Panel1.Controls.Add(Me.cboFormaEgreso)
    Me.Panel1.Controls.Add(Me.txtReferencia)
    Me.Panel1.Controls.Add(Me.lblReferencia)
    Me.Panel1.Controls.Add(Me.Label1)
    Me.Panel1.Controls.Add(Me.lblObservaciones)
    Me.Panel1.Controls.Add(Me.txtConcepto)
    Me.Panel1.Controls.Add(Me.txtObservaciones)
    Me.Panel1.Controls.Add(Me.lblConcepto)
    Me.Panel1.Controls.Add(Me.cmdCerrar)
    Me.Panel1.Controls.Add(Me.numImporte)
    Me.Panel1.Controls.Add(Me.lblImporte)
    Me.Panel1.Controls.Add(Me.lblNombreDeProveedor)
    Me.Panel1.Controls.Add(Me.cmdPVProveedores)
    Me.Panel1.Controls.Add(Me.txtProveedorID)
    Me.Panel1.Controls.Add(Me.lblProveedorID)
    Me.Panel1.Controls.Add(Me.Panel4)
    Me.Panel1.Controls.Add(Me.cmdPVLoteOtrosEg)
    Me.Panel1.Controls.Add(Me.lblStatus)
    Me.Panel1.Controls.Add(Me.cboStatus)
    Me.Panel1.Controls.Add(Me.lblFechaDeRegistro)
    Me.Panel1.Controls.Add(Me.dtpFechaDeRegistro)
    Me.Panel1.Controls.Add(Me.lblLoteOtrosIng)
    Me.Panel1.Controls.Add(Me.txtLoteOtrosEg)
    Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel1.Location = New System.Drawing.Point(0, 0)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(783, 319)
    Me.Panel1.TabIndex = 14
    '
    'cboFormaEgreso
    '
    Me.cboFormaEgreso.Anchor = System.Windows.Forms.AnchorStyles.Right
    Me.cboFormaEgreso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboFormaEgreso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cboFormaEgreso.FormattingEnabled = True
    Me.cboFormaEgreso.Items.AddRange(New Object() {"Efectivo", "Cheque", "Deposito"})
    Me.cboFormaEgreso.Location = New System.Drawing.Point(176, 129)
    Me.cboFormaEgreso.Name = "cboFormaEgreso"
    Me.cboFormaEgreso.Size = New System.Drawing.Size(98, 23)
    Me.cboFormaEgreso.TabIndex = 58
    '
    'txtReferencia
    '
    Me.txtReferencia.Location = New System.Drawing.Point(440, 128)
    Me.txtReferencia.MaxLength = 100
    Me.txtReferencia.Name = "txtReferencia"
    Me.txtReferencia.Size = New System.Drawing.Size(328, 23)
    Me.txtReferencia.TabIndex = 57
    Me.txtReferencia.Visible = False
    '
    'lblReferencia
    '
    Me.lblReferencia.AutoSize = True
    Me.lblReferencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblReferencia.Location = New System.Drawing.Point(317, 136)
    Me.lblReferencia.Name = "lblReferencia"
    Me.lblReferencia.Size = New System.Drawing.Size(62, 15)
    Me.lblReferencia.TabIndex = 56
    Me.lblReferencia.Text = "Referencia"
    Me.lblReferencia.Visible = False
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.Location = New System.Drawing.Point(14, 132)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(95, 15)
    Me.Label1.TabIndex = 55
    Me.Label1.Text = "Forma de Egreso"
    '
    'lblObservaciones
    '
    Me.lblObservaciones.AutoSize = True
    Me.lblObservaciones.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblObservaciones.Location = New System.Drawing.Point(14, 161)
    Me.lblObservaciones.Name = "lblObservaciones"
    Me.lblObservaciones.Size = New System.Drawing.Size(84, 15)
    Me.lblObservaciones.TabIndex = 13
    Me.lblObservaciones.Text = "Observaciones"
    '
    'txtConcepto
    '
    Me.txtConcepto.Location = New System.Drawing.Point(176, 99)
    Me.txtConcepto.MaxLength = 100
    Me.txtConcepto.Name = "txtConcepto"
    Me.txtConcepto.Size = New System.Drawing.Size(592, 23)
    Me.txtConcepto.TabIndex = 12
    '
    'txtObservaciones
    '
    Me.txtObservaciones.Location = New System.Drawing.Point(176, 158)
    Me.txtObservaciones.Multiline = True
    Me.txtObservaciones.Name = "txtObservaciones"
    Me.txtObservaciones.Size = New System.Drawing.Size(592, 80)
    Me.txtObservaciones.TabIndex = 14
    '
    'lblConcepto
    '
    Me.lblConcepto.AutoSize = True
    Me.lblConcepto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblConcepto.Location = New System.Drawing.Point(14, 107)
    Me.lblConcepto.Name = "lblConcepto"
    Me.lblConcepto.Size = New System.Drawing.Size(113, 15)
    Me.lblConcepto.TabIndex = 11
    Me.lblConcepto.Text = "Concepto de Egreso"
    '
    'cmdCerrar
    '
    Me.cmdCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.cmdCerrar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdCerrar.Location = New System.Drawing.Point(660, 277)
    Me.cmdCerrar.Name = "cmdCerrar"
    Me.cmdCerrar.Size = New System.Drawing.Size(108, 30)
    Me.cmdCerrar.TabIndex = 17
    Me.cmdCerrar.Text = "Cerrar"
    Me.cmdCerrar.UseVisualStyleBackColor = True
    '
    'numImporte
    '
    Me.numImporte.DecimalPlaces = 2
    Me.numImporte.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.numImporte.Location = New System.Drawing.Point(660, 244)
    Me.numImporte.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
    Me.numImporte.Name = "numImporte"
    Me.numImporte.Size = New System.Drawing.Size(108, 23)
    Me.numImporte.TabIndex = 16
    Me.numImporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.numImporte.ThousandsSeparator = True
    '
    'lblImporte
    '
    Me.lblImporte.AutoSize = True
    Me.lblImporte.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblImporte.ForeColor = System.Drawing.Color.Black
    Me.lblImporte.Location = New System.Drawing.Point(586, 253)
    Me.lblImporte.Name = "lblImporte"
    Me.lblImporte.Size = New System.Drawing.Size(49, 15)
    Me.lblImporte.TabIndex = 15
    Me.lblImporte.Text = "Importe"
    '
    'lblNombreDeProveedor
    '
    Me.lblNombreDeProveedor.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.lblNombreDeProveedor.BackColor = System.Drawing.Color.White
    Me.lblNombreDeProveedor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblNombreDeProveedor.ForeColor = System.Drawing.SystemColors.ControlDarkDark
    Me.lblNombreDeProveedor.ImageAlign = System.Drawing.ContentAlignment.TopLeft
    Me.lblNombreDeProveedor.Location = New System.Drawing.Point(315, 69)
    Me.lblNombreDeProveedor.Name = "lblNombreDeProveedor"
    Me.lblNombreDeProveedor.Size = New System.Drawing.Size(453, 22)
    Me.lblNombreDeProveedor.TabIndex = 10
    Me.lblNombreDeProveedor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'cmdPVProveedores
    '
    Me.cmdPVProveedores.Image = CType(resources.GetObject("cmdPVProveedores.Image"), System.Drawing.Image)
    Me.cmdPVProveedores.Location = New System.Drawing.Point(282, 67)
    Me.cmdPVProveedores.Name = "cmdPVProveedores"
    Me.cmdPVProveedores.Size = New System.Drawing.Size(24, 24)
    Me.cmdPVProveedores.TabIndex = 9
    Me.cmdPVProveedores.UseVisualStyleBackColor = True
    '
    'txtProveedorID
    '
    Me.txtProveedorID.Location = New System.Drawing.Point(176, 69)
    Me.txtProveedorID.MaxLength = 10
    Me.txtProveedorID.Name = "txtProveedorID"
    Me.txtProveedorID.Size = New System.Drawing.Size(98, 23)
    Me.txtProveedorID.TabIndex = 8
    '
    'lblProveedorID
    '
    Me.lblProveedorID.AutoSize = True
    Me.lblProveedorID.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblProveedorID.Location = New System.Drawing.Point(14, 76)
    Me.lblProveedorID.Name = "lblProveedorID"
    Me.lblProveedorID.Size = New System.Drawing.Size(146, 15)
    Me.lblProveedorID.TabIndex = 7
    Me.lblProveedorID.Text = "C&ve. Proveedor (Opcional)"
    '
    'Panel4
    '
    Me.Panel4.Controls.Add(Me.ToolStrip1)
    Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
    Me.Panel4.Location = New System.Drawing.Point(0, 0)
    Me.Panel4.Name = "Panel4"
    Me.Panel4.Size = New System.Drawing.Size(783, 28)
    Me.Panel4.TabIndex = 41
    '
    'ToolStrip1
    '
    Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdNuevo, Me.cmdCancelar, Me.cmdGuardar, Me.cmdBorrar, Me.ToolStripSeparator2, Me.cmdRegistrar})
    Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
    Me.ToolStrip1.Name = "ToolStrip1"
    Me.ToolStrip1.Size = New System.Drawing.Size(783, 25)
    Me.ToolStrip1.TabIndex = 0
    Me.ToolStrip1.Text = "ToolStrip1"
    '
    'cmdNuevo
    '
    Me.cmdNuevo.Image = CType(resources.GetObject("cmdNuevo.Image"), System.Drawing.Image)
    Me.cmdNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.cmdNuevo.Name = "cmdNuevo"
    Me.cmdNuevo.Size = New System.Drawing.Size(62, 22)
    Me.cmdNuevo.Text = "&Nuevo"
    '
    'cmdCancelar
    '
    Me.cmdCancelar.Enabled = False
    Me.cmdCancelar.Image = CType(resources.GetObject("cmdCancelar.Image"), System.Drawing.Image)
    Me.cmdCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.cmdCancelar.Name = "cmdCancelar"
    Me.cmdCancelar.Size = New System.Drawing.Size(73, 22)
    Me.cmdCancelar.Text = "&Cancelar"
    '
    'cmdGuardar
    '
    Me.cmdGuardar.Image = CType(resources.GetObject("cmdGuardar.Image"), System.Drawing.Image)
    Me.cmdGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.cmdGuardar.Name = "cmdGuardar"
    Me.cmdGuardar.Size = New System.Drawing.Size(69, 22)
    Me.cmdGuardar.Text = "&Guardar"
    '
    'cmdBorrar
    '
    Me.cmdBorrar.Enabled = False
    Me.cmdBorrar.Image = CType(resources.GetObject("cmdBorrar.Image"), System.Drawing.Image)
    Me.cmdBorrar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.cmdBorrar.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.cmdBorrar.Name = "cmdBorrar"
    Me.cmdBorrar.Size = New System.Drawing.Size(56, 22)
    Me.cmdBorrar.Text = "&Borrar"
    '
    'ToolStripSeparator2
    '
    Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
    Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
    '
    'cmdRegistrar
    '
    Me.cmdRegistrar.Enabled = False
    Me.cmdRegistrar.Image = CType(resources.GetObject("cmdRegistrar.Image"), System.Drawing.Image)
    Me.cmdRegistrar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.cmdRegistrar.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.cmdRegistrar.Name = "cmdRegistrar"
    Me.cmdRegistrar.Size = New System.Drawing.Size(73, 22)
    Me.cmdRegistrar.Text = "&Registrar"
    '
    'cmdPVLoteOtrosEg
    '
    Me.cmdPVLoteOtrosEg.Image = CType(resources.GetObject("cmdPVLoteOtrosEg.Image"), System.Drawing.Image)
    Me.cmdPVLoteOtrosEg.Location = New System.Drawing.Point(282, 38)
    Me.cmdPVLoteOtrosEg.Name = "cmdPVLoteOtrosEg"
    Me.cmdPVLoteOtrosEg.Size = New System.Drawing.Size(24, 24)
    Me.cmdPVLoteOtrosEg.TabIndex = 2
    Me.cmdPVLoteOtrosEg.UseVisualStyleBackColor = True
    '
    'lblStatus
    '
    Me.lblStatus.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.lblStatus.AutoSize = True
    Me.lblStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblStatus.Location = New System.Drawing.Point(598, 45)
    Me.lblStatus.Name = "lblStatus"
    Me.lblStatus.Size = New System.Drawing.Size(39, 15)
    Me.lblStatus.TabIndex = 5
    Me.lblStatus.Text = "Status"
    '
    'cboStatus
    '
    Me.cboStatus.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.cboStatus.Enabled = False
    Me.cboStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cboStatus.FormattingEnabled = True
    Me.cboStatus.Items.AddRange(New Object() {"En Captura", "Registrado"})
    Me.cboStatus.Location = New System.Drawing.Point(658, 37)
    Me.cboStatus.Name = "cboStatus"
    Me.cboStatus.Size = New System.Drawing.Size(110, 23)
    Me.cboStatus.TabIndex = 6
    '
    'lblFechaDeRegistro
    '
    Me.lblFechaDeRegistro.AutoSize = True
    Me.lblFechaDeRegistro.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblFechaDeRegistro.Location = New System.Drawing.Point(315, 45)
    Me.lblFechaDeRegistro.Name = "lblFechaDeRegistro"
    Me.lblFechaDeRegistro.Size = New System.Drawing.Size(100, 15)
    Me.lblFechaDeRegistro.TabIndex = 3
    Me.lblFechaDeRegistro.Text = "Fecha de Registro"
    '
    'dtpFechaDeRegistro
    '
    Me.dtpFechaDeRegistro.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.dtpFechaDeRegistro.Location = New System.Drawing.Point(440, 39)
    Me.dtpFechaDeRegistro.Name = "dtpFechaDeRegistro"
    Me.dtpFechaDeRegistro.Size = New System.Drawing.Size(96, 23)
    Me.dtpFechaDeRegistro.TabIndex = 4
    '
    'lblLoteOtrosIng
    '
    Me.lblLoteOtrosIng.AutoSize = True
    Me.lblLoteOtrosIng.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblLoteOtrosIng.Location = New System.Drawing.Point(14, 43)
    Me.lblLoteOtrosIng.Name = "lblLoteOtrosIng"
    Me.lblLoteOtrosIng.Size = New System.Drawing.Size(33, 15)
    Me.lblLoteOtrosIng.TabIndex = 0
    Me.lblLoteOtrosIng.Text = "Lote "
    '
    'txtLoteOtrosEg
    '
    Me.txtLoteOtrosEg.Location = New System.Drawing.Point(176, 39)
    Me.txtLoteOtrosEg.MaxLength = 10
    Me.txtLoteOtrosEg.Name = "txtLoteOtrosEg"
    Me.txtLoteOtrosEg.Size = New System.Drawing.Size(98, 23)
    Me.txtLoteOtrosEg.TabIndex = 1
    '
    'frmRegOtrosEgresos
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.cmdCerrar
    Me.ClientSize = New System.Drawing.Size(783, 319)
    Me.Controls.Add(Me.Panel1)
    Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmRegOtrosEgresos"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Registrar Otros Egresos"
    Me.Panel1.ResumeLayout(False)
    Me.Panel1.PerformLayout()
    CType(Me.numImporte, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel4.ResumeLayout(False)
    Me.Panel4.PerformLayout()
    Me.ToolStrip1.ResumeLayout(False)
    Me.ToolStrip1.PerformLayout()
    Me.ResumeLayout(False)

  End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents lblObservaciones As Label
    Friend WithEvents txtConcepto As TextBox
    Friend WithEvents txtObservaciones As TextBox
    Friend WithEvents lblConcepto As Label
    Friend WithEvents cmdCerrar As Button
    Friend WithEvents numImporte As NumericUpDown
    Friend WithEvents lblImporte As Label
    Friend WithEvents lblNombreDeProveedor As Label
    Friend WithEvents cmdPVProveedores As Button
    Friend WithEvents txtProveedorID As TextBox
    Friend WithEvents lblProveedorID As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents cmdNuevo As ToolStripButton
    Friend WithEvents cmdCancelar As ToolStripButton
    Friend WithEvents cmdGuardar As ToolStripButton
    Friend WithEvents cmdBorrar As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents cmdRegistrar As ToolStripButton
    Friend WithEvents cmdPVLoteOtrosEg As Button
    Friend WithEvents lblStatus As Label
    Friend WithEvents cboStatus As ComboBox
    Friend WithEvents lblFechaDeRegistro As Label
    Friend WithEvents dtpFechaDeRegistro As DateTimePicker
    Friend WithEvents lblLoteOtrosIng As Label
    Friend WithEvents txtLoteOtrosEg As TextBox
    Friend WithEvents cboFormaEgreso As ComboBox
    Friend WithEvents txtReferencia As TextBox
    Friend WithEvents lblReferencia As Label
    Friend WithEvents Label1 As Label
End Class
