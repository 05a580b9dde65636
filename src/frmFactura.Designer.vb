<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFactura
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFactura))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.cmdNuevo = New System.Windows.Forms.ToolStripButton()
        Me.cmdCancelar = New System.Windows.Forms.ToolStripButton()
        Me.cmdGuardar = New System.Windows.Forms.ToolStripButton()
        Me.cmdBorrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdAplicar = New System.Windows.Forms.ToolStripButton()
        Me.cmdPVNoDeLote = New System.Windows.Forms.Button()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.lblFecha = New System.Windows.Forms.Label()
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.lblNoDeLote = New System.Windows.Forms.Label()
        Me.txtNoDeFactura = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdVerLoteSalida = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.numDesc = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtLoteSalida = New System.Windows.Forms.TextBox()
        Me.txtComentarios = New System.Windows.Forms.TextBox()
        Me.lblObservaciones = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtReferencia = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpVencimiento = New System.Windows.Forms.DateTimePicker()
        Me.numDiasDeCredito = New System.Windows.Forms.NumericUpDown()
        Me.lblDiasDeCredito = New System.Windows.Forms.Label()
        Me.lblNombreDeCliente = New System.Windows.Forms.Label()
        Me.cmdPVClientes = New System.Windows.Forms.Button()
        Me.txtClienteID = New System.Windows.Forms.TextBox()
        Me.lblClienteID = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.numPctjeImpuesto = New System.Windows.Forms.Label()
        Me.numSubtotalConDescto = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.numSaldo = New System.Windows.Forms.Label()
        Me.lblSaldo = New System.Windows.Forms.Label()
        Me.numTotalDePagos = New System.Windows.Forms.Label()
        Me.lblTotalDePagos = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblImporteDeDesc = New System.Windows.Forms.Label()
        Me.numSubTotal = New System.Windows.Forms.Label()
        Me.numImpuesto = New System.Windows.Forms.Label()
        Me.numDescuento = New System.Windows.Forms.Label()
        Me.numTotal = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.cmdCerrar = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblImporteTotal = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.dgvDetalleDeTrans = New System.Windows.Forms.DataGridView()
        Me.LineaID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NoFactura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ArticuloID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AlmacenID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LocalizacionID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnidadDeMedida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CostoUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrecioUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Importe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlToolBar = New System.Windows.Forms.Panel()
        Me.tlsToolBar = New System.Windows.Forms.ToolStrip()
        Me.cmdAgregarPartida = New System.Windows.Forms.ToolStripButton()
        Me.cmdModificarPartida = New System.Windows.Forms.ToolStripButton()
        Me.cmdEliminarPartida = New System.Windows.Forms.ToolStripButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.dgvPagos = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.cmdVerLoteAplicDePago = New System.Windows.Forms.ToolStripButton()
        Me.cmdVerOrden = New System.Windows.Forms.Button()
        Me.Panel4.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.numDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDiasDeCredito, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.dgvDetalleDeTrans, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlToolBar.SuspendLayout()
        Me.tlsToolBar.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.dgvPagos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.ToolStrip1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(917, 28)
        Me.Panel4.TabIndex = 20
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdNuevo, Me.cmdCancelar, Me.cmdGuardar, Me.cmdBorrar, Me.ToolStripSeparator2, Me.cmdAplicar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(917, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'cmdNuevo
        '
        Me.cmdNuevo.Image = CType(resources.GetObject("cmdNuevo.Image"), System.Drawing.Image)
        Me.cmdNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdNuevo.Name = "cmdNuevo"
        Me.cmdNuevo.Size = New System.Drawing.Size(61, 22)
        Me.cmdNuevo.Text = "&Nueva"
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
        Me.cmdAplicar.Size = New System.Drawing.Size(73, 22)
        Me.cmdAplicar.Text = "&Registrar"
        '
        'cmdPVNoDeLote
        '
        Me.cmdPVNoDeLote.Image = CType(resources.GetObject("cmdPVNoDeLote.Image"), System.Drawing.Image)
        Me.cmdPVNoDeLote.Location = New System.Drawing.Point(238, 42)
        Me.cmdPVNoDeLote.Name = "cmdPVNoDeLote"
        Me.cmdPVNoDeLote.Size = New System.Drawing.Size(24, 24)
        Me.cmdPVNoDeLote.TabIndex = 2
        Me.cmdPVNoDeLote.TabStop = False
        Me.cmdPVNoDeLote.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(682, 47)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(39, 15)
        Me.lblStatus.TabIndex = 5
        Me.lblStatus.Text = "Status"
        '
        'cboStatus
        '
        Me.cboStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboStatus.Enabled = False
        Me.cboStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Items.AddRange(New Object() {"En Captura", "Registrada"})
        Me.cboStatus.Location = New System.Drawing.Point(780, 41)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(122, 23)
        Me.cboStatus.TabIndex = 6
        '
        'lblFecha
        '
        Me.lblFecha.AutoSize = True
        Me.lblFecha.Location = New System.Drawing.Point(272, 45)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(38, 15)
        Me.lblFecha.TabIndex = 3
        Me.lblFecha.Text = "Fecha"
        '
        'dtpFecha
        '
        Me.dtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFecha.Location = New System.Drawing.Point(359, 41)
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Size = New System.Drawing.Size(90, 23)
        Me.dtpFecha.TabIndex = 4
        '
        'lblNoDeLote
        '
        Me.lblNoDeLote.AutoSize = True
        Me.lblNoDeLote.Location = New System.Drawing.Point(10, 50)
        Me.lblNoDeLote.Name = "lblNoDeLote"
        Me.lblNoDeLote.Size = New System.Drawing.Size(84, 15)
        Me.lblNoDeLote.TabIndex = 0
        Me.lblNoDeLote.Text = "No. de Factura"
        '
        'txtNoDeFactura
        '
        Me.txtNoDeFactura.Location = New System.Drawing.Point(115, 42)
        Me.txtNoDeFactura.MaxLength = 10
        Me.txtNoDeFactura.Name = "txtNoDeFactura"
        Me.txtNoDeFactura.Size = New System.Drawing.Size(117, 23)
        Me.txtNoDeFactura.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdVerOrden)
        Me.Panel1.Controls.Add(Me.cmdVerLoteSalida)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.numDesc)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txtLoteSalida)
        Me.Panel1.Controls.Add(Me.txtComentarios)
        Me.Panel1.Controls.Add(Me.lblObservaciones)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtReferencia)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.dtpVencimiento)
        Me.Panel1.Controls.Add(Me.numDiasDeCredito)
        Me.Panel1.Controls.Add(Me.lblDiasDeCredito)
        Me.Panel1.Controls.Add(Me.lblNombreDeCliente)
        Me.Panel1.Controls.Add(Me.cmdPVClientes)
        Me.Panel1.Controls.Add(Me.txtClienteID)
        Me.Panel1.Controls.Add(Me.lblClienteID)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.cmdPVNoDeLote)
        Me.Panel1.Controls.Add(Me.lblStatus)
        Me.Panel1.Controls.Add(Me.cboStatus)
        Me.Panel1.Controls.Add(Me.lblFecha)
        Me.Panel1.Controls.Add(Me.dtpFecha)
        Me.Panel1.Controls.Add(Me.lblNoDeLote)
        Me.Panel1.Controls.Add(Me.txtNoDeFactura)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(917, 168)
        Me.Panel1.TabIndex = 1
        '
        'cmdVerLoteSalida
        '
        Me.cmdVerLoteSalida.Image = CType(resources.GetObject("cmdVerLoteSalida.Image"), System.Drawing.Image)
        Me.cmdVerLoteSalida.Location = New System.Drawing.Point(877, 98)
        Me.cmdVerLoteSalida.Name = "cmdVerLoteSalida"
        Me.cmdVerLoteSalida.Size = New System.Drawing.Size(25, 25)
        Me.cmdVerLoteSalida.TabIndex = 51
        Me.cmdVerLoteSalida.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(477, 103)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(76, 15)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "% Descuento"
        '
        'numDesc
        '
        Me.numDesc.DecimalPlaces = 2
        Me.numDesc.Location = New System.Drawing.Point(559, 98)
        Me.numDesc.Name = "numDesc"
        Me.numDesc.Size = New System.Drawing.Size(91, 23)
        Me.numDesc.TabIndex = 16
        Me.numDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numDesc.ThousandsSeparator = True
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(682, 103)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 15)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Lote de Salida:"
        '
        'txtLoteSalida
        '
        Me.txtLoteSalida.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLoteSalida.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtLoteSalida.Enabled = False
        Me.txtLoteSalida.Location = New System.Drawing.Point(780, 99)
        Me.txtLoteSalida.Name = "txtLoteSalida"
        Me.txtLoteSalida.ReadOnly = True
        Me.txtLoteSalida.Size = New System.Drawing.Size(93, 23)
        Me.txtLoteSalida.TabIndex = 18
        Me.txtLoteSalida.TabStop = False
        '
        'txtComentarios
        '
        Me.txtComentarios.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtComentarios.Location = New System.Drawing.Point(359, 128)
        Me.txtComentarios.MaxLength = 200
        Me.txtComentarios.Name = "txtComentarios"
        Me.txtComentarios.Size = New System.Drawing.Size(543, 23)
        Me.txtComentarios.TabIndex = 22
        '
        'lblObservaciones
        '
        Me.lblObservaciones.AutoSize = True
        Me.lblObservaciones.Location = New System.Drawing.Point(272, 136)
        Me.lblObservaciones.Name = "lblObservaciones"
        Me.lblObservaciones.Size = New System.Drawing.Size(75, 15)
        Me.lblObservaciones.TabIndex = 21
        Me.lblObservaciones.Text = "Comentarios"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 136)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 15)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Referencia"
        '
        'txtReferencia
        '
        Me.txtReferencia.Location = New System.Drawing.Point(116, 128)
        Me.txtReferencia.MaxLength = 10
        Me.txtReferencia.Name = "txtReferencia"
        Me.txtReferencia.Size = New System.Drawing.Size(117, 23)
        Me.txtReferencia.TabIndex = 20
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(272, 107)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 15)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Vencimiento"
        '
        'dtpVencimiento
        '
        Me.dtpVencimiento.Enabled = False
        Me.dtpVencimiento.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpVencimiento.Location = New System.Drawing.Point(359, 101)
        Me.dtpVencimiento.Name = "dtpVencimiento"
        Me.dtpVencimiento.Size = New System.Drawing.Size(90, 23)
        Me.dtpVencimiento.TabIndex = 14
        '
        'numDiasDeCredito
        '
        Me.numDiasDeCredito.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numDiasDeCredito.Location = New System.Drawing.Point(115, 99)
        Me.numDiasDeCredito.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numDiasDeCredito.Name = "numDiasDeCredito"
        Me.numDiasDeCredito.Size = New System.Drawing.Size(118, 23)
        Me.numDiasDeCredito.TabIndex = 12
        Me.numDiasDeCredito.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numDiasDeCredito.ThousandsSeparator = True
        '
        'lblDiasDeCredito
        '
        Me.lblDiasDeCredito.AutoSize = True
        Me.lblDiasDeCredito.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiasDeCredito.ForeColor = System.Drawing.Color.Black
        Me.lblDiasDeCredito.Location = New System.Drawing.Point(12, 107)
        Me.lblDiasDeCredito.Name = "lblDiasDeCredito"
        Me.lblDiasDeCredito.Size = New System.Drawing.Size(87, 15)
        Me.lblDiasDeCredito.TabIndex = 11
        Me.lblDiasDeCredito.Text = "Días de Crédito"
        '
        'lblNombreDeCliente
        '
        Me.lblNombreDeCliente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNombreDeCliente.BackColor = System.Drawing.Color.White
        Me.lblNombreDeCliente.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombreDeCliente.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblNombreDeCliente.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNombreDeCliente.Location = New System.Drawing.Point(272, 70)
        Me.lblNombreDeCliente.Name = "lblNombreDeCliente"
        Me.lblNombreDeCliente.Size = New System.Drawing.Size(631, 23)
        Me.lblNombreDeCliente.TabIndex = 10
        Me.lblNombreDeCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdPVClientes
        '
        Me.cmdPVClientes.Image = CType(resources.GetObject("cmdPVClientes.Image"), System.Drawing.Image)
        Me.cmdPVClientes.Location = New System.Drawing.Point(238, 70)
        Me.cmdPVClientes.Name = "cmdPVClientes"
        Me.cmdPVClientes.Size = New System.Drawing.Size(24, 24)
        Me.cmdPVClientes.TabIndex = 9
        Me.cmdPVClientes.TabStop = False
        Me.cmdPVClientes.UseVisualStyleBackColor = True
        '
        'txtClienteID
        '
        Me.txtClienteID.Location = New System.Drawing.Point(115, 70)
        Me.txtClienteID.MaxLength = 10
        Me.txtClienteID.Name = "txtClienteID"
        Me.txtClienteID.Size = New System.Drawing.Size(117, 23)
        Me.txtClienteID.TabIndex = 8
        '
        'lblClienteID
        '
        Me.lblClienteID.AutoSize = True
        Me.lblClienteID.Location = New System.Drawing.Point(10, 81)
        Me.lblClienteID.Name = "lblClienteID"
        Me.lblClienteID.Size = New System.Drawing.Size(92, 15)
        Me.lblClienteID.TabIndex = 7
        Me.lblClienteID.Text = "Cla&ve de Cliente"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.numPctjeImpuesto)
        Me.Panel2.Controls.Add(Me.numSubtotalConDescto)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.numSaldo)
        Me.Panel2.Controls.Add(Me.lblSaldo)
        Me.Panel2.Controls.Add(Me.numTotalDePagos)
        Me.Panel2.Controls.Add(Me.lblTotalDePagos)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.lblImporteDeDesc)
        Me.Panel2.Controls.Add(Me.numSubTotal)
        Me.Panel2.Controls.Add(Me.numImpuesto)
        Me.Panel2.Controls.Add(Me.numDescuento)
        Me.Panel2.Controls.Add(Me.numTotal)
        Me.Panel2.Controls.Add(Me.Panel5)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.lblImporteTotal)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 436)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(917, 195)
        Me.Panel2.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(760, 97)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(17, 15)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "%"
        '
        'numPctjeImpuesto
        '
        Me.numPctjeImpuesto.BackColor = System.Drawing.Color.White
        Me.numPctjeImpuesto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPctjeImpuesto.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.numPctjeImpuesto.Location = New System.Drawing.Point(718, 94)
        Me.numPctjeImpuesto.Name = "numPctjeImpuesto"
        Me.numPctjeImpuesto.Size = New System.Drawing.Size(41, 21)
        Me.numPctjeImpuesto.TabIndex = 13
        Me.numPctjeImpuesto.Text = "0.00"
        Me.numPctjeImpuesto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numSubtotalConDescto
        '
        Me.numSubtotalConDescto.BackColor = System.Drawing.Color.White
        Me.numSubtotalConDescto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numSubtotalConDescto.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.numSubtotalConDescto.Location = New System.Drawing.Point(780, 66)
        Me.numSubtotalConDescto.Name = "numSubtotalConDescto"
        Me.numSubtotalConDescto.Size = New System.Drawing.Size(113, 21)
        Me.numSubtotalConDescto.TabIndex = 11
        Me.numSubtotalConDescto.Text = "0.00"
        Me.numSubtotalConDescto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(655, 72)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(118, 15)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "SubTotal con Descto."
        '
        'numSaldo
        '
        Me.numSaldo.BackColor = System.Drawing.Color.White
        Me.numSaldo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numSaldo.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.numSaldo.Location = New System.Drawing.Point(444, 37)
        Me.numSaldo.Name = "numSaldo"
        Me.numSaldo.Size = New System.Drawing.Size(113, 21)
        Me.numSaldo.TabIndex = 5
        Me.numSaldo.Text = "0.00"
        Me.numSaldo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSaldo
        '
        Me.lblSaldo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSaldo.AutoSize = True
        Me.lblSaldo.Location = New System.Drawing.Point(346, 43)
        Me.lblSaldo.Name = "lblSaldo"
        Me.lblSaldo.Size = New System.Drawing.Size(36, 15)
        Me.lblSaldo.TabIndex = 4
        Me.lblSaldo.Text = "Saldo"
        '
        'numTotalDePagos
        '
        Me.numTotalDePagos.BackColor = System.Drawing.Color.White
        Me.numTotalDePagos.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numTotalDePagos.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.numTotalDePagos.Location = New System.Drawing.Point(444, 10)
        Me.numTotalDePagos.Name = "numTotalDePagos"
        Me.numTotalDePagos.Size = New System.Drawing.Size(113, 21)
        Me.numTotalDePagos.TabIndex = 1
        Me.numTotalDePagos.Text = "0.00"
        Me.numTotalDePagos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalDePagos
        '
        Me.lblTotalDePagos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotalDePagos.AutoSize = True
        Me.lblTotalDePagos.Location = New System.Drawing.Point(346, 16)
        Me.lblTotalDePagos.Name = "lblTotalDePagos"
        Me.lblTotalDePagos.Size = New System.Drawing.Size(84, 15)
        Me.lblTotalDePagos.TabIndex = 0
        Me.lblTotalDePagos.Text = "Total de Pagos"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(760, 41)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(17, 15)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "%"
        '
        'lblImporteDeDesc
        '
        Me.lblImporteDeDesc.BackColor = System.Drawing.Color.White
        Me.lblImporteDeDesc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImporteDeDesc.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblImporteDeDesc.Location = New System.Drawing.Point(780, 38)
        Me.lblImporteDeDesc.Name = "lblImporteDeDesc"
        Me.lblImporteDeDesc.Size = New System.Drawing.Size(113, 21)
        Me.lblImporteDeDesc.TabIndex = 9
        Me.lblImporteDeDesc.Text = "0.00"
        Me.lblImporteDeDesc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numSubTotal
        '
        Me.numSubTotal.BackColor = System.Drawing.Color.White
        Me.numSubTotal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numSubTotal.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.numSubTotal.Location = New System.Drawing.Point(780, 10)
        Me.numSubTotal.Name = "numSubTotal"
        Me.numSubTotal.Size = New System.Drawing.Size(113, 21)
        Me.numSubTotal.TabIndex = 3
        Me.numSubTotal.Text = "0.00"
        Me.numSubTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numImpuesto
        '
        Me.numImpuesto.BackColor = System.Drawing.Color.White
        Me.numImpuesto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numImpuesto.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.numImpuesto.Location = New System.Drawing.Point(780, 94)
        Me.numImpuesto.Name = "numImpuesto"
        Me.numImpuesto.Size = New System.Drawing.Size(113, 21)
        Me.numImpuesto.TabIndex = 15
        Me.numImpuesto.Text = "0.00"
        Me.numImpuesto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numDescuento
        '
        Me.numDescuento.BackColor = System.Drawing.Color.White
        Me.numDescuento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numDescuento.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.numDescuento.Location = New System.Drawing.Point(718, 38)
        Me.numDescuento.Name = "numDescuento"
        Me.numDescuento.Size = New System.Drawing.Size(41, 21)
        Me.numDescuento.TabIndex = 7
        Me.numDescuento.Text = "0.00"
        Me.numDescuento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numTotal
        '
        Me.numTotal.BackColor = System.Drawing.Color.White
        Me.numTotal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numTotal.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.numTotal.Location = New System.Drawing.Point(780, 121)
        Me.numTotal.Name = "numTotal"
        Me.numTotal.Size = New System.Drawing.Size(113, 21)
        Me.numTotal.TabIndex = 17
        Me.numTotal.Text = "0.00"
        Me.numTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.cmdCerrar)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 152)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(917, 43)
        Me.Panel5.TabIndex = 18
        '
        'cmdCerrar
        '
        Me.cmdCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCerrar.Location = New System.Drawing.Point(780, 7)
        Me.cmdCerrar.Name = "cmdCerrar"
        Me.cmdCerrar.Size = New System.Drawing.Size(113, 27)
        Me.cmdCerrar.TabIndex = 0
        Me.cmdCerrar.Text = "Cerrar"
        Me.cmdCerrar.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(655, 127)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 15)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Total"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(655, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 15)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Descuento "
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(655, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 15)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Impuesto"
        '
        'lblImporteTotal
        '
        Me.lblImporteTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblImporteTotal.AutoSize = True
        Me.lblImporteTotal.Location = New System.Drawing.Point(655, 16)
        Me.lblImporteTotal.Name = "lblImporteTotal"
        Me.lblImporteTotal.Size = New System.Drawing.Size(53, 15)
        Me.lblImporteTotal.TabIndex = 2
        Me.lblImporteTotal.Text = "SubTotal"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.TabControl1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 168)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(917, 268)
        Me.Panel3.TabIndex = 3
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(917, 268)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel6)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(909, 240)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Detalle de Factura"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.dgvDetalleDeTrans)
        Me.Panel6.Controls.Add(Me.pnlToolBar)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(3, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(903, 234)
        Me.Panel6.TabIndex = 10
        '
        'dgvDetalleDeTrans
        '
        Me.dgvDetalleDeTrans.AllowUserToAddRows = False
        Me.dgvDetalleDeTrans.AllowUserToDeleteRows = False
        Me.dgvDetalleDeTrans.AllowUserToOrderColumns = True
        Me.dgvDetalleDeTrans.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.dgvDetalleDeTrans.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvDetalleDeTrans.BackgroundColor = System.Drawing.Color.White
        Me.dgvDetalleDeTrans.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDetalleDeTrans.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvDetalleDeTrans.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDetalleDeTrans.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LineaID, Me.NoFactura, Me.ArticuloID, Me.Descripcion, Me.AlmacenID, Me.LocalizacionID, Me.Cantidad, Me.UnidadDeMedida, Me.CostoUnitario, Me.PrecioUnitario, Me.Importe})
        Me.dgvDetalleDeTrans.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDetalleDeTrans.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvDetalleDeTrans.GridColor = System.Drawing.Color.White
        Me.dgvDetalleDeTrans.Location = New System.Drawing.Point(0, 28)
        Me.dgvDetalleDeTrans.MultiSelect = False
        Me.dgvDetalleDeTrans.Name = "dgvDetalleDeTrans"
        Me.dgvDetalleDeTrans.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.dgvDetalleDeTrans.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvDetalleDeTrans.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDetalleDeTrans.ShowEditingIcon = False
        Me.dgvDetalleDeTrans.Size = New System.Drawing.Size(903, 206)
        Me.dgvDetalleDeTrans.StandardTab = True
        Me.dgvDetalleDeTrans.TabIndex = 0
        '
        'LineaID
        '
        Me.LineaID.HeaderText = "LineaID"
        Me.LineaID.Name = "LineaID"
        Me.LineaID.Visible = False
        '
        'NoFactura
        '
        Me.NoFactura.HeaderText = "NoFactura"
        Me.NoFactura.Name = "NoFactura"
        Me.NoFactura.Visible = False
        '
        'ArticuloID
        '
        Me.ArticuloID.HeaderText = "Clave de Artículo"
        Me.ArticuloID.Name = "ArticuloID"
        Me.ArticuloID.Width = 130
        '
        'Descripcion
        '
        Me.Descripcion.HeaderText = "Descripción"
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.Width = 320
        '
        'AlmacenID
        '
        Me.AlmacenID.HeaderText = "Almacen"
        Me.AlmacenID.Name = "AlmacenID"
        Me.AlmacenID.Visible = False
        '
        'LocalizacionID
        '
        Me.LocalizacionID.HeaderText = "Localizacion"
        Me.LocalizacionID.Name = "LocalizacionID"
        Me.LocalizacionID.Visible = False
        '
        'Cantidad
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle4
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.Width = 120
        '
        'UnidadDeMedida
        '
        Me.UnidadDeMedida.HeaderText = "Unidad de Medida"
        Me.UnidadDeMedida.Name = "UnidadDeMedida"
        '
        'CostoUnitario
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.CostoUnitario.DefaultCellStyle = DataGridViewCellStyle5
        Me.CostoUnitario.HeaderText = "Costo Unitario"
        Me.CostoUnitario.Name = "CostoUnitario"
        Me.CostoUnitario.Visible = False
        Me.CostoUnitario.Width = 130
        '
        'PrecioUnitario
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.PrecioUnitario.DefaultCellStyle = DataGridViewCellStyle6
        Me.PrecioUnitario.HeaderText = "Precio Unitario"
        Me.PrecioUnitario.Name = "PrecioUnitario"
        '
        'Importe
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.Importe.DefaultCellStyle = DataGridViewCellStyle7
        Me.Importe.HeaderText = "Importe"
        Me.Importe.Name = "Importe"
        Me.Importe.Width = 130
        '
        'pnlToolBar
        '
        Me.pnlToolBar.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlToolBar.Controls.Add(Me.tlsToolBar)
        Me.pnlToolBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlToolBar.Location = New System.Drawing.Point(0, 0)
        Me.pnlToolBar.Name = "pnlToolBar"
        Me.pnlToolBar.Size = New System.Drawing.Size(903, 28)
        Me.pnlToolBar.TabIndex = 3
        '
        'tlsToolBar
        '
        Me.tlsToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdAgregarPartida, Me.cmdModificarPartida, Me.cmdEliminarPartida})
        Me.tlsToolBar.Location = New System.Drawing.Point(0, 0)
        Me.tlsToolBar.Name = "tlsToolBar"
        Me.tlsToolBar.Size = New System.Drawing.Size(903, 25)
        Me.tlsToolBar.TabIndex = 0
        Me.tlsToolBar.Text = "ToolStrip1"
        '
        'cmdAgregarPartida
        '
        Me.cmdAgregarPartida.ForeColor = System.Drawing.Color.Black
        Me.cmdAgregarPartida.Image = CType(resources.GetObject("cmdAgregarPartida.Image"), System.Drawing.Image)
        Me.cmdAgregarPartida.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAgregarPartida.Name = "cmdAgregarPartida"
        Me.cmdAgregarPartida.Size = New System.Drawing.Size(109, 22)
        Me.cmdAgregarPartida.Text = "&Agregar Partida"
        '
        'cmdModificarPartida
        '
        Me.cmdModificarPartida.Enabled = False
        Me.cmdModificarPartida.ForeColor = System.Drawing.Color.Black
        Me.cmdModificarPartida.Image = CType(resources.GetObject("cmdModificarPartida.Image"), System.Drawing.Image)
        Me.cmdModificarPartida.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdModificarPartida.Name = "cmdModificarPartida"
        Me.cmdModificarPartida.Size = New System.Drawing.Size(118, 22)
        Me.cmdModificarPartida.Text = "&Modificar Partida"
        '
        'cmdEliminarPartida
        '
        Me.cmdEliminarPartida.Enabled = False
        Me.cmdEliminarPartida.ForeColor = System.Drawing.Color.Black
        Me.cmdEliminarPartida.Image = CType(resources.GetObject("cmdEliminarPartida.Image"), System.Drawing.Image)
        Me.cmdEliminarPartida.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdEliminarPartida.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdEliminarPartida.Name = "cmdEliminarPartida"
        Me.cmdEliminarPartida.RightToLeftAutoMirrorImage = True
        Me.cmdEliminarPartida.Size = New System.Drawing.Size(107, 22)
        Me.cmdEliminarPartida.Text = "&Eliminar Partida"
        Me.cmdEliminarPartida.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel7)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(909, 240)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Pagos"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.dgvPagos)
        Me.Panel7.Controls.Add(Me.Panel8)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(3, 3)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(903, 234)
        Me.Panel7.TabIndex = 11
        '
        'dgvPagos
        '
        Me.dgvPagos.AllowUserToAddRows = False
        Me.dgvPagos.AllowUserToDeleteRows = False
        Me.dgvPagos.AllowUserToOrderColumns = True
        Me.dgvPagos.AllowUserToResizeRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.dgvPagos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvPagos.BackgroundColor = System.Drawing.Color.White
        Me.dgvPagos.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPagos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvPagos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPagos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4})
        Me.dgvPagos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvPagos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvPagos.GridColor = System.Drawing.Color.White
        Me.dgvPagos.Location = New System.Drawing.Point(0, 27)
        Me.dgvPagos.MultiSelect = False
        Me.dgvPagos.Name = "dgvPagos"
        Me.dgvPagos.RowHeadersVisible = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.dgvPagos.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvPagos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvPagos.ShowEditingIcon = False
        Me.dgvPagos.Size = New System.Drawing.Size(903, 207)
        Me.dgvPagos.StandardTab = True
        Me.dgvPagos.TabIndex = 0
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Lote de Aplic. de Pago"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 300
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle11.Format = "d"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn3.HeaderText = "Fecha"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 300
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N2"
        DataGridViewCellStyle12.NullValue = "0"
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn4.HeaderText = "Importe de Pago"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel8.Controls.Add(Me.ToolStrip2)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(903, 27)
        Me.Panel8.TabIndex = 3
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdVerLoteAplicDePago})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(903, 25)
        Me.ToolStrip2.TabIndex = 0
        Me.ToolStrip2.Text = "ToolStrip1"
        '
        'cmdVerLoteAplicDePago
        '
        Me.cmdVerLoteAplicDePago.ForeColor = System.Drawing.Color.Black
        Me.cmdVerLoteAplicDePago.Image = CType(resources.GetObject("cmdVerLoteAplicDePago.Image"), System.Drawing.Image)
        Me.cmdVerLoteAplicDePago.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdVerLoteAplicDePago.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdVerLoteAplicDePago.Name = "cmdVerLoteAplicDePago"
        Me.cmdVerLoteAplicDePago.Size = New System.Drawing.Size(263, 22)
        Me.cmdVerLoteAplicDePago.Text = "&Ver Lote de Aplicación de Pago Seleccionado"
        '
        'cmdVerOrden
        '
        Me.cmdVerOrden.Image = CType(resources.GetObject("cmdVerOrden.Image"), System.Drawing.Image)
        Me.cmdVerOrden.Location = New System.Drawing.Point(238, 127)
        Me.cmdVerOrden.Name = "cmdVerOrden"
        Me.cmdVerOrden.Size = New System.Drawing.Size(25, 25)
        Me.cmdVerOrden.TabIndex = 52
        Me.cmdVerOrden.UseVisualStyleBackColor = True
        '
        'frmFactura
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCerrar
        Me.ClientSize = New System.Drawing.Size(917, 631)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFactura"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Facturas"
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.numDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDiasDeCredito, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        CType(Me.dgvDetalleDeTrans, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlToolBar.ResumeLayout(False)
        Me.pnlToolBar.PerformLayout()
        Me.tlsToolBar.ResumeLayout(False)
        Me.tlsToolBar.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        CType(Me.dgvPagos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdBorrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdAplicar As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdPVNoDeLote As System.Windows.Forms.Button
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblFecha As System.Windows.Forms.Label
    Friend WithEvents dtpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblNoDeLote As System.Windows.Forms.Label
    Friend WithEvents txtNoDeFactura As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblNombreDeCliente As System.Windows.Forms.Label
    Friend WithEvents cmdPVClientes As System.Windows.Forms.Button
    Friend WithEvents txtClienteID As System.Windows.Forms.TextBox
    Friend WithEvents lblClienteID As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpVencimiento As System.Windows.Forms.DateTimePicker
    Friend WithEvents numDiasDeCredito As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDiasDeCredito As System.Windows.Forms.Label
    Friend WithEvents txtComentarios As System.Windows.Forms.TextBox
    Friend WithEvents lblObservaciones As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtReferencia As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblImporteTotal As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtLoteSalida As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents numDesc As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents cmdCerrar As System.Windows.Forms.Button
    Friend WithEvents numSubTotal As System.Windows.Forms.Label
    Friend WithEvents numImpuesto As System.Windows.Forms.Label
    Friend WithEvents numDescuento As System.Windows.Forms.Label
    Friend WithEvents numTotal As System.Windows.Forms.Label
    Friend WithEvents lblImporteDeDesc As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents numSaldo As System.Windows.Forms.Label
    Friend WithEvents lblSaldo As System.Windows.Forms.Label
    Friend WithEvents numTotalDePagos As System.Windows.Forms.Label
    Friend WithEvents lblTotalDePagos As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents dgvDetalleDeTrans As System.Windows.Forms.DataGridView
    Friend WithEvents LineaID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NoFactura As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ArticuloID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AlmacenID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LocalizacionID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnidadDeMedida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostoUnitario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecioUnitario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Importe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlToolBar As System.Windows.Forms.Panel
    Friend WithEvents tlsToolBar As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdAgregarPartida As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdModificarPartida As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdEliminarPartida As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents dgvPagos As System.Windows.Forms.DataGridView
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdVerLoteAplicDePago As System.Windows.Forms.ToolStripButton
    Friend WithEvents numSubtotalConDescto As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents numPctjeImpuesto As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdVerLoteSalida As System.Windows.Forms.Button
    Friend WithEvents cmdVerOrden As System.Windows.Forms.Button
End Class
