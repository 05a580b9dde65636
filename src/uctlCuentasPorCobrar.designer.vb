<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uctlCuentasPorCobrar
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uctlCuentasPorCobrar))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tlsOrdenesDeServicio = New System.Windows.Forms.ToolStrip()
        Me.cmdClientes = New System.Windows.Forms.ToolStripButton()
        Me.cmdNuevaFactura = New System.Windows.Forms.ToolStripButton()
        Me.cmdRegistrarAnticipo = New System.Windows.Forms.ToolStripButton()
        Me.cmdAplicarAnticipoPago = New System.Windows.Forms.ToolStripButton()
        Me.cmdRegistrarOtrosGastos = New System.Windows.Forms.ToolStripButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.lblVerFacturas = New System.Windows.Forms.ToolStripLabel()
        Me.cboStatusDeFacturas = New System.Windows.Forms.ToolStripComboBox()
        Me.cboFiltrarPor = New System.Windows.Forms.ToolStripComboBox()
        Me.cmdDeFecha = New System.Windows.Forms.ToolStripButton()
        Me.txtDeFecha = New System.Windows.Forms.ToolStripTextBox()
        Me.cmdAFecha = New System.Windows.Forms.ToolStripButton()
        Me.txtAFecha = New System.Windows.Forms.ToolStripTextBox()
        Me.lblBuscarPor = New System.Windows.Forms.ToolStripLabel()
        Me.cboConceptoDeFiltro = New System.Windows.Forms.ToolStripComboBox()
        Me.lblValorABuscar = New System.Windows.Forms.ToolStripLabel()
        Me.txtValorABuscar = New System.Windows.Forms.ToolStripTextBox()
        Me.cmdVerFacturaSeleccionada = New System.Windows.Forms.ToolStripButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblPctjePendDeCobro = New System.Windows.Forms.Label()
        Me.numPctjePendDeCobro = New System.Windows.Forms.Label()
        Me.numSaldo = New System.Windows.Forms.Label()
        Me.lblSaldo = New System.Windows.Forms.Label()
        Me.numTotal = New System.Windows.Forms.Label()
        Me.lblTotalDeFacturas = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.dgvFacturas = New System.Windows.Forms.DataGridView()
        Me.FacturaID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DiasTranscurridos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClienteID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Importe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Saldo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Referencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Comentarios = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tlsOrdenesDeServicio.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.dgvFacturas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tlsOrdenesDeServicio
        '
        Me.tlsOrdenesDeServicio.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tlsOrdenesDeServicio.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdClientes, Me.cmdNuevaFactura, Me.cmdRegistrarAnticipo, Me.cmdAplicarAnticipoPago, Me.cmdRegistrarOtrosGastos})
        Me.tlsOrdenesDeServicio.Location = New System.Drawing.Point(0, 0)
        Me.tlsOrdenesDeServicio.Name = "tlsOrdenesDeServicio"
        Me.tlsOrdenesDeServicio.Size = New System.Drawing.Size(1228, 25)
        Me.tlsOrdenesDeServicio.TabIndex = 1
        Me.tlsOrdenesDeServicio.Text = "ToolStrip2"
        '
        'cmdClientes
        '
        Me.cmdClientes.Image = CType(resources.GetObject("cmdClientes.Image"), System.Drawing.Image)
        Me.cmdClientes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdClientes.Name = "cmdClientes"
        Me.cmdClientes.Size = New System.Drawing.Size(69, 22)
        Me.cmdClientes.Text = "&Clientes"
        '
        'cmdNuevaFactura
        '
        Me.cmdNuevaFactura.Image = CType(resources.GetObject("cmdNuevaFactura.Image"), System.Drawing.Image)
        Me.cmdNuevaFactura.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdNuevaFactura.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdNuevaFactura.Name = "cmdNuevaFactura"
        Me.cmdNuevaFactura.Size = New System.Drawing.Size(69, 22)
        Me.cmdNuevaFactura.Text = "&Facturas"
        '
        'cmdRegistrarAnticipo
        '
        Me.cmdRegistrarAnticipo.Image = CType(resources.GetObject("cmdRegistrarAnticipo.Image"), System.Drawing.Image)
        Me.cmdRegistrarAnticipo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdRegistrarAnticipo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdRegistrarAnticipo.Name = "cmdRegistrarAnticipo"
        Me.cmdRegistrarAnticipo.Size = New System.Drawing.Size(177, 22)
        Me.cmdRegistrarAnticipo.Text = "Registrar &Anticipo de Cliente"
        '
        'cmdAplicarAnticipoPago
        '
        Me.cmdAplicarAnticipoPago.Image = CType(resources.GetObject("cmdAplicarAnticipoPago.Image"), System.Drawing.Image)
        Me.cmdAplicarAnticipoPago.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdAplicarAnticipoPago.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAplicarAnticipoPago.Name = "cmdAplicarAnticipoPago"
        Me.cmdAplicarAnticipoPago.Size = New System.Drawing.Size(200, 22)
        Me.cmdAplicarAnticipoPago.Text = "Aplicar &Pago/Anticipo de Cliente"
        '
        'cmdRegistrarOtrosGastos
        '
        Me.cmdRegistrarOtrosGastos.Image = CType(resources.GetObject("cmdRegistrarOtrosGastos.Image"), System.Drawing.Image)
        Me.cmdRegistrarOtrosGastos.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdRegistrarOtrosGastos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdRegistrarOtrosGastos.Name = "cmdRegistrarOtrosGastos"
        Me.cmdRegistrarOtrosGastos.Size = New System.Drawing.Size(152, 22)
        Me.cmdRegistrarOtrosGastos.Text = "Registrar &Otros Ingresos"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ToolStrip1)
        Me.Panel1.Controls.Add(Me.tlsOrdenesDeServicio)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1228, 54)
        Me.Panel1.TabIndex = 4
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblVerFacturas, Me.cboStatusDeFacturas, Me.cboFiltrarPor, Me.cmdDeFecha, Me.txtDeFecha, Me.cmdAFecha, Me.txtAFecha, Me.lblBuscarPor, Me.cboConceptoDeFiltro, Me.lblValorABuscar, Me.txtValorABuscar, Me.cmdVerFacturaSeleccionada})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 25)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1228, 25)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip2"
        '
        'lblVerFacturas
        '
        Me.lblVerFacturas.Name = "lblVerFacturas"
        Me.lblVerFacturas.Size = New System.Drawing.Size(73, 22)
        Me.lblVerFacturas.Text = "Ver Fac&turas "
        '
        'cboStatusDeFacturas
        '
        Me.cboStatusDeFacturas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatusDeFacturas.Items.AddRange(New Object() {"En Captura", "Registradas", "Pagadas", "Con Saldo", "Todas"})
        Me.cboStatusDeFacturas.Name = "cboStatusDeFacturas"
        Me.cboStatusDeFacturas.Size = New System.Drawing.Size(85, 25)
        '
        'cboFiltrarPor
        '
        Me.cboFiltrarPor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFiltrarPor.Items.AddRange(New Object() {"Todas", "Filtrar"})
        Me.cboFiltrarPor.Name = "cboFiltrarPor"
        Me.cboFiltrarPor.Size = New System.Drawing.Size(80, 25)
        '
        'cmdDeFecha
        '
        Me.cmdDeFecha.Enabled = False
        Me.cmdDeFecha.Image = CType(resources.GetObject("cmdDeFecha.Image"), System.Drawing.Image)
        Me.cmdDeFecha.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDeFecha.Name = "cmdDeFecha"
        Me.cmdDeFecha.Size = New System.Drawing.Size(75, 22)
        Me.cmdDeFecha.Text = "De Fecha"
        '
        'txtDeFecha
        '
        Me.txtDeFecha.TextBox.MinimumSize = New System.Drawing.Size(100, 0)
        Me.txtDeFecha.Enabled = False
        Me.txtDeFecha.Name = "txtDeFecha"
        Me.txtDeFecha.Size = New System.Drawing.Size(100, 25)
        '
        'cmdAFecha
        '
        Me.cmdAFecha.Enabled = False
        Me.cmdAFecha.Image = CType(resources.GetObject("cmdAFecha.Image"), System.Drawing.Image)
        Me.cmdAFecha.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAFecha.Name = "cmdAFecha"
        Me.cmdAFecha.Size = New System.Drawing.Size(69, 22)
        Me.cmdAFecha.Text = "A Fecha"
        '
        'txtAFecha
        '
        Me.txtAFecha.TextBox.MinimumSize = New System.Drawing.Size(100, 0)
        Me.txtAFecha.Enabled = False
        Me.txtAFecha.Name = "txtAFecha"
        Me.txtAFecha.Size = New System.Drawing.Size(100, 25)
        '
        'lblBuscarPor
        '
        Me.lblBuscarPor.Enabled = False
        Me.lblBuscarPor.Name = "lblBuscarPor"
        Me.lblBuscarPor.Size = New System.Drawing.Size(63, 22)
        Me.lblBuscarPor.Text = "Buscar por"
        '
        'cboConceptoDeFiltro
        '
        Me.cboConceptoDeFiltro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboConceptoDeFiltro.Enabled = False
        Me.cboConceptoDeFiltro.Items.AddRange(New Object() {"", "Folio de Factura", "Clave de Cliente", "Nombre de Cliente", "Referencia", "Comentarios"})
        Me.cboConceptoDeFiltro.Name = "cboConceptoDeFiltro"
        Me.cboConceptoDeFiltro.Size = New System.Drawing.Size(121, 25)
        '
        'lblValorABuscar
        '
        Me.lblValorABuscar.Enabled = False
        Me.lblValorABuscar.Name = "lblValorABuscar"
        Me.lblValorABuscar.Size = New System.Drawing.Size(80, 22)
        Me.lblValorABuscar.Text = "Valor a buscar"
        '
        'txtValorABuscar
        '
        Me.txtValorABuscar.TextBox.MinimumSize = New System.Drawing.Size(100, 0)
        Me.txtValorABuscar.Enabled = False
        Me.txtValorABuscar.Name = "txtValorABuscar"
        Me.txtValorABuscar.Size = New System.Drawing.Size(100, 25)
        '
        'cmdVerFacturaSeleccionada
        '
        Me.cmdVerFacturaSeleccionada.Image = CType(resources.GetObject("cmdVerFacturaSeleccionada.Image"), System.Drawing.Image)
        Me.cmdVerFacturaSeleccionada.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdVerFacturaSeleccionada.Name = "cmdVerFacturaSeleccionada"
        Me.cmdVerFacturaSeleccionada.Size = New System.Drawing.Size(157, 22)
        Me.cmdVerFacturaSeleccionada.Text = "&Ver Factura Seleccionada"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.lblPctjePendDeCobro)
        Me.Panel2.Controls.Add(Me.numPctjePendDeCobro)
        Me.Panel2.Controls.Add(Me.numSaldo)
        Me.Panel2.Controls.Add(Me.lblSaldo)
        Me.Panel2.Controls.Add(Me.numTotal)
        Me.Panel2.Controls.Add(Me.lblTotalDeFacturas)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 488)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1228, 84)
        Me.Panel2.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(1194, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 15)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "%"
        '
        'lblPctjePendDeCobro
        '
        Me.lblPctjePendDeCobro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPctjePendDeCobro.AutoSize = True
        Me.lblPctjePendDeCobro.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPctjePendDeCobro.Location = New System.Drawing.Point(957, 21)
        Me.lblPctjePendDeCobro.Name = "lblPctjePendDeCobro"
        Me.lblPctjePendDeCobro.Size = New System.Drawing.Size(171, 15)
        Me.lblPctjePendDeCobro.TabIndex = 18
        Me.lblPctjePendDeCobro.Text = "Porcentaje Pendiente de Cobro"
        '
        'numPctjePendDeCobro
        '
        Me.numPctjePendDeCobro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numPctjePendDeCobro.BackColor = System.Drawing.Color.White
        Me.numPctjePendDeCobro.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPctjePendDeCobro.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.numPctjePendDeCobro.Location = New System.Drawing.Point(1134, 18)
        Me.numPctjePendDeCobro.Name = "numPctjePendDeCobro"
        Me.numPctjePendDeCobro.Size = New System.Drawing.Size(57, 21)
        Me.numPctjePendDeCobro.TabIndex = 17
        Me.numPctjePendDeCobro.Text = "0.00"
        Me.numPctjePendDeCobro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numSaldo
        '
        Me.numSaldo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numSaldo.BackColor = System.Drawing.Color.White
        Me.numSaldo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numSaldo.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.numSaldo.Location = New System.Drawing.Point(827, 18)
        Me.numSaldo.Name = "numSaldo"
        Me.numSaldo.Size = New System.Drawing.Size(113, 21)
        Me.numSaldo.TabIndex = 16
        Me.numSaldo.Text = "0.00"
        Me.numSaldo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSaldo
        '
        Me.lblSaldo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSaldo.AutoSize = True
        Me.lblSaldo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaldo.Location = New System.Drawing.Point(621, 21)
        Me.lblSaldo.Name = "lblSaldo"
        Me.lblSaldo.Size = New System.Drawing.Size(199, 15)
        Me.lblSaldo.TabIndex = 15
        Me.lblSaldo.Text = "Total de Saldos Pendientes de Cobro"
        '
        'numTotal
        '
        Me.numTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numTotal.BackColor = System.Drawing.Color.White
        Me.numTotal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numTotal.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.numTotal.Location = New System.Drawing.Point(492, 18)
        Me.numTotal.Name = "numTotal"
        Me.numTotal.Size = New System.Drawing.Size(113, 21)
        Me.numTotal.TabIndex = 11
        Me.numTotal.Text = "0.00"
        Me.numTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalDeFacturas
        '
        Me.lblTotalDeFacturas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotalDeFacturas.AutoSize = True
        Me.lblTotalDeFacturas.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalDeFacturas.Location = New System.Drawing.Point(330, 21)
        Me.lblTotalDeFacturas.Name = "lblTotalDeFacturas"
        Me.lblTotalDeFacturas.Size = New System.Drawing.Size(155, 15)
        Me.lblTotalDeFacturas.TabIndex = 10
        Me.lblTotalDeFacturas.Text = "Total de Cuentas por Cobrar"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.dgvFacturas)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 54)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1228, 434)
        Me.Panel3.TabIndex = 6
        '
        'dgvFacturas
        '
        Me.dgvFacturas.AllowUserToAddRows = False
        Me.dgvFacturas.AllowUserToDeleteRows = False
        Me.dgvFacturas.AllowUserToOrderColumns = True
        Me.dgvFacturas.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.dgvFacturas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvFacturas.BackgroundColor = System.Drawing.Color.White
        Me.dgvFacturas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvFacturas.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.InactiveCaption
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFacturas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvFacturas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFacturas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FacturaID, Me.Fecha, Me.DiasTranscurridos, Me.Status, Me.ClienteID, Me.NombreCliente, Me.Importe, Me.Saldo, Me.Referencia, Me.Comentarios})
        Me.dgvFacturas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFacturas.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvFacturas.GridColor = System.Drawing.Color.White
        Me.dgvFacturas.Location = New System.Drawing.Point(0, 0)
        Me.dgvFacturas.MultiSelect = False
        Me.dgvFacturas.Name = "dgvFacturas"
        Me.dgvFacturas.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFacturas.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvFacturas.RowHeadersVisible = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.dgvFacturas.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvFacturas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvFacturas.ShowEditingIcon = False
        Me.dgvFacturas.Size = New System.Drawing.Size(1228, 434)
        Me.dgvFacturas.StandardTab = True
        Me.dgvFacturas.TabIndex = 6
        '
        'FacturaID
        '
        Me.FacturaID.HeaderText = "No. Factura"
        Me.FacturaID.Name = "FacturaID"
        Me.FacturaID.ReadOnly = True
        '
        'Fecha
        '
        DataGridViewCellStyle5.Format = "d"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.Fecha.DefaultCellStyle = DataGridViewCellStyle5
        Me.Fecha.HeaderText = "Fecha"
        Me.Fecha.Name = "Fecha"
        Me.Fecha.ReadOnly = True
        '
        'DiasTranscurridos
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N0"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.DiasTranscurridos.DefaultCellStyle = DataGridViewCellStyle6
        Me.DiasTranscurridos.HeaderText = "Dias Transcurridos"
        Me.DiasTranscurridos.Name = "DiasTranscurridos"
        Me.DiasTranscurridos.ReadOnly = True
        '
        'Status
        '
        Me.Status.HeaderText = "Status"
        Me.Status.Name = "Status"
        Me.Status.ReadOnly = True
        '
        'ClienteID
        '
        Me.ClienteID.HeaderText = "No. Cliente"
        Me.ClienteID.Name = "ClienteID"
        Me.ClienteID.ReadOnly = True
        '
        'NombreCliente
        '
        Me.NombreCliente.HeaderText = "Nombre Cliente"
        Me.NombreCliente.Name = "NombreCliente"
        Me.NombreCliente.ReadOnly = True
        Me.NombreCliente.Width = 300
        '
        'Importe
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.Importe.DefaultCellStyle = DataGridViewCellStyle7
        Me.Importe.HeaderText = "Importe"
        Me.Importe.Name = "Importe"
        Me.Importe.ReadOnly = True
        Me.Importe.Width = 110
        '
        'Saldo
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.Saldo.DefaultCellStyle = DataGridViewCellStyle8
        Me.Saldo.HeaderText = "Saldo"
        Me.Saldo.Name = "Saldo"
        Me.Saldo.ReadOnly = True
        Me.Saldo.Width = 110
        '
        'Referencia
        '
        Me.Referencia.HeaderText = "Referencia"
        Me.Referencia.Name = "Referencia"
        Me.Referencia.ReadOnly = True
        '
        'Comentarios
        '
        Me.Comentarios.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Comentarios.HeaderText = "Comentarios"
        Me.Comentarios.Name = "Comentarios"
        Me.Comentarios.ReadOnly = True
        '
        'uctlCuentasPorCobrar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "uctlCuentasPorCobrar"
        Me.Size = New System.Drawing.Size(1228, 572)
        Me.tlsOrdenesDeServicio.ResumeLayout(False)
        Me.tlsOrdenesDeServicio.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        CType(Me.dgvFacturas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlsOrdenesDeServicio As System.Windows.Forms.ToolStrip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdNuevaFactura As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdAplicarAnticipoPago As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdRegistrarAnticipo As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdClientes As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdVerFacturaSeleccionada As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblVerFacturas As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cboStatusDeFacturas As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents cboFiltrarPor As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents cmdDeFecha As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtDeFecha As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents cmdAFecha As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtAFecha As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents lblBuscarPor As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cboConceptoDeFiltro As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents lblValorABuscar As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtValorABuscar As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents dgvFacturas As System.Windows.Forms.DataGridView
    Friend WithEvents numTotal As System.Windows.Forms.Label
    Friend WithEvents lblTotalDeFacturas As System.Windows.Forms.Label
    Friend WithEvents numSaldo As System.Windows.Forms.Label
    Friend WithEvents lblSaldo As System.Windows.Forms.Label
    Friend WithEvents FacturaID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiasTranscurridos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClienteID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Importe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Saldo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Referencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comentarios As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblPctjePendDeCobro As System.Windows.Forms.Label
    Friend WithEvents numPctjePendDeCobro As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdRegistrarOtrosGastos As System.Windows.Forms.ToolStripButton

End Class
