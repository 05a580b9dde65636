<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegOtrosIngresos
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRegOtrosIngresos))
        Me.cmdBorrar = New System.Windows.Forms.ToolStripButton()
        Me.cmdCancelar = New System.Windows.Forms.ToolStripButton()
        Me.cmdNuevo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.cmdGuardar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdRegistrar = New System.Windows.Forms.ToolStripButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cboFormaIngreso = New System.Windows.Forms.ComboBox()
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
        Me.lblNombreDeCliente = New System.Windows.Forms.Label()
        Me.cmdPVClientes = New System.Windows.Forms.Button()
        Me.txtClienteID = New System.Windows.Forms.TextBox()
        Me.lblClienteID = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.cmdPVLoteOtrosIng = New System.Windows.Forms.Button()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.lblFechaDeRegistro = New System.Windows.Forms.Label()
        Me.dtpFechaDeRegistro = New System.Windows.Forms.DateTimePicker()
        Me.lblLoteOtrosIng = New System.Windows.Forms.Label()
        Me.txtLoteOtrosIng = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.numImporte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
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
        'cmdCancelar
        '
        Me.cmdCancelar.Enabled = False
        Me.cmdCancelar.Image = CType(resources.GetObject("cmdCancelar.Image"), System.Drawing.Image)
        Me.cmdCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(73, 22)
        Me.cmdCancelar.Text = "&Cancelar"
        '
        'cmdNuevo
        '
        Me.cmdNuevo.Image = CType(resources.GetObject("cmdNuevo.Image"), System.Drawing.Image)
        Me.cmdNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdNuevo.Name = "cmdNuevo"
        Me.cmdNuevo.Size = New System.Drawing.Size(62, 22)
        Me.cmdNuevo.Text = "&Nuevo"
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
        'cmdGuardar
        '
        Me.cmdGuardar.Image = CType(resources.GetObject("cmdGuardar.Image"), System.Drawing.Image)
        Me.cmdGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdGuardar.Name = "cmdGuardar"
        Me.cmdGuardar.Size = New System.Drawing.Size(69, 22)
        Me.cmdGuardar.Text = "&Guardar"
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
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cboFormaIngreso)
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
        Me.Panel1.Controls.Add(Me.lblNombreDeCliente)
        Me.Panel1.Controls.Add(Me.cmdPVClientes)
        Me.Panel1.Controls.Add(Me.txtClienteID)
        Me.Panel1.Controls.Add(Me.lblClienteID)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.cmdPVLoteOtrosIng)
        Me.Panel1.Controls.Add(Me.lblStatus)
        Me.Panel1.Controls.Add(Me.cboStatus)
        Me.Panel1.Controls.Add(Me.lblFechaDeRegistro)
        Me.Panel1.Controls.Add(Me.dtpFechaDeRegistro)
        Me.Panel1.Controls.Add(Me.lblLoteOtrosIng)
        Me.Panel1.Controls.Add(Me.txtLoteOtrosIng)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(783, 330)
        Me.Panel1.TabIndex = 13
        '
        'cboFormaIngreso
        '
        Me.cboFormaIngreso.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cboFormaIngreso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFormaIngreso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboFormaIngreso.FormattingEnabled = True
        Me.cboFormaIngreso.Items.AddRange(New Object() {"Efectivo", "Cheque", "Deposito"})
        Me.cboFormaIngreso.Location = New System.Drawing.Point(176, 128)
        Me.cboFormaIngreso.Name = "cboFormaIngreso"
        Me.cboFormaIngreso.Size = New System.Drawing.Size(98, 23)
        Me.cboFormaIngreso.TabIndex = 54
        '
        'txtReferencia
        '
        Me.txtReferencia.Location = New System.Drawing.Point(440, 128)
        Me.txtReferencia.MaxLength = 100
        Me.txtReferencia.Name = "txtReferencia"
        Me.txtReferencia.Size = New System.Drawing.Size(328, 23)
        Me.txtReferencia.TabIndex = 53
        Me.txtReferencia.Visible = False
        '
        'lblReferencia
        '
        Me.lblReferencia.AutoSize = True
        Me.lblReferencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReferencia.Location = New System.Drawing.Point(317, 136)
        Me.lblReferencia.Name = "lblReferencia"
        Me.lblReferencia.Size = New System.Drawing.Size(62, 15)
        Me.lblReferencia.TabIndex = 52
        Me.lblReferencia.Text = "Referencia"
        Me.lblReferencia.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 132)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 15)
        Me.Label1.TabIndex = 51
        Me.Label1.Text = "Forma de Ingreso"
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
        Me.txtObservaciones.Size = New System.Drawing.Size(592, 84)
        Me.txtObservaciones.TabIndex = 14
        '
        'lblConcepto
        '
        Me.lblConcepto.AutoSize = True
        Me.lblConcepto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConcepto.Location = New System.Drawing.Point(14, 107)
        Me.lblConcepto.Name = "lblConcepto"
        Me.lblConcepto.Size = New System.Drawing.Size(117, 15)
        Me.lblConcepto.TabIndex = 11
        Me.lblConcepto.Text = "Concepto de Ingreso"
        '
        'cmdCerrar
        '
        Me.cmdCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCerrar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCerrar.Location = New System.Drawing.Point(658, 282)
        Me.cmdCerrar.Name = "cmdCerrar"
        Me.cmdCerrar.Size = New System.Drawing.Size(110, 30)
        Me.cmdCerrar.TabIndex = 17
        Me.cmdCerrar.Text = "Cerrar"
        Me.cmdCerrar.UseVisualStyleBackColor = True
        '
        'numImporte
        '
        Me.numImporte.DecimalPlaces = 2
        Me.numImporte.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numImporte.Location = New System.Drawing.Point(661, 249)
        Me.numImporte.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numImporte.Name = "numImporte"
        Me.numImporte.Size = New System.Drawing.Size(107, 23)
        Me.numImporte.TabIndex = 16
        Me.numImporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numImporte.ThousandsSeparator = True
        '
        'lblImporte
        '
        Me.lblImporte.AutoSize = True
        Me.lblImporte.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImporte.ForeColor = System.Drawing.Color.Black
        Me.lblImporte.Location = New System.Drawing.Point(580, 251)
        Me.lblImporte.Name = "lblImporte"
        Me.lblImporte.Size = New System.Drawing.Size(49, 15)
        Me.lblImporte.TabIndex = 15
        Me.lblImporte.Text = "Importe"
        '
        'lblNombreDeCliente
        '
        Me.lblNombreDeCliente.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblNombreDeCliente.BackColor = System.Drawing.Color.White
        Me.lblNombreDeCliente.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombreDeCliente.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblNombreDeCliente.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNombreDeCliente.Location = New System.Drawing.Point(319, 69)
        Me.lblNombreDeCliente.Name = "lblNombreDeCliente"
        Me.lblNombreDeCliente.Size = New System.Drawing.Size(449, 22)
        Me.lblNombreDeCliente.TabIndex = 10
        Me.lblNombreDeCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdPVClientes
        '
        Me.cmdPVClientes.Image = CType(resources.GetObject("cmdPVClientes.Image"), System.Drawing.Image)
        Me.cmdPVClientes.Location = New System.Drawing.Point(282, 67)
        Me.cmdPVClientes.Name = "cmdPVClientes"
        Me.cmdPVClientes.Size = New System.Drawing.Size(24, 24)
        Me.cmdPVClientes.TabIndex = 9
        Me.cmdPVClientes.UseVisualStyleBackColor = True
        '
        'txtClienteID
        '
        Me.txtClienteID.Location = New System.Drawing.Point(176, 69)
        Me.txtClienteID.MaxLength = 10
        Me.txtClienteID.Name = "txtClienteID"
        Me.txtClienteID.Size = New System.Drawing.Size(98, 23)
        Me.txtClienteID.TabIndex = 8
        '
        'lblClienteID
        '
        Me.lblClienteID.AutoSize = True
        Me.lblClienteID.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClienteID.Location = New System.Drawing.Point(10, 76)
        Me.lblClienteID.Name = "lblClienteID"
        Me.lblClienteID.Size = New System.Drawing.Size(129, 15)
        Me.lblClienteID.TabIndex = 7
        Me.lblClienteID.Text = "C&ve. Cliente (Opcional)"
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
        'cmdPVLoteOtrosIng
        '
        Me.cmdPVLoteOtrosIng.Image = CType(resources.GetObject("cmdPVLoteOtrosIng.Image"), System.Drawing.Image)
        Me.cmdPVLoteOtrosIng.Location = New System.Drawing.Point(282, 38)
        Me.cmdPVLoteOtrosIng.Name = "cmdPVLoteOtrosIng"
        Me.cmdPVLoteOtrosIng.Size = New System.Drawing.Size(24, 24)
        Me.cmdPVLoteOtrosIng.TabIndex = 2
        Me.cmdPVLoteOtrosIng.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(602, 44)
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
        Me.cboStatus.Location = New System.Drawing.Point(658, 39)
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
        Me.lblLoteOtrosIng.Location = New System.Drawing.Point(10, 44)
        Me.lblLoteOtrosIng.Name = "lblLoteOtrosIng"
        Me.lblLoteOtrosIng.Size = New System.Drawing.Size(33, 15)
        Me.lblLoteOtrosIng.TabIndex = 0
        Me.lblLoteOtrosIng.Text = "Lote "
        '
        'txtLoteOtrosIng
        '
        Me.txtLoteOtrosIng.Location = New System.Drawing.Point(176, 39)
        Me.txtLoteOtrosIng.MaxLength = 10
        Me.txtLoteOtrosIng.Name = "txtLoteOtrosIng"
        Me.txtLoteOtrosIng.Size = New System.Drawing.Size(98, 23)
        Me.txtLoteOtrosIng.TabIndex = 1
        '
        'frmRegOtrosIngresos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCerrar
        Me.ClientSize = New System.Drawing.Size(783, 330)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRegOtrosIngresos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registrar Otros Ingresos"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.numImporte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdBorrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdRegistrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdCerrar As System.Windows.Forms.Button
    Friend WithEvents numImporte As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblImporte As System.Windows.Forms.Label
    Friend WithEvents lblNombreDeCliente As System.Windows.Forms.Label
    Friend WithEvents cmdPVClientes As System.Windows.Forms.Button
    Friend WithEvents txtClienteID As System.Windows.Forms.TextBox
    Friend WithEvents lblClienteID As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents cmdPVLoteOtrosIng As System.Windows.Forms.Button
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblFechaDeRegistro As System.Windows.Forms.Label
    Friend WithEvents dtpFechaDeRegistro As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblLoteOtrosIng As System.Windows.Forms.Label
    Friend WithEvents txtLoteOtrosIng As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblObservaciones As System.Windows.Forms.Label
    Friend WithEvents txtConcepto As System.Windows.Forms.TextBox
    Friend WithEvents txtObservaciones As System.Windows.Forms.TextBox
    Friend WithEvents lblConcepto As System.Windows.Forms.Label
    Friend WithEvents cboFormaIngreso As System.Windows.Forms.ComboBox
    Friend WithEvents txtReferencia As System.Windows.Forms.TextBox
    Friend WithEvents lblReferencia As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
