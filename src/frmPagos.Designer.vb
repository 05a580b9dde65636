<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPagos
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPagos))
        Me.lblTotalAplicado = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.dgvDetalleDePagos = New System.Windows.Forms.DataGridView()
        Me.LineaID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NoFactura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Referencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaFactura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImporteFactura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Saldo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImporteAPagar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlToolBar = New System.Windows.Forms.Panel()
        Me.tlsToolBar = New System.Windows.Forms.ToolStrip()
        Me.cmdAgregarPagoAFactura = New System.Windows.Forms.ToolStripButton()
        Me.cmdModificarPagoAFactura = New System.Windows.Forms.ToolStripButton()
        Me.cmdEliminarPagoAFactura = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdVerFacturaSeleccionada = New System.Windows.Forms.ToolStripButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cboFormaIngreso = New System.Windows.Forms.ComboBox()
        Me.txtReferencia = New System.Windows.Forms.TextBox()
        Me.lblReferencia = New System.Windows.Forms.Label()
        Me.lblFormadeIngreso = New System.Windows.Forms.Label()
        Me.numSaldoDeAnticipo = New System.Windows.Forms.NumericUpDown()
        Me.lblSaldoDeAnticipo = New System.Windows.Forms.Label()
        Me.numImporteAnticipo = New System.Windows.Forms.NumericUpDown()
        Me.lblImporteAnticipo = New System.Windows.Forms.Label()
        Me.cmdPVLoteAnticipo = New System.Windows.Forms.Button()
        Me.lblLoteAnticipo = New System.Windows.Forms.Label()
        Me.txtLoteAnticipo = New System.Windows.Forms.TextBox()
        Me.lblTipo = New System.Windows.Forms.Label()
        Me.cboTipo = New System.Windows.Forms.ComboBox()
        Me.lblFechaAnticipo = New System.Windows.Forms.Label()
        Me.dtpFechaAnticipo = New System.Windows.Forms.DateTimePicker()
        Me.numImporteDePago = New System.Windows.Forms.NumericUpDown()
        Me.lblImporteDePago = New System.Windows.Forms.Label()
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
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdAplicar = New System.Windows.Forms.ToolStripButton()
        Me.cmdPVLotePago = New System.Windows.Forms.Button()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.lblFecha = New System.Windows.Forms.Label()
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.lblNoDeLote = New System.Windows.Forms.Label()
        Me.txtLoteDePago = New System.Windows.Forms.TextBox()
        Me.numTotalAplicado = New System.Windows.Forms.NumericUpDown()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdCerrar = New System.Windows.Forms.Button()
        Me.Panel3.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.dgvDetalleDePagos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlToolBar.SuspendLayout()
        Me.tlsToolBar.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.numSaldoDeAnticipo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numImporteAnticipo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numImporteDePago, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.numTotalAplicado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTotalAplicado
        '
        Me.lblTotalAplicado.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotalAplicado.AutoSize = True
        Me.lblTotalAplicado.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalAplicado.Location = New System.Drawing.Point(556, 23)
        Me.lblTotalAplicado.Name = "lblTotalAplicado"
        Me.lblTotalAplicado.Size = New System.Drawing.Size(83, 15)
        Me.lblTotalAplicado.TabIndex = 0
        Me.lblTotalAplicado.Text = "Total Aplicado"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel6)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 202)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(804, 219)
        Me.Panel3.TabIndex = 11
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.dgvDetalleDePagos)
        Me.Panel6.Controls.Add(Me.pnlToolBar)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(804, 219)
        Me.Panel6.TabIndex = 9
        '
        'dgvDetalleDePagos
        '
        Me.dgvDetalleDePagos.AllowUserToAddRows = False
        Me.dgvDetalleDePagos.AllowUserToDeleteRows = False
        Me.dgvDetalleDePagos.AllowUserToOrderColumns = True
        Me.dgvDetalleDePagos.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.dgvDetalleDePagos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvDetalleDePagos.BackgroundColor = System.Drawing.Color.White
        Me.dgvDetalleDePagos.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDetalleDePagos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvDetalleDePagos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDetalleDePagos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LineaID, Me.NoFactura, Me.Referencia, Me.FechaFactura, Me.ImporteFactura, Me.Saldo, Me.ImporteAPagar})
        Me.dgvDetalleDePagos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDetalleDePagos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvDetalleDePagos.GridColor = System.Drawing.Color.White
        Me.dgvDetalleDePagos.Location = New System.Drawing.Point(0, 28)
        Me.dgvDetalleDePagos.MultiSelect = False
        Me.dgvDetalleDePagos.Name = "dgvDetalleDePagos"
        Me.dgvDetalleDePagos.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.dgvDetalleDePagos.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvDetalleDePagos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDetalleDePagos.ShowEditingIcon = False
        Me.dgvDetalleDePagos.Size = New System.Drawing.Size(804, 191)
        Me.dgvDetalleDePagos.StandardTab = True
        Me.dgvDetalleDePagos.TabIndex = 0
        '
        'LineaID
        '
        Me.LineaID.HeaderText = "LineaID"
        Me.LineaID.Name = "LineaID"
        Me.LineaID.Visible = False
        Me.LineaID.Width = 110
        '
        'NoFactura
        '
        Me.NoFactura.HeaderText = "No. Factura"
        Me.NoFactura.Name = "NoFactura"
        Me.NoFactura.Width = 110
        '
        'Referencia
        '
        Me.Referencia.HeaderText = "Referencia"
        Me.Referencia.Name = "Referencia"
        Me.Referencia.Width = 110
        '
        'FechaFactura
        '
        DataGridViewCellStyle4.Format = "d"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.FechaFactura.DefaultCellStyle = DataGridViewCellStyle4
        Me.FechaFactura.HeaderText = "Fecha de Factura"
        Me.FechaFactura.Name = "FechaFactura"
        '
        'ImporteFactura
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.ImporteFactura.DefaultCellStyle = DataGridViewCellStyle5
        Me.ImporteFactura.HeaderText = "Importe de Factura"
        Me.ImporteFactura.Name = "ImporteFactura"
        Me.ImporteFactura.Width = 110
        '
        'Saldo
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.Saldo.DefaultCellStyle = DataGridViewCellStyle6
        Me.Saldo.HeaderText = "Saldo"
        Me.Saldo.Name = "Saldo"
        Me.Saldo.Width = 120
        '
        'ImporteAPagar
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.ImporteAPagar.DefaultCellStyle = DataGridViewCellStyle7
        Me.ImporteAPagar.HeaderText = "Importe a Pagar"
        Me.ImporteAPagar.Name = "ImporteAPagar"
        Me.ImporteAPagar.Width = 130
        '
        'pnlToolBar
        '
        Me.pnlToolBar.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlToolBar.Controls.Add(Me.tlsToolBar)
        Me.pnlToolBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlToolBar.Location = New System.Drawing.Point(0, 0)
        Me.pnlToolBar.Name = "pnlToolBar"
        Me.pnlToolBar.Size = New System.Drawing.Size(804, 28)
        Me.pnlToolBar.TabIndex = 3
        '
        'tlsToolBar
        '
        Me.tlsToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdAgregarPagoAFactura, Me.cmdModificarPagoAFactura, Me.cmdEliminarPagoAFactura, Me.ToolStripSeparator1, Me.cmdVerFacturaSeleccionada})
        Me.tlsToolBar.Location = New System.Drawing.Point(0, 0)
        Me.tlsToolBar.Name = "tlsToolBar"
        Me.tlsToolBar.Size = New System.Drawing.Size(804, 25)
        Me.tlsToolBar.TabIndex = 0
        Me.tlsToolBar.Text = "ToolStrip1"
        '
        'cmdAgregarPagoAFactura
        '
        Me.cmdAgregarPagoAFactura.ForeColor = System.Drawing.Color.Black
        Me.cmdAgregarPagoAFactura.Image = CType(resources.GetObject("cmdAgregarPagoAFactura.Image"), System.Drawing.Image)
        Me.cmdAgregarPagoAFactura.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAgregarPagoAFactura.Name = "cmdAgregarPagoAFactura"
        Me.cmdAgregarPagoAFactura.Size = New System.Drawing.Size(150, 22)
        Me.cmdAgregarPagoAFactura.Text = "&Agregar Pago a Factura"
        '
        'cmdModificarPagoAFactura
        '
        Me.cmdModificarPagoAFactura.ForeColor = System.Drawing.Color.Black
        Me.cmdModificarPagoAFactura.Image = CType(resources.GetObject("cmdModificarPagoAFactura.Image"), System.Drawing.Image)
        Me.cmdModificarPagoAFactura.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdModificarPagoAFactura.Name = "cmdModificarPagoAFactura"
        Me.cmdModificarPagoAFactura.Size = New System.Drawing.Size(163, 22)
        Me.cmdModificarPagoAFactura.Text = "&Modificar Pago a Factrura"
        '
        'cmdEliminarPagoAFactura
        '
        Me.cmdEliminarPagoAFactura.ForeColor = System.Drawing.Color.Black
        Me.cmdEliminarPagoAFactura.Image = CType(resources.GetObject("cmdEliminarPagoAFactura.Image"), System.Drawing.Image)
        Me.cmdEliminarPagoAFactura.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdEliminarPagoAFactura.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdEliminarPagoAFactura.Name = "cmdEliminarPagoAFactura"
        Me.cmdEliminarPagoAFactura.RightToLeftAutoMirrorImage = True
        Me.cmdEliminarPagoAFactura.Size = New System.Drawing.Size(148, 22)
        Me.cmdEliminarPagoAFactura.Text = "&Eliminar Pago a Factura"
        Me.cmdEliminarPagoAFactura.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'cmdVerFacturaSeleccionada
        '
        Me.cmdVerFacturaSeleccionada.ForeColor = System.Drawing.Color.Black
        Me.cmdVerFacturaSeleccionada.Image = CType(resources.GetObject("cmdVerFacturaSeleccionada.Image"), System.Drawing.Image)
        Me.cmdVerFacturaSeleccionada.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdVerFacturaSeleccionada.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdVerFacturaSeleccionada.Name = "cmdVerFacturaSeleccionada"
        Me.cmdVerFacturaSeleccionada.RightToLeftAutoMirrorImage = True
        Me.cmdVerFacturaSeleccionada.Size = New System.Drawing.Size(157, 22)
        Me.cmdVerFacturaSeleccionada.Text = "&Ver Factura Seleccionada"
        Me.cmdVerFacturaSeleccionada.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cboFormaIngreso)
        Me.Panel1.Controls.Add(Me.txtReferencia)
        Me.Panel1.Controls.Add(Me.lblReferencia)
        Me.Panel1.Controls.Add(Me.lblFormadeIngreso)
        Me.Panel1.Controls.Add(Me.numSaldoDeAnticipo)
        Me.Panel1.Controls.Add(Me.lblSaldoDeAnticipo)
        Me.Panel1.Controls.Add(Me.numImporteAnticipo)
        Me.Panel1.Controls.Add(Me.lblImporteAnticipo)
        Me.Panel1.Controls.Add(Me.cmdPVLoteAnticipo)
        Me.Panel1.Controls.Add(Me.lblLoteAnticipo)
        Me.Panel1.Controls.Add(Me.txtLoteAnticipo)
        Me.Panel1.Controls.Add(Me.lblTipo)
        Me.Panel1.Controls.Add(Me.cboTipo)
        Me.Panel1.Controls.Add(Me.lblFechaAnticipo)
        Me.Panel1.Controls.Add(Me.dtpFechaAnticipo)
        Me.Panel1.Controls.Add(Me.numImporteDePago)
        Me.Panel1.Controls.Add(Me.lblImporteDePago)
        Me.Panel1.Controls.Add(Me.lblNombreDeCliente)
        Me.Panel1.Controls.Add(Me.cmdPVClientes)
        Me.Panel1.Controls.Add(Me.txtClienteID)
        Me.Panel1.Controls.Add(Me.lblClienteID)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.cmdPVLotePago)
        Me.Panel1.Controls.Add(Me.lblStatus)
        Me.Panel1.Controls.Add(Me.cboStatus)
        Me.Panel1.Controls.Add(Me.lblFecha)
        Me.Panel1.Controls.Add(Me.dtpFecha)
        Me.Panel1.Controls.Add(Me.lblNoDeLote)
        Me.Panel1.Controls.Add(Me.txtLoteDePago)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(804, 202)
        Me.Panel1.TabIndex = 9
        '
        'cboFormaIngreso
        '
        Me.cboFormaIngreso.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cboFormaIngreso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFormaIngreso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboFormaIngreso.FormattingEnabled = True
        Me.cboFormaIngreso.Items.AddRange(New Object() {"Efectivo", "Cheque", "Deposito"})
        Me.cboFormaIngreso.Location = New System.Drawing.Point(145, 127)
        Me.cboFormaIngreso.Name = "cboFormaIngreso"
        Me.cboFormaIngreso.Size = New System.Drawing.Size(99, 23)
        Me.cboFormaIngreso.TabIndex = 50
        '
        'txtReferencia
        '
        Me.txtReferencia.Location = New System.Drawing.Point(146, 157)
        Me.txtReferencia.MaxLength = 100
        Me.txtReferencia.Name = "txtReferencia"
        Me.txtReferencia.Size = New System.Drawing.Size(377, 23)
        Me.txtReferencia.TabIndex = 49
        Me.txtReferencia.Visible = False
        '
        'lblReferencia
        '
        Me.lblReferencia.AutoSize = True
        Me.lblReferencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReferencia.Location = New System.Drawing.Point(14, 164)
        Me.lblReferencia.Name = "lblReferencia"
        Me.lblReferencia.Size = New System.Drawing.Size(62, 15)
        Me.lblReferencia.TabIndex = 48
        Me.lblReferencia.Text = "Referencia"
        Me.lblReferencia.Visible = False
        '
        'lblFormadeIngreso
        '
        Me.lblFormadeIngreso.AutoSize = True
        Me.lblFormadeIngreso.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormadeIngreso.Location = New System.Drawing.Point(14, 135)
        Me.lblFormadeIngreso.Name = "lblFormadeIngreso"
        Me.lblFormadeIngreso.Size = New System.Drawing.Size(99, 15)
        Me.lblFormadeIngreso.TabIndex = 47
        Me.lblFormadeIngreso.Text = "Forma de Ingreso"
        '
        'numSaldoDeAnticipo
        '
        Me.numSaldoDeAnticipo.DecimalPlaces = 2
        Me.numSaldoDeAnticipo.Enabled = False
        Me.numSaldoDeAnticipo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numSaldoDeAnticipo.Location = New System.Drawing.Point(676, 127)
        Me.numSaldoDeAnticipo.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numSaldoDeAnticipo.Name = "numSaldoDeAnticipo"
        Me.numSaldoDeAnticipo.Size = New System.Drawing.Size(104, 23)
        Me.numSaldoDeAnticipo.TabIndex = 21
        Me.numSaldoDeAnticipo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numSaldoDeAnticipo.ThousandsSeparator = True
        '
        'lblSaldoDeAnticipo
        '
        Me.lblSaldoDeAnticipo.AutoSize = True
        Me.lblSaldoDeAnticipo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaldoDeAnticipo.ForeColor = System.Drawing.Color.Black
        Me.lblSaldoDeAnticipo.Location = New System.Drawing.Point(561, 135)
        Me.lblSaldoDeAnticipo.Name = "lblSaldoDeAnticipo"
        Me.lblSaldoDeAnticipo.Size = New System.Drawing.Size(100, 15)
        Me.lblSaldoDeAnticipo.TabIndex = 20
        Me.lblSaldoDeAnticipo.Text = "Saldo de Anticipo"
        '
        'numImporteAnticipo
        '
        Me.numImporteAnticipo.DecimalPlaces = 2
        Me.numImporteAnticipo.Enabled = False
        Me.numImporteAnticipo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numImporteAnticipo.Location = New System.Drawing.Point(423, 127)
        Me.numImporteAnticipo.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numImporteAnticipo.Name = "numImporteAnticipo"
        Me.numImporteAnticipo.Size = New System.Drawing.Size(99, 23)
        Me.numImporteAnticipo.TabIndex = 19
        Me.numImporteAnticipo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numImporteAnticipo.ThousandsSeparator = True
        '
        'lblImporteAnticipo
        '
        Me.lblImporteAnticipo.AutoSize = True
        Me.lblImporteAnticipo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImporteAnticipo.ForeColor = System.Drawing.Color.Black
        Me.lblImporteAnticipo.Location = New System.Drawing.Point(285, 135)
        Me.lblImporteAnticipo.Name = "lblImporteAnticipo"
        Me.lblImporteAnticipo.Size = New System.Drawing.Size(95, 15)
        Me.lblImporteAnticipo.TabIndex = 18
        Me.lblImporteAnticipo.Text = "Imp. de Anticipo"
        '
        'cmdPVLoteAnticipo
        '
        Me.cmdPVLoteAnticipo.Image = CType(resources.GetObject("cmdPVLoteAnticipo.Image"), System.Drawing.Image)
        Me.cmdPVLoteAnticipo.Location = New System.Drawing.Point(526, 97)
        Me.cmdPVLoteAnticipo.Name = "cmdPVLoteAnticipo"
        Me.cmdPVLoteAnticipo.Size = New System.Drawing.Size(25, 24)
        Me.cmdPVLoteAnticipo.TabIndex = 15
        Me.cmdPVLoteAnticipo.UseVisualStyleBackColor = True
        '
        'lblLoteAnticipo
        '
        Me.lblLoteAnticipo.AutoSize = True
        Me.lblLoteAnticipo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoteAnticipo.Location = New System.Drawing.Point(285, 110)
        Me.lblLoteAnticipo.Name = "lblLoteAnticipo"
        Me.lblLoteAnticipo.Size = New System.Drawing.Size(94, 15)
        Me.lblLoteAnticipo.TabIndex = 13
        Me.lblLoteAnticipo.Text = "Lote de Anticipo"
        '
        'txtLoteAnticipo
        '
        Me.txtLoteAnticipo.Location = New System.Drawing.Point(423, 98)
        Me.txtLoteAnticipo.MaxLength = 10
        Me.txtLoteAnticipo.Name = "txtLoteAnticipo"
        Me.txtLoteAnticipo.Size = New System.Drawing.Size(97, 23)
        Me.txtLoteAnticipo.TabIndex = 14
        '
        'lblTipo
        '
        Me.lblTipo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTipo.AutoSize = True
        Me.lblTipo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipo.Location = New System.Drawing.Point(14, 105)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(106, 15)
        Me.lblTipo.TabIndex = 11
        Me.lblTipo.Text = "Tipo de Aplicación"
        '
        'cboTipo
        '
        Me.cboTipo.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cboTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboTipo.FormattingEnabled = True
        Me.cboTipo.Items.AddRange(New Object() {"Pago", "Anticipo"})
        Me.cboTipo.Location = New System.Drawing.Point(146, 98)
        Me.cboTipo.Name = "cboTipo"
        Me.cboTipo.Size = New System.Drawing.Size(98, 23)
        Me.cboTipo.TabIndex = 12
        '
        'lblFechaAnticipo
        '
        Me.lblFechaAnticipo.AutoSize = True
        Me.lblFechaAnticipo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFechaAnticipo.Location = New System.Drawing.Point(561, 106)
        Me.lblFechaAnticipo.Name = "lblFechaAnticipo"
        Me.lblFechaAnticipo.Size = New System.Drawing.Size(86, 15)
        Me.lblFechaAnticipo.TabIndex = 16
        Me.lblFechaAnticipo.Text = "Fecha Anticipo"
        '
        'dtpFechaAnticipo
        '
        Me.dtpFechaAnticipo.Enabled = False
        Me.dtpFechaAnticipo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaAnticipo.Location = New System.Drawing.Point(677, 98)
        Me.dtpFechaAnticipo.Name = "dtpFechaAnticipo"
        Me.dtpFechaAnticipo.Size = New System.Drawing.Size(103, 23)
        Me.dtpFechaAnticipo.TabIndex = 17
        '
        'numImporteDePago
        '
        Me.numImporteDePago.DecimalPlaces = 2
        Me.numImporteDePago.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numImporteDePago.Location = New System.Drawing.Point(676, 157)
        Me.numImporteDePago.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numImporteDePago.Name = "numImporteDePago"
        Me.numImporteDePago.Size = New System.Drawing.Size(104, 23)
        Me.numImporteDePago.TabIndex = 23
        Me.numImporteDePago.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numImporteDePago.ThousandsSeparator = True
        '
        'lblImporteDePago
        '
        Me.lblImporteDePago.AutoSize = True
        Me.lblImporteDePago.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImporteDePago.ForeColor = System.Drawing.Color.Black
        Me.lblImporteDePago.Location = New System.Drawing.Point(561, 164)
        Me.lblImporteDePago.Name = "lblImporteDePago"
        Me.lblImporteDePago.Size = New System.Drawing.Size(98, 15)
        Me.lblImporteDePago.TabIndex = 22
        Me.lblImporteDePago.Text = "Importe a Aplicar"
        '
        'lblNombreDeCliente
        '
        Me.lblNombreDeCliente.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblNombreDeCliente.BackColor = System.Drawing.Color.White
        Me.lblNombreDeCliente.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombreDeCliente.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblNombreDeCliente.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNombreDeCliente.Location = New System.Drawing.Point(285, 69)
        Me.lblNombreDeCliente.Name = "lblNombreDeCliente"
        Me.lblNombreDeCliente.Size = New System.Drawing.Size(495, 23)
        Me.lblNombreDeCliente.TabIndex = 10
        Me.lblNombreDeCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdPVClientes
        '
        Me.cmdPVClientes.Image = CType(resources.GetObject("cmdPVClientes.Image"), System.Drawing.Image)
        Me.cmdPVClientes.Location = New System.Drawing.Point(251, 68)
        Me.cmdPVClientes.Name = "cmdPVClientes"
        Me.cmdPVClientes.Size = New System.Drawing.Size(24, 24)
        Me.cmdPVClientes.TabIndex = 9
        Me.cmdPVClientes.UseVisualStyleBackColor = True
        '
        'txtClienteID
        '
        Me.txtClienteID.Location = New System.Drawing.Point(145, 69)
        Me.txtClienteID.MaxLength = 10
        Me.txtClienteID.Name = "txtClienteID"
        Me.txtClienteID.Size = New System.Drawing.Size(98, 23)
        Me.txtClienteID.TabIndex = 8
        '
        'lblClienteID
        '
        Me.lblClienteID.AutoSize = True
        Me.lblClienteID.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClienteID.Location = New System.Drawing.Point(14, 77)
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
        Me.Panel4.Size = New System.Drawing.Size(804, 28)
        Me.Panel4.TabIndex = 41
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdNuevo, Me.cmdCancelar, Me.cmdGuardar, Me.cmdBorrar, Me.ToolStripSeparator2, Me.cmdAplicar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(804, 25)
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
        'cmdAplicar
        '
        Me.cmdAplicar.Enabled = False
        Me.cmdAplicar.Image = CType(resources.GetObject("cmdAplicar.Image"), System.Drawing.Image)
        Me.cmdAplicar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdAplicar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAplicar.Name = "cmdAplicar"
        Me.cmdAplicar.Size = New System.Drawing.Size(64, 22)
        Me.cmdAplicar.Text = "A&plicar"
        '
        'cmdPVLotePago
        '
        Me.cmdPVLotePago.Image = CType(resources.GetObject("cmdPVLotePago.Image"), System.Drawing.Image)
        Me.cmdPVLotePago.Location = New System.Drawing.Point(251, 38)
        Me.cmdPVLotePago.Name = "cmdPVLotePago"
        Me.cmdPVLotePago.Size = New System.Drawing.Size(24, 24)
        Me.cmdPVLotePago.TabIndex = 2
        Me.cmdPVLotePago.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(561, 47)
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
        Me.cboStatus.Items.AddRange(New Object() {"Retenido", "Aplicado"})
        Me.cboStatus.Location = New System.Drawing.Point(673, 39)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(107, 23)
        Me.cboStatus.TabIndex = 6
        '
        'lblFecha
        '
        Me.lblFecha.AutoSize = True
        Me.lblFecha.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFecha.Location = New System.Drawing.Point(285, 47)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(113, 15)
        Me.lblFecha.TabIndex = 3
        Me.lblFecha.Text = "Fecha de Aplicación"
        '
        'dtpFecha
        '
        Me.dtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFecha.Location = New System.Drawing.Point(423, 39)
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Size = New System.Drawing.Size(96, 23)
        Me.dtpFecha.TabIndex = 4
        '
        'lblNoDeLote
        '
        Me.lblNoDeLote.AutoSize = True
        Me.lblNoDeLote.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoDeLote.Location = New System.Drawing.Point(14, 46)
        Me.lblNoDeLote.Name = "lblNoDeLote"
        Me.lblNoDeLote.Size = New System.Drawing.Size(68, 15)
        Me.lblNoDeLote.TabIndex = 0
        Me.lblNoDeLote.Text = "No. de Lote"
        '
        'txtLoteDePago
        '
        Me.txtLoteDePago.Location = New System.Drawing.Point(145, 38)
        Me.txtLoteDePago.MaxLength = 10
        Me.txtLoteDePago.Name = "txtLoteDePago"
        Me.txtLoteDePago.Size = New System.Drawing.Size(98, 23)
        Me.txtLoteDePago.TabIndex = 1
        '
        'numTotalAplicado
        '
        Me.numTotalAplicado.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numTotalAplicado.DecimalPlaces = 2
        Me.numTotalAplicado.Enabled = False
        Me.numTotalAplicado.Location = New System.Drawing.Point(667, 15)
        Me.numTotalAplicado.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numTotalAplicado.Name = "numTotalAplicado"
        Me.numTotalAplicado.Size = New System.Drawing.Size(115, 23)
        Me.numTotalAplicado.TabIndex = 1
        Me.numTotalAplicado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numTotalAplicado.ThousandsSeparator = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmdCerrar)
        Me.Panel2.Controls.Add(Me.lblTotalAplicado)
        Me.Panel2.Controls.Add(Me.numTotalAplicado)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 421)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(804, 89)
        Me.Panel2.TabIndex = 0
        '
        'cmdCerrar
        '
        Me.cmdCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCerrar.Location = New System.Drawing.Point(667, 45)
        Me.cmdCerrar.Name = "cmdCerrar"
        Me.cmdCerrar.Size = New System.Drawing.Size(115, 30)
        Me.cmdCerrar.TabIndex = 2
        Me.cmdCerrar.Text = "Cerrar"
        Me.cmdCerrar.UseVisualStyleBackColor = True
        '
        'frmPagos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCerrar
        Me.ClientSize = New System.Drawing.Size(804, 510)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPagos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Aplicar Pagos/Anticipos"
        Me.Panel3.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        CType(Me.dgvDetalleDePagos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlToolBar.ResumeLayout(False)
        Me.pnlToolBar.PerformLayout()
        Me.tlsToolBar.ResumeLayout(False)
        Me.tlsToolBar.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.numSaldoDeAnticipo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numImporteAnticipo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numImporteDePago, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.numTotalAplicado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTotalAplicado As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents dgvDetalleDePagos As System.Windows.Forms.DataGridView
    Friend WithEvents pnlToolBar As System.Windows.Forms.Panel
    Friend WithEvents tlsToolBar As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdModificarPagoAFactura As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblFechaAnticipo As System.Windows.Forms.Label
    Friend WithEvents dtpFechaAnticipo As System.Windows.Forms.DateTimePicker
    Friend WithEvents numImporteDePago As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblImporteDePago As System.Windows.Forms.Label
    Friend WithEvents lblNombreDeCliente As System.Windows.Forms.Label
    Friend WithEvents cmdPVClientes As System.Windows.Forms.Button
    Friend WithEvents txtClienteID As System.Windows.Forms.TextBox
    Friend WithEvents lblClienteID As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdBorrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdAplicar As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdPVLotePago As System.Windows.Forms.Button
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblFecha As System.Windows.Forms.Label
    Friend WithEvents dtpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblNoDeLote As System.Windows.Forms.Label
    Friend WithEvents txtLoteDePago As System.Windows.Forms.TextBox
    Friend WithEvents numTotalAplicado As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdAgregarPagoAFactura As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdEliminarPagoAFactura As System.Windows.Forms.ToolStripButton
    Friend WithEvents numImporteAnticipo As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblImporteAnticipo As System.Windows.Forms.Label
    Friend WithEvents cmdPVLoteAnticipo As System.Windows.Forms.Button
    Friend WithEvents lblLoteAnticipo As System.Windows.Forms.Label
    Friend WithEvents txtLoteAnticipo As System.Windows.Forms.TextBox
    Friend WithEvents lblTipo As System.Windows.Forms.Label
    Friend WithEvents cboTipo As System.Windows.Forms.ComboBox
    Friend WithEvents cmdCerrar As System.Windows.Forms.Button
    Friend WithEvents numSaldoDeAnticipo As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSaldoDeAnticipo As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdVerFacturaSeleccionada As System.Windows.Forms.ToolStripButton
    Friend WithEvents LineaID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NoFactura As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Referencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaFactura As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImporteFactura As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Saldo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImporteAPagar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtReferencia As System.Windows.Forms.TextBox
    Friend WithEvents lblReferencia As System.Windows.Forms.Label
    Friend WithEvents lblFormadeIngreso As System.Windows.Forms.Label
    Friend WithEvents cboFormaIngreso As System.Windows.Forms.ComboBox
End Class
