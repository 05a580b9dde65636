<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegistrarAnticiposProveedores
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRegistrarAnticiposProveedores))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cboFormaEgreso = New System.Windows.Forms.ComboBox()
        Me.txtReferencia = New System.Windows.Forms.TextBox()
        Me.lblReferencia = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblSaldoDeAnticipo = New System.Windows.Forms.Label()
        Me.numSaldoDeAnticipo = New System.Windows.Forms.NumericUpDown()
        Me.lblTotalAplicado = New System.Windows.Forms.Label()
        Me.numTotalAplicado = New System.Windows.Forms.NumericUpDown()
        Me.cmdCerrar = New System.Windows.Forms.Button()
        Me.numImporteAnticipo = New System.Windows.Forms.NumericUpDown()
        Me.lblImporteAnticipo = New System.Windows.Forms.Label()
        Me.lblNombreDeProveedor = New System.Windows.Forms.Label()
        Me.cmdPVProveedores = New System.Windows.Forms.Button()
        Me.txtProveedorID = New System.Windows.Forms.TextBox()
        Me.lblClienteID = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.cmdNuevo = New System.Windows.Forms.ToolStripButton()
        Me.cmdCancelar = New System.Windows.Forms.ToolStripButton()
        Me.cmdGuardar = New System.Windows.Forms.ToolStripButton()
        Me.cmdBorrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdRegistrar = New System.Windows.Forms.ToolStripButton()
        Me.cmdPVLoteAnticipo = New System.Windows.Forms.Button()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.lblFechaDeRegistro = New System.Windows.Forms.Label()
        Me.dtpFechaDeRegistro = New System.Windows.Forms.DateTimePicker()
        Me.lblNoDeAnticipo = New System.Windows.Forms.Label()
        Me.txtLoteDeAnticipo = New System.Windows.Forms.TextBox()
        Me.Panel1.SuspendLayout()
        CType(Me.numSaldoDeAnticipo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTotalAplicado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numImporteAnticipo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.cboFormaEgreso)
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
        Me.Panel1.Controls.Add(Me.lblNombreDeProveedor)
        Me.Panel1.Controls.Add(Me.cmdPVProveedores)
        Me.Panel1.Controls.Add(Me.txtProveedorID)
        Me.Panel1.Controls.Add(Me.lblClienteID)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.cmdPVLoteAnticipo)
        Me.Panel1.Controls.Add(Me.lblStatus)
        Me.Panel1.Controls.Add(Me.cboStatus)
        Me.Panel1.Controls.Add(Me.lblFechaDeRegistro)
        Me.Panel1.Controls.Add(Me.dtpFechaDeRegistro)
        Me.Panel1.Controls.Add(Me.lblNoDeAnticipo)
        Me.Panel1.Controls.Add(Me.txtLoteDeAnticipo)
        Me.Panel1.Location = New System.Drawing.Point(0, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(783, 241)
        Me.Panel1.TabIndex = 13
        '
        'cboFormaEgreso
        '
        Me.cboFormaEgreso.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cboFormaEgreso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFormaEgreso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboFormaEgreso.FormattingEnabled = True
        Me.cboFormaEgreso.Items.AddRange(New Object() {"Efectivo", "Cheque", "Deposito"})
        Me.cboFormaEgreso.Location = New System.Drawing.Point(115, 99)
        Me.cboFormaEgreso.Name = "cboFormaEgreso"
        Me.cboFormaEgreso.Size = New System.Drawing.Size(98, 23)
        Me.cboFormaEgreso.TabIndex = 51
        '
        'txtReferencia
        '
        Me.txtReferencia.Location = New System.Drawing.Point(287, 99)
        Me.txtReferencia.MaxLength = 100
        Me.txtReferencia.Name = "txtReferencia"
        Me.txtReferencia.Size = New System.Drawing.Size(207, 23)
        Me.txtReferencia.TabIndex = 49
        Me.txtReferencia.Visible = False
        '
        'lblReferencia
        '
        Me.lblReferencia.AutoSize = True
        Me.lblReferencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReferencia.Location = New System.Drawing.Point(219, 105)
        Me.lblReferencia.Name = "lblReferencia"
        Me.lblReferencia.Size = New System.Drawing.Size(62, 15)
        Me.lblReferencia.TabIndex = 48
        Me.lblReferencia.Text = "Referencia"
        Me.lblReferencia.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 105)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 15)
        Me.Label1.TabIndex = 47
        Me.Label1.Text = "Forma de Egreso"
        '
        'lblSaldoDeAnticipo
        '
        Me.lblSaldoDeAnticipo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSaldoDeAnticipo.AutoSize = True
        Me.lblSaldoDeAnticipo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaldoDeAnticipo.Location = New System.Drawing.Point(509, 159)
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
        Me.lblTotalAplicado.Location = New System.Drawing.Point(509, 130)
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
        'lblImporteAnticipo
        '
        Me.lblImporteAnticipo.AutoSize = True
        Me.lblImporteAnticipo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImporteAnticipo.ForeColor = System.Drawing.Color.Black
        Me.lblImporteAnticipo.Location = New System.Drawing.Point(509, 105)
        Me.lblImporteAnticipo.Name = "lblImporteAnticipo"
        Me.lblImporteAnticipo.Size = New System.Drawing.Size(113, 15)
        Me.lblImporteAnticipo.TabIndex = 11
        Me.lblImporteAnticipo.Text = "Importe de Anticipo"
        '
        'lblNombreDeProveedor
        '
        Me.lblNombreDeProveedor.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblNombreDeProveedor.BackColor = System.Drawing.Color.White
        Me.lblNombreDeProveedor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombreDeProveedor.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblNombreDeProveedor.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNombreDeProveedor.Location = New System.Drawing.Point(255, 68)
        Me.lblNombreDeProveedor.Name = "lblNombreDeProveedor"
        Me.lblNombreDeProveedor.Size = New System.Drawing.Size(509, 22)
        Me.lblNombreDeProveedor.TabIndex = 10
        Me.lblNombreDeProveedor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdPVProveedores
        '
        Me.cmdPVProveedores.Image = CType(resources.GetObject("cmdPVProveedores.Image"), System.Drawing.Image)
        Me.cmdPVProveedores.Location = New System.Drawing.Point(222, 68)
        Me.cmdPVProveedores.Name = "cmdPVProveedores"
        Me.cmdPVProveedores.Size = New System.Drawing.Size(24, 24)
        Me.cmdPVProveedores.TabIndex = 9
        Me.cmdPVProveedores.UseVisualStyleBackColor = True
        '
        'txtProveedorID
        '
        Me.txtProveedorID.Location = New System.Drawing.Point(115, 70)
        Me.txtProveedorID.MaxLength = 10
        Me.txtProveedorID.Name = "txtProveedorID"
        Me.txtProveedorID.Size = New System.Drawing.Size(98, 23)
        Me.txtProveedorID.TabIndex = 8
        '
        'lblClienteID
        '
        Me.lblClienteID.AutoSize = True
        Me.lblClienteID.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClienteID.Location = New System.Drawing.Point(7, 76)
        Me.lblClienteID.Name = "lblClienteID"
        Me.lblClienteID.Size = New System.Drawing.Size(109, 15)
        Me.lblClienteID.TabIndex = 7
        Me.lblClienteID.Text = "Cla&ve de Proveedor"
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
        Me.lblStatus.Location = New System.Drawing.Point(595, 42)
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
        Me.cboStatus.Location = New System.Drawing.Point(653, 35)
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
        Me.lblNoDeAnticipo.Location = New System.Drawing.Point(7, 44)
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
        'frmRegistrarAnticiposProveedores
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCerrar
        Me.ClientSize = New System.Drawing.Size(783, 242)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRegistrarAnticiposProveedores"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registrar Anticipos Proveedores"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.numSaldoDeAnticipo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTotalAplicado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numImporteAnticipo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblSaldoDeAnticipo As System.Windows.Forms.Label
    Friend WithEvents numSaldoDeAnticipo As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTotalAplicado As System.Windows.Forms.Label
    Friend WithEvents numTotalAplicado As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmdCerrar As System.Windows.Forms.Button
    Friend WithEvents numImporteAnticipo As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblImporteAnticipo As System.Windows.Forms.Label
    Friend WithEvents lblNombreDeProveedor As System.Windows.Forms.Label
    Friend WithEvents cmdPVProveedores As System.Windows.Forms.Button
    Friend WithEvents txtProveedorID As System.Windows.Forms.TextBox
    Friend WithEvents lblClienteID As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdBorrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdRegistrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdPVLoteAnticipo As System.Windows.Forms.Button
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblFechaDeRegistro As System.Windows.Forms.Label
    Friend WithEvents dtpFechaDeRegistro As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblNoDeAnticipo As System.Windows.Forms.Label
    Friend WithEvents txtLoteDeAnticipo As System.Windows.Forms.TextBox
    Friend WithEvents txtReferencia As System.Windows.Forms.TextBox
    Friend WithEvents lblReferencia As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboFormaEgreso As System.Windows.Forms.ComboBox
End Class
