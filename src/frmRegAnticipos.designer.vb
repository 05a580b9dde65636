<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegAnticipos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRegAnticipos))
        Me.cmdRegistrar = New System.Windows.Forms.ToolStripButton()
        Me.lblImporteAnticipo = New System.Windows.Forms.Label()
        Me.cmdPVLoteAnticipo = New System.Windows.Forms.Button()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.lblFechaDeRegistro = New System.Windows.Forms.Label()
        Me.dtpFechaDeRegistro = New System.Windows.Forms.DateTimePicker()
        Me.lblNoDeAnticipo = New System.Windows.Forms.Label()
        Me.txtLoteDeAnticipo = New System.Windows.Forms.TextBox()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.numImporteAnticipo = New System.Windows.Forms.NumericUpDown()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cboFormaIngreso = New System.Windows.Forms.ComboBox()
        Me.txtReferencia = New System.Windows.Forms.TextBox()
        Me.lblReferencia = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblSaldoDeAnticipo = New System.Windows.Forms.Label()
        Me.numSaldoDeAnticipo = New System.Windows.Forms.NumericUpDown()
        Me.lblTotalAplicado = New System.Windows.Forms.Label()
        Me.numTotalAplicado = New System.Windows.Forms.NumericUpDown()
        Me.cmdCerrar = New System.Windows.Forms.Button()
        Me.lblNombreDeCliente = New System.Windows.Forms.Label()
        Me.cmdPVClientes = New System.Windows.Forms.Button()
        Me.txtClienteID = New System.Windows.Forms.TextBox()
        Me.lblClienteID = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.cmdNuevo = New System.Windows.Forms.ToolStripButton()
        Me.cmdCancelar = New System.Windows.Forms.ToolStripButton()
        Me.cmdGuardar = New System.Windows.Forms.ToolStripButton()
        Me.cmdBorrar = New System.Windows.Forms.ToolStripButton()
        CType(Me.numImporteAnticipo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.numSaldoDeAnticipo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTotalAplicado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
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
        'lblImporteAnticipo
        '
        Me.lblImporteAnticipo.AutoSize = True
        Me.lblImporteAnticipo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImporteAnticipo.ForeColor = System.Drawing.Color.Black
        Me.lblImporteAnticipo.Location = New System.Drawing.Point(521, 105)
        Me.lblImporteAnticipo.Name = "lblImporteAnticipo"
        Me.lblImporteAnticipo.Size = New System.Drawing.Size(113, 15)
        Me.lblImporteAnticipo.TabIndex = 11
        Me.lblImporteAnticipo.Text = "Importe de Anticipo"
        '
        'cmdPVLoteAnticipo
        '
        Me.cmdPVLoteAnticipo.Image = CType(resources.GetObject("cmdPVLoteAnticipo.Image"), System.Drawing.Image)
        Me.cmdPVLoteAnticipo.Location = New System.Drawing.Point(222, 39)
        Me.cmdPVLoteAnticipo.Name = "cmdPVLoteAnticipo"
        Me.cmdPVLoteAnticipo.Size = New System.Drawing.Size(24, 24)
        Me.cmdPVLoteAnticipo.TabIndex = 2
        Me.cmdPVLoteAnticipo.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(521, 43)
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
        Me.cboStatus.Location = New System.Drawing.Point(653, 39)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(110, 23)
        Me.cboStatus.TabIndex = 6
        '
        'lblFechaDeRegistro
        '
        Me.lblFechaDeRegistro.AutoSize = True
        Me.lblFechaDeRegistro.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFechaDeRegistro.Location = New System.Drawing.Point(255, 47)
        Me.lblFechaDeRegistro.Name = "lblFechaDeRegistro"
        Me.lblFechaDeRegistro.Size = New System.Drawing.Size(100, 15)
        Me.lblFechaDeRegistro.TabIndex = 3
        Me.lblFechaDeRegistro.Text = "Fecha de Registro"
        '
        'dtpFechaDeRegistro
        '
        Me.dtpFechaDeRegistro.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaDeRegistro.Location = New System.Drawing.Point(376, 39)
        Me.dtpFechaDeRegistro.Name = "dtpFechaDeRegistro"
        Me.dtpFechaDeRegistro.Size = New System.Drawing.Size(96, 23)
        Me.dtpFechaDeRegistro.TabIndex = 4
        '
        'lblNoDeAnticipo
        '
        Me.lblNoDeAnticipo.AutoSize = True
        Me.lblNoDeAnticipo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoDeAnticipo.Location = New System.Drawing.Point(10, 44)
        Me.lblNoDeAnticipo.Name = "lblNoDeAnticipo"
        Me.lblNoDeAnticipo.Size = New System.Drawing.Size(90, 15)
        Me.lblNoDeAnticipo.TabIndex = 0
        Me.lblNoDeAnticipo.Text = "No. de Anticipo"
        '
        'txtLoteDeAnticipo
        '
        Me.txtLoteDeAnticipo.Location = New System.Drawing.Point(115, 40)
        Me.txtLoteDeAnticipo.MaxLength = 10
        Me.txtLoteDeAnticipo.Name = "txtLoteDeAnticipo"
        Me.txtLoteDeAnticipo.Size = New System.Drawing.Size(98, 23)
        Me.txtLoteDeAnticipo.TabIndex = 1
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'numImporteAnticipo
        '
        Me.numImporteAnticipo.DecimalPlaces = 2
        Me.numImporteAnticipo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numImporteAnticipo.Location = New System.Drawing.Point(653, 99)
        Me.numImporteAnticipo.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numImporteAnticipo.Name = "numImporteAnticipo"
        Me.numImporteAnticipo.Size = New System.Drawing.Size(108, 23)
        Me.numImporteAnticipo.TabIndex = 12
        Me.numImporteAnticipo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numImporteAnticipo.ThousandsSeparator = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.cboFormaIngreso)
        Me.Panel1.Controls.Add(Me.txtReferencia)
        Me.Panel1.Controls.Add(Me.lblReferencia)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lblSaldoDeAnticipo)
        Me.Panel1.Controls.Add(Me.numSaldoDeAnticipo)
        Me.Panel1.Controls.Add(Me.lblTotalAplicado)
        Me.Panel1.Controls.Add(Me.numTotalAplicado)
        Me.Panel1.Controls.Add(Me.cmdCerrar)
        Me.Panel1.Controls.Add(Me.numImporteAnticipo)
        Me.Panel1.Controls.Add(Me.lblImporteAnticipo)
        Me.Panel1.Controls.Add(Me.lblNombreDeCliente)
        Me.Panel1.Controls.Add(Me.cmdPVClientes)
        Me.Panel1.Controls.Add(Me.txtClienteID)
        Me.Panel1.Controls.Add(Me.lblClienteID)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.cmdPVLoteAnticipo)
        Me.Panel1.Controls.Add(Me.lblStatus)
        Me.Panel1.Controls.Add(Me.cboStatus)
        Me.Panel1.Controls.Add(Me.lblFechaDeRegistro)
        Me.Panel1.Controls.Add(Me.dtpFechaDeRegistro)
        Me.Panel1.Controls.Add(Me.lblNoDeAnticipo)
        Me.Panel1.Controls.Add(Me.txtLoteDeAnticipo)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(783, 241)
        Me.Panel1.TabIndex = 12
        '
        'cboFormaIngreso
        '
        Me.cboFormaIngreso.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cboFormaIngreso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFormaIngreso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboFormaIngreso.FormattingEnabled = True
        Me.cboFormaIngreso.Items.AddRange(New Object() {"Efectivo", "Cheque", "Deposito"})
        Me.cboFormaIngreso.Location = New System.Drawing.Point(115, 99)
        Me.cboFormaIngreso.Name = "cboFormaIngreso"
        Me.cboFormaIngreso.Size = New System.Drawing.Size(98, 23)
        Me.cboFormaIngreso.TabIndex = 51
        '
        'txtReferencia
        '
        Me.txtReferencia.Location = New System.Drawing.Point(287, 99)
        Me.txtReferencia.MaxLength = 100
        Me.txtReferencia.Name = "txtReferencia"
        Me.txtReferencia.Size = New System.Drawing.Size(207, 23)
        Me.txtReferencia.TabIndex = 45
        Me.txtReferencia.Visible = False
        '
        'lblReferencia
        '
        Me.lblReferencia.AutoSize = True
        Me.lblReferencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReferencia.Location = New System.Drawing.Point(219, 105)
        Me.lblReferencia.Name = "lblReferencia"
        Me.lblReferencia.Size = New System.Drawing.Size(62, 15)
        Me.lblReferencia.TabIndex = 44
        Me.lblReferencia.Text = "Referencia"
        Me.lblReferencia.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 105)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 15)
        Me.Label1.TabIndex = 43
        Me.Label1.Text = "Forma de Ingreso"
        '
        'lblSaldoDeAnticipo
        '
        Me.lblSaldoDeAnticipo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSaldoDeAnticipo.AutoSize = True
        Me.lblSaldoDeAnticipo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaldoDeAnticipo.Location = New System.Drawing.Point(521, 159)
        Me.lblSaldoDeAnticipo.Name = "lblSaldoDeAnticipo"
        Me.lblSaldoDeAnticipo.Size = New System.Drawing.Size(100, 15)
        Me.lblSaldoDeAnticipo.TabIndex = 15
        Me.lblSaldoDeAnticipo.Text = "Saldo de Anticipo"
        '
        'numSaldoDeAnticipo
        '
        Me.numSaldoDeAnticipo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numSaldoDeAnticipo.DecimalPlaces = 2
        Me.numSaldoDeAnticipo.Enabled = False
        Me.numSaldoDeAnticipo.Location = New System.Drawing.Point(653, 157)
        Me.numSaldoDeAnticipo.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numSaldoDeAnticipo.Name = "numSaldoDeAnticipo"
        Me.numSaldoDeAnticipo.Size = New System.Drawing.Size(108, 23)
        Me.numSaldoDeAnticipo.TabIndex = 16
        Me.numSaldoDeAnticipo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numSaldoDeAnticipo.ThousandsSeparator = True
        '
        'lblTotalAplicado
        '
        Me.lblTotalAplicado.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotalAplicado.AutoSize = True
        Me.lblTotalAplicado.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalAplicado.Location = New System.Drawing.Point(521, 130)
        Me.lblTotalAplicado.Name = "lblTotalAplicado"
        Me.lblTotalAplicado.Size = New System.Drawing.Size(83, 15)
        Me.lblTotalAplicado.TabIndex = 13
        Me.lblTotalAplicado.Text = "Total Aplicado"
        '
        'numTotalAplicado
        '
        Me.numTotalAplicado.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numTotalAplicado.DecimalPlaces = 2
        Me.numTotalAplicado.Enabled = False
        Me.numTotalAplicado.Location = New System.Drawing.Point(653, 128)
        Me.numTotalAplicado.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numTotalAplicado.Name = "numTotalAplicado"
        Me.numTotalAplicado.Size = New System.Drawing.Size(108, 23)
        Me.numTotalAplicado.TabIndex = 14
        Me.numTotalAplicado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numTotalAplicado.ThousandsSeparator = True
        '
        'cmdCerrar
        '
        Me.cmdCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCerrar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCerrar.Location = New System.Drawing.Point(653, 200)
        Me.cmdCerrar.Name = "cmdCerrar"
        Me.cmdCerrar.Size = New System.Drawing.Size(108, 30)
        Me.cmdCerrar.TabIndex = 17
        Me.cmdCerrar.Text = "Cerrar"
        Me.cmdCerrar.UseVisualStyleBackColor = True
        '
        'lblNombreDeCliente
        '
        Me.lblNombreDeCliente.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblNombreDeCliente.BackColor = System.Drawing.Color.White
        Me.lblNombreDeCliente.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombreDeCliente.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblNombreDeCliente.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNombreDeCliente.Location = New System.Drawing.Point(255, 70)
        Me.lblNombreDeCliente.Name = "lblNombreDeCliente"
        Me.lblNombreDeCliente.Size = New System.Drawing.Size(509, 22)
        Me.lblNombreDeCliente.TabIndex = 10
        Me.lblNombreDeCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdPVClientes
        '
        Me.cmdPVClientes.Image = CType(resources.GetObject("cmdPVClientes.Image"), System.Drawing.Image)
        Me.cmdPVClientes.Location = New System.Drawing.Point(222, 68)
        Me.cmdPVClientes.Name = "cmdPVClientes"
        Me.cmdPVClientes.Size = New System.Drawing.Size(24, 24)
        Me.cmdPVClientes.TabIndex = 9
        Me.cmdPVClientes.UseVisualStyleBackColor = True
        '
        'txtClienteID
        '
        Me.txtClienteID.Location = New System.Drawing.Point(115, 70)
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
        Me.lblClienteID.Size = New System.Drawing.Size(92, 15)
        Me.lblClienteID.TabIndex = 7
        Me.lblClienteID.Text = "Cla&ve de Cliente"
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
        'frmRegAnticipos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCerrar
        Me.ClientSize = New System.Drawing.Size(783, 242)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRegAnticipos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registrar Anticipos"
        CType(Me.numImporteAnticipo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.numSaldoDeAnticipo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTotalAplicado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdRegistrar As ToolStripButton
    Friend WithEvents lblImporteAnticipo As Label
    Friend WithEvents cmdPVLoteAnticipo As Button
    Friend WithEvents lblStatus As Label
    Friend WithEvents cboStatus As ComboBox
    Friend WithEvents lblFechaDeRegistro As Label
    Friend WithEvents dtpFechaDeRegistro As DateTimePicker
    Friend WithEvents lblNoDeAnticipo As Label
    Friend WithEvents txtLoteDeAnticipo As TextBox
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents numImporteAnticipo As NumericUpDown
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lblNombreDeCliente As Label
    Friend WithEvents cmdPVClientes As Button
    Friend WithEvents txtClienteID As TextBox
    Friend WithEvents lblClienteID As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents cmdNuevo As ToolStripButton
    Friend WithEvents cmdCancelar As ToolStripButton
    Friend WithEvents cmdGuardar As ToolStripButton
    Friend WithEvents cmdBorrar As ToolStripButton
    Friend WithEvents lblSaldoDeAnticipo As Label
    Friend WithEvents numSaldoDeAnticipo As NumericUpDown
    Friend WithEvents lblTotalAplicado As Label
    Friend WithEvents numTotalAplicado As NumericUpDown
    Friend WithEvents cmdCerrar As Button
    Friend WithEvents txtReferencia As TextBox
    Friend WithEvents lblReferencia As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents cboFormaIngreso As ComboBox
End Class
