<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransferDeInventario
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
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTransferDeInventario))
    Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.lblNombreAAlmacen = New System.Windows.Forms.Label()
    Me.lblNombreDeAlmacen = New System.Windows.Forms.Label()
    Me.cmdPVAAlmacen = New System.Windows.Forms.Button()
    Me.cmdPVDeAlmacen = New System.Windows.Forms.Button()
    Me.lblAAlmacen = New System.Windows.Forms.Label()
    Me.txtAAlmacen = New System.Windows.Forms.TextBox()
    Me.lblDeAlmacen = New System.Windows.Forms.Label()
    Me.txtDeAlmacen = New System.Windows.Forms.TextBox()
    Me.Panel4 = New System.Windows.Forms.Panel()
    Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
    Me.cmdNuevo = New System.Windows.Forms.ToolStripButton()
    Me.cmdCancelar = New System.Windows.Forms.ToolStripButton()
    Me.cmdGuardar = New System.Windows.Forms.ToolStripButton()
    Me.cmdBorrar = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
    Me.cmdAplicar = New System.Windows.Forms.ToolStripButton()
    Me.cmdPVNoDeLote = New System.Windows.Forms.Button()
    Me.lblImporteTotal = New System.Windows.Forms.Label()
    Me.numImporteTotal = New System.Windows.Forms.NumericUpDown()
    Me.lblCantidadTotal = New System.Windows.Forms.Label()
    Me.numCantidadTotal = New System.Windows.Forms.NumericUpDown()
    Me.lblStatus = New System.Windows.Forms.Label()
    Me.cboStatus = New System.Windows.Forms.ComboBox()
    Me.lblFecha = New System.Windows.Forms.Label()
    Me.dtpFecha = New System.Windows.Forms.DateTimePicker()
    Me.lblNoDeLote = New System.Windows.Forms.Label()
    Me.txtNoDeLote = New System.Windows.Forms.TextBox()
    Me.Panel2 = New System.Windows.Forms.Panel()
    Me.cmdCerrar = New System.Windows.Forms.Button()
    Me.Panel3 = New System.Windows.Forms.Panel()
    Me.dgvDetalleDeTrans = New System.Windows.Forms.DataGridView()
    Me.Referencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.ArticuloID = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Observaciones = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DeLocalizacionID = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.ALocalizacionID = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.UnidadDeMedidaID = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.FechaTrans = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.CostoUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Importe = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.StatusPartida = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.FechaCreacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.TipoDeTransaccion = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.SetupID = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.pnlToolBar = New System.Windows.Forms.Panel()
    Me.tlsToolBar = New System.Windows.Forms.ToolStrip()
    Me.cmdAgregarArticulo = New System.Windows.Forms.ToolStripButton()
    Me.cmdModificarArticulo = New System.Windows.Forms.ToolStripButton()
    Me.cmdEliminarArticulo = New System.Windows.Forms.ToolStripButton()
    Me.Panel1.SuspendLayout()
    Me.Panel4.SuspendLayout()
    Me.ToolStrip1.SuspendLayout()
    CType(Me.numImporteTotal, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.numCantidadTotal, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel2.SuspendLayout()
    Me.Panel3.SuspendLayout()
    CType(Me.dgvDetalleDeTrans, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.pnlToolBar.SuspendLayout()
    Me.tlsToolBar.SuspendLayout()
    Me.SuspendLayout()
    '
    'Panel1
    '
    Me.Panel1.Controls.Add(Me.lblNombreAAlmacen)
    Me.Panel1.Controls.Add(Me.lblNombreDeAlmacen)
    Me.Panel1.Controls.Add(Me.cmdPVAAlmacen)
    Me.Panel1.Controls.Add(Me.cmdPVDeAlmacen)
    Me.Panel1.Controls.Add(Me.lblAAlmacen)
    Me.Panel1.Controls.Add(Me.txtAAlmacen)
    Me.Panel1.Controls.Add(Me.lblDeAlmacen)
    Me.Panel1.Controls.Add(Me.txtDeAlmacen)
    Me.Panel1.Controls.Add(Me.Panel4)
    Me.Panel1.Controls.Add(Me.cmdPVNoDeLote)
    Me.Panel1.Controls.Add(Me.lblImporteTotal)
    Me.Panel1.Controls.Add(Me.numImporteTotal)
    Me.Panel1.Controls.Add(Me.lblCantidadTotal)
    Me.Panel1.Controls.Add(Me.numCantidadTotal)
    Me.Panel1.Controls.Add(Me.lblStatus)
    Me.Panel1.Controls.Add(Me.cboStatus)
    Me.Panel1.Controls.Add(Me.lblFecha)
    Me.Panel1.Controls.Add(Me.dtpFecha)
    Me.Panel1.Controls.Add(Me.lblNoDeLote)
    Me.Panel1.Controls.Add(Me.txtNoDeLote)
    Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
    Me.Panel1.Location = New System.Drawing.Point(0, 0)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(829, 127)
    Me.Panel1.TabIndex = 3
    '
    'lblNombreAAlmacen
    '
    Me.lblNombreAAlmacen.BackColor = System.Drawing.Color.White
    Me.lblNombreAAlmacen.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblNombreAAlmacen.ForeColor = System.Drawing.SystemColors.ControlDarkDark
    Me.lblNombreAAlmacen.ImageAlign = System.Drawing.ContentAlignment.TopLeft
    Me.lblNombreAAlmacen.Location = New System.Drawing.Point(235, 88)
    Me.lblNombreAAlmacen.Name = "lblNombreAAlmacen"
    Me.lblNombreAAlmacen.Size = New System.Drawing.Size(343, 19)
    Me.lblNombreAAlmacen.TabIndex = 18
    Me.lblNombreAAlmacen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblNombreDeAlmacen
    '
    Me.lblNombreDeAlmacen.BackColor = System.Drawing.Color.White
    Me.lblNombreDeAlmacen.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblNombreDeAlmacen.ForeColor = System.Drawing.SystemColors.ControlDarkDark
    Me.lblNombreDeAlmacen.ImageAlign = System.Drawing.ContentAlignment.TopLeft
    Me.lblNombreDeAlmacen.Location = New System.Drawing.Point(235, 63)
    Me.lblNombreDeAlmacen.Name = "lblNombreDeAlmacen"
    Me.lblNombreDeAlmacen.Size = New System.Drawing.Size(343, 19)
    Me.lblNombreDeAlmacen.TabIndex = 12
    Me.lblNombreDeAlmacen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'cmdPVAAlmacen
    '
    Me.cmdPVAAlmacen.Image = CType(resources.GetObject("cmdPVAAlmacen.Image"), System.Drawing.Image)
    Me.cmdPVAAlmacen.Location = New System.Drawing.Point(205, 85)
    Me.cmdPVAAlmacen.Name = "cmdPVAAlmacen"
    Me.cmdPVAAlmacen.Size = New System.Drawing.Size(23, 23)
    Me.cmdPVAAlmacen.TabIndex = 17
    Me.cmdPVAAlmacen.TabStop = False
    Me.cmdPVAAlmacen.UseVisualStyleBackColor = True
    '
    'cmdPVDeAlmacen
    '
    Me.cmdPVDeAlmacen.Image = CType(resources.GetObject("cmdPVDeAlmacen.Image"), System.Drawing.Image)
    Me.cmdPVDeAlmacen.Location = New System.Drawing.Point(206, 60)
    Me.cmdPVDeAlmacen.Name = "cmdPVDeAlmacen"
    Me.cmdPVDeAlmacen.Size = New System.Drawing.Size(23, 23)
    Me.cmdPVDeAlmacen.TabIndex = 11
    Me.cmdPVDeAlmacen.TabStop = False
    Me.cmdPVDeAlmacen.UseVisualStyleBackColor = True
    '
    'lblAAlmacen
    '
    Me.lblAAlmacen.AutoSize = True
    Me.lblAAlmacen.Location = New System.Drawing.Point(22, 91)
    Me.lblAAlmacen.Name = "lblAAlmacen"
    Me.lblAAlmacen.Size = New System.Drawing.Size(58, 13)
    Me.lblAAlmacen.TabIndex = 15
    Me.lblAAlmacen.Text = "A Almacén"
    '
    'txtAAlmacen
    '
    Me.txtAAlmacen.Location = New System.Drawing.Point(96, 87)
    Me.txtAAlmacen.MaxLength = 10
    Me.txtAAlmacen.Name = "txtAAlmacen"
    Me.txtAAlmacen.Size = New System.Drawing.Size(104, 20)
    Me.txtAAlmacen.TabIndex = 16
    '
    'lblDeAlmacen
    '
    Me.lblDeAlmacen.AutoSize = True
    Me.lblDeAlmacen.Location = New System.Drawing.Point(22, 65)
    Me.lblDeAlmacen.Name = "lblDeAlmacen"
    Me.lblDeAlmacen.Size = New System.Drawing.Size(65, 13)
    Me.lblDeAlmacen.TabIndex = 9
    Me.lblDeAlmacen.Text = "De Almacén"
    '
    'txtDeAlmacen
    '
    Me.txtDeAlmacen.Location = New System.Drawing.Point(96, 61)
    Me.txtDeAlmacen.MaxLength = 10
    Me.txtDeAlmacen.Name = "txtDeAlmacen"
    Me.txtDeAlmacen.Size = New System.Drawing.Size(104, 20)
    Me.txtDeAlmacen.TabIndex = 10
    '
    'Panel4
    '
    Me.Panel4.Controls.Add(Me.ToolStrip1)
    Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
    Me.Panel4.Location = New System.Drawing.Point(0, 0)
    Me.Panel4.Name = "Panel4"
    Me.Panel4.Size = New System.Drawing.Size(829, 24)
    Me.Panel4.TabIndex = 41
    '
    'ToolStrip1
    '
    Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdNuevo, Me.cmdCancelar, Me.cmdGuardar, Me.cmdBorrar, Me.ToolStripSeparator2, Me.cmdAplicar})
    Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
    Me.ToolStrip1.Name = "ToolStrip1"
    Me.ToolStrip1.Size = New System.Drawing.Size(829, 25)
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
    'cmdPVNoDeLote
    '
    Me.cmdPVNoDeLote.Image = CType(resources.GetObject("cmdPVNoDeLote.Image"), System.Drawing.Image)
    Me.cmdPVNoDeLote.Location = New System.Drawing.Point(206, 34)
    Me.cmdPVNoDeLote.Name = "cmdPVNoDeLote"
    Me.cmdPVNoDeLote.Size = New System.Drawing.Size(23, 23)
    Me.cmdPVNoDeLote.TabIndex = 2
    Me.cmdPVNoDeLote.TabStop = False
    Me.cmdPVNoDeLote.UseVisualStyleBackColor = True
    '
    'lblImporteTotal
    '
    Me.lblImporteTotal.AutoSize = True
    Me.lblImporteTotal.Location = New System.Drawing.Point(608, 66)
    Me.lblImporteTotal.Name = "lblImporteTotal"
    Me.lblImporteTotal.Size = New System.Drawing.Size(72, 13)
    Me.lblImporteTotal.TabIndex = 13
    Me.lblImporteTotal.Text = "Importe Total "
    '
    'numImporteTotal
    '
    Me.numImporteTotal.DecimalPlaces = 2
    Me.numImporteTotal.Enabled = False
    Me.numImporteTotal.Location = New System.Drawing.Point(701, 62)
    Me.numImporteTotal.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
    Me.numImporteTotal.Name = "numImporteTotal"
    Me.numImporteTotal.Size = New System.Drawing.Size(101, 20)
    Me.numImporteTotal.TabIndex = 14
    Me.numImporteTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.numImporteTotal.ThousandsSeparator = True
    '
    'lblCantidadTotal
    '
    Me.lblCantidadTotal.AutoSize = True
    Me.lblCantidadTotal.Location = New System.Drawing.Point(608, 41)
    Me.lblCantidadTotal.Name = "lblCantidadTotal"
    Me.lblCantidadTotal.Size = New System.Drawing.Size(79, 13)
    Me.lblCantidadTotal.TabIndex = 7
    Me.lblCantidadTotal.Text = "Cantidad Total "
    '
    'numCantidadTotal
    '
    Me.numCantidadTotal.DecimalPlaces = 2
    Me.numCantidadTotal.Enabled = False
    Me.numCantidadTotal.Location = New System.Drawing.Point(701, 37)
    Me.numCantidadTotal.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
    Me.numCantidadTotal.Name = "numCantidadTotal"
    Me.numCantidadTotal.Size = New System.Drawing.Size(101, 20)
    Me.numCantidadTotal.TabIndex = 8
    Me.numCantidadTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.numCantidadTotal.ThousandsSeparator = True
    '
    'lblStatus
    '
    Me.lblStatus.AutoSize = True
    Me.lblStatus.Location = New System.Drawing.Point(420, 39)
    Me.lblStatus.Name = "lblStatus"
    Me.lblStatus.Size = New System.Drawing.Size(37, 13)
    Me.lblStatus.TabIndex = 5
    Me.lblStatus.Text = "Status"
    '
    'cboStatus
    '
    Me.cboStatus.Enabled = False
    Me.cboStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cboStatus.FormattingEnabled = True
    Me.cboStatus.Items.AddRange(New Object() {"Retenido", "Aplicado"})
    Me.cboStatus.Location = New System.Drawing.Point(473, 35)
    Me.cboStatus.Name = "cboStatus"
    Me.cboStatus.Size = New System.Drawing.Size(105, 21)
    Me.cboStatus.TabIndex = 6
    '
    'lblFecha
    '
    Me.lblFecha.AutoSize = True
    Me.lblFecha.Location = New System.Drawing.Point(253, 41)
    Me.lblFecha.Name = "lblFecha"
    Me.lblFecha.Size = New System.Drawing.Size(37, 13)
    Me.lblFecha.TabIndex = 3
    Me.lblFecha.Text = "Fecha"
    '
    'dtpFecha
    '
    Me.dtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.dtpFecha.Location = New System.Drawing.Point(297, 37)
    Me.dtpFecha.Name = "dtpFecha"
    Me.dtpFecha.Size = New System.Drawing.Size(95, 20)
    Me.dtpFecha.TabIndex = 4
    '
    'lblNoDeLote
    '
    Me.lblNoDeLote.AutoSize = True
    Me.lblNoDeLote.Location = New System.Drawing.Point(22, 39)
    Me.lblNoDeLote.Name = "lblNoDeLote"
    Me.lblNoDeLote.Size = New System.Drawing.Size(63, 13)
    Me.lblNoDeLote.TabIndex = 0
    Me.lblNoDeLote.Text = "No. de &Lote"
    '
    'txtNoDeLote
    '
    Me.txtNoDeLote.Location = New System.Drawing.Point(96, 35)
    Me.txtNoDeLote.MaxLength = 10
    Me.txtNoDeLote.Name = "txtNoDeLote"
    Me.txtNoDeLote.Size = New System.Drawing.Size(104, 20)
    Me.txtNoDeLote.TabIndex = 1
    '
    'Panel2
    '
    Me.Panel2.Controls.Add(Me.cmdCerrar)
    Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.Panel2.Location = New System.Drawing.Point(0, 457)
    Me.Panel2.Name = "Panel2"
    Me.Panel2.Size = New System.Drawing.Size(829, 48)
    Me.Panel2.TabIndex = 0
    '
    'cmdCerrar
    '
    Me.cmdCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.cmdCerrar.Location = New System.Drawing.Point(741, 9)
    Me.cmdCerrar.Name = "cmdCerrar"
    Me.cmdCerrar.Size = New System.Drawing.Size(73, 29)
    Me.cmdCerrar.TabIndex = 0
    Me.cmdCerrar.Text = "&Cerrar"
    Me.cmdCerrar.UseVisualStyleBackColor = True
    '
    'Panel3
    '
    Me.Panel3.Controls.Add(Me.dgvDetalleDeTrans)
    Me.Panel3.Controls.Add(Me.pnlToolBar)
    Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel3.Location = New System.Drawing.Point(0, 127)
    Me.Panel3.Name = "Panel3"
    Me.Panel3.Size = New System.Drawing.Size(829, 330)
    Me.Panel3.TabIndex = 6
    '
    'dgvDetalleDeTrans
    '
    Me.dgvDetalleDeTrans.AllowUserToAddRows = False
    Me.dgvDetalleDeTrans.AllowUserToDeleteRows = False
    Me.dgvDetalleDeTrans.AllowUserToOrderColumns = True
    Me.dgvDetalleDeTrans.AllowUserToResizeRows = False
    DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
    Me.dgvDetalleDeTrans.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
    Me.dgvDetalleDeTrans.BackgroundColor = System.Drawing.Color.White
    Me.dgvDetalleDeTrans.BorderStyle = System.Windows.Forms.BorderStyle.None
    DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.dgvDetalleDeTrans.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
    Me.dgvDetalleDeTrans.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.dgvDetalleDeTrans.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Referencia, Me.ArticuloID, Me.Descripcion, Me.Observaciones, Me.DeLocalizacionID, Me.ALocalizacionID, Me.Cantidad, Me.UnidadDeMedidaID, Me.FechaTrans, Me.CostoUnitario, Me.Importe, Me.StatusPartida, Me.FechaCreacion, Me.TipoDeTransaccion, Me.SetupID})
    Me.dgvDetalleDeTrans.Dock = System.Windows.Forms.DockStyle.Fill
    Me.dgvDetalleDeTrans.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
    Me.dgvDetalleDeTrans.GridColor = System.Drawing.Color.White
    Me.dgvDetalleDeTrans.Location = New System.Drawing.Point(0, 24)
    Me.dgvDetalleDeTrans.MultiSelect = False
    Me.dgvDetalleDeTrans.Name = "dgvDetalleDeTrans"
    Me.dgvDetalleDeTrans.RowHeadersVisible = False
    DataGridViewCellStyle15.BackColor = System.Drawing.Color.White
    DataGridViewCellStyle15.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Black
    DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer))
    Me.dgvDetalleDeTrans.RowsDefaultCellStyle = DataGridViewCellStyle15
    Me.dgvDetalleDeTrans.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.dgvDetalleDeTrans.ShowEditingIcon = False
    Me.dgvDetalleDeTrans.Size = New System.Drawing.Size(829, 306)
    Me.dgvDetalleDeTrans.StandardTab = True
    Me.dgvDetalleDeTrans.TabIndex = 0
    '
    'Referencia
    '
    Me.Referencia.HeaderText = "Referencia"
    Me.Referencia.Name = "Referencia"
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
    Me.Descripcion.Width = 300
    '
    'Observaciones
    '
    Me.Observaciones.HeaderText = "Observaciones"
    Me.Observaciones.Name = "Observaciones"
    Me.Observaciones.Visible = False
    '
    'DeLocalizacionID
    '
    Me.DeLocalizacionID.HeaderText = "De Localización"
    Me.DeLocalizacionID.Name = "DeLocalizacionID"
    Me.DeLocalizacionID.Width = 150
    '
    'ALocalizacionID
    '
    Me.ALocalizacionID.HeaderText = "A Localización"
    Me.ALocalizacionID.Name = "ALocalizacionID"
    Me.ALocalizacionID.Width = 150
    '
    'Cantidad
    '
    DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
    DataGridViewCellStyle16.Format = "N2"
    DataGridViewCellStyle16.NullValue = Nothing
    Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle16
    Me.Cantidad.HeaderText = "Cantidad"
    Me.Cantidad.Name = "Cantidad"
    Me.Cantidad.Width = 120
    '
    'UnidadDeMedidaID
    '
    Me.UnidadDeMedidaID.HeaderText = "Unidad de Medida"
    Me.UnidadDeMedidaID.Name = "UnidadDeMedidaID"
    Me.UnidadDeMedidaID.Width = 130
    '
    'FechaTrans
    '
    Me.FechaTrans.HeaderText = "Fecha"
    Me.FechaTrans.Name = "FechaTrans"
    '
    'CostoUnitario
    '
    DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
    DataGridViewCellStyle17.Format = "N2"
    DataGridViewCellStyle17.NullValue = Nothing
    Me.CostoUnitario.DefaultCellStyle = DataGridViewCellStyle17
    Me.CostoUnitario.HeaderText = "Costo Unitario"
    Me.CostoUnitario.Name = "CostoUnitario"
    Me.CostoUnitario.Width = 130
    '
    'Importe
    '
    DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
    DataGridViewCellStyle18.Format = "N2"
    DataGridViewCellStyle18.NullValue = Nothing
    Me.Importe.DefaultCellStyle = DataGridViewCellStyle18
    Me.Importe.HeaderText = "Importe"
    Me.Importe.Name = "Importe"
    Me.Importe.Width = 130
    '
    'StatusPartida
    '
    Me.StatusPartida.HeaderText = "StatusPartida"
    Me.StatusPartida.Name = "StatusPartida"
    Me.StatusPartida.Visible = False
    '
    'FechaCreacion
    '
    Me.FechaCreacion.HeaderText = "Fecha de Creacion"
    Me.FechaCreacion.Name = "FechaCreacion"
    Me.FechaCreacion.Visible = False
    Me.FechaCreacion.Width = 200
    '
    'TipoDeTransaccion
    '
    Me.TipoDeTransaccion.HeaderText = "Tipo de Transaccion"
    Me.TipoDeTransaccion.Name = "TipoDeTransaccion"
    Me.TipoDeTransaccion.Visible = False
    Me.TipoDeTransaccion.Width = 200
    '
    'SetupID
    '
    Me.SetupID.HeaderText = "SetupID"
    Me.SetupID.Name = "SetupID"
    Me.SetupID.Visible = False
    '
    'pnlToolBar
    '
    Me.pnlToolBar.BackColor = System.Drawing.Color.Gainsboro
    Me.pnlToolBar.Controls.Add(Me.tlsToolBar)
    Me.pnlToolBar.Dock = System.Windows.Forms.DockStyle.Top
    Me.pnlToolBar.Location = New System.Drawing.Point(0, 0)
    Me.pnlToolBar.Name = "pnlToolBar"
    Me.pnlToolBar.Size = New System.Drawing.Size(829, 24)
    Me.pnlToolBar.TabIndex = 3
    '
    'tlsToolBar
    '
    Me.tlsToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdAgregarArticulo, Me.cmdModificarArticulo, Me.cmdEliminarArticulo})
    Me.tlsToolBar.Location = New System.Drawing.Point(0, 0)
    Me.tlsToolBar.Name = "tlsToolBar"
    Me.tlsToolBar.Size = New System.Drawing.Size(829, 25)
    Me.tlsToolBar.TabIndex = 0
    Me.tlsToolBar.Text = "ToolStrip1"
    '
    'cmdAgregarArticulo
    '
    Me.cmdAgregarArticulo.ForeColor = System.Drawing.Color.Black
    Me.cmdAgregarArticulo.Image = CType(resources.GetObject("cmdAgregarArticulo.Image"), System.Drawing.Image)
    Me.cmdAgregarArticulo.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.cmdAgregarArticulo.Name = "cmdAgregarArticulo"
    Me.cmdAgregarArticulo.Size = New System.Drawing.Size(114, 22)
    Me.cmdAgregarArticulo.Text = "&Agregar Artículo"
    '
    'cmdModificarArticulo
    '
    Me.cmdModificarArticulo.Enabled = False
    Me.cmdModificarArticulo.ForeColor = System.Drawing.Color.Black
    Me.cmdModificarArticulo.Image = CType(resources.GetObject("cmdModificarArticulo.Image"), System.Drawing.Image)
    Me.cmdModificarArticulo.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.cmdModificarArticulo.Name = "cmdModificarArticulo"
    Me.cmdModificarArticulo.Size = New System.Drawing.Size(123, 22)
    Me.cmdModificarArticulo.Text = "&Modificar Artículo"
    '
    'cmdEliminarArticulo
    '
    Me.cmdEliminarArticulo.Enabled = False
    Me.cmdEliminarArticulo.ForeColor = System.Drawing.Color.Black
    Me.cmdEliminarArticulo.Image = CType(resources.GetObject("cmdEliminarArticulo.Image"), System.Drawing.Image)
    Me.cmdEliminarArticulo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.cmdEliminarArticulo.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.cmdEliminarArticulo.Name = "cmdEliminarArticulo"
    Me.cmdEliminarArticulo.RightToLeftAutoMirrorImage = True
    Me.cmdEliminarArticulo.Size = New System.Drawing.Size(112, 22)
    Me.cmdEliminarArticulo.Text = "&Eliminar Artículo"
    Me.cmdEliminarArticulo.TextAlign = System.Drawing.ContentAlignment.TopLeft
    '
    'frmTransferDeInventario
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.cmdCerrar
    Me.ClientSize = New System.Drawing.Size(829, 505)
    Me.Controls.Add(Me.Panel3)
    Me.Controls.Add(Me.Panel1)
    Me.Controls.Add(Me.Panel2)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmTransferDeInventario"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Transferencias de Inventarios"
    Me.Panel1.ResumeLayout(False)
    Me.Panel1.PerformLayout()
    Me.Panel4.ResumeLayout(False)
    Me.Panel4.PerformLayout()
    Me.ToolStrip1.ResumeLayout(False)
    Me.ToolStrip1.PerformLayout()
    CType(Me.numImporteTotal, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.numCantidadTotal, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel2.ResumeLayout(False)
    Me.Panel3.ResumeLayout(False)
    CType(Me.dgvDetalleDeTrans, System.ComponentModel.ISupportInitialize).EndInit()
    Me.pnlToolBar.ResumeLayout(False)
    Me.pnlToolBar.PerformLayout()
    Me.tlsToolBar.ResumeLayout(False)
    Me.tlsToolBar.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents Panel4 As System.Windows.Forms.Panel
  Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
  Friend WithEvents cmdNuevo As System.Windows.Forms.ToolStripButton
  Friend WithEvents cmdCancelar As System.Windows.Forms.ToolStripButton
  Friend WithEvents cmdGuardar As System.Windows.Forms.ToolStripButton
  Friend WithEvents cmdBorrar As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents cmdAplicar As System.Windows.Forms.ToolStripButton
  Friend WithEvents cmdPVNoDeLote As System.Windows.Forms.Button
  Friend WithEvents lblImporteTotal As System.Windows.Forms.Label
  Friend WithEvents numImporteTotal As System.Windows.Forms.NumericUpDown
  Friend WithEvents lblCantidadTotal As System.Windows.Forms.Label
  Friend WithEvents numCantidadTotal As System.Windows.Forms.NumericUpDown
  Friend WithEvents lblStatus As System.Windows.Forms.Label
  Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
  Friend WithEvents lblFecha As System.Windows.Forms.Label
  Friend WithEvents dtpFecha As System.Windows.Forms.DateTimePicker
  Friend WithEvents lblNoDeLote As System.Windows.Forms.Label
  Friend WithEvents txtNoDeLote As System.Windows.Forms.TextBox
  Friend WithEvents Panel2 As System.Windows.Forms.Panel
  Friend WithEvents cmdCerrar As System.Windows.Forms.Button
  Friend WithEvents Panel3 As System.Windows.Forms.Panel
  Friend WithEvents dgvDetalleDeTrans As System.Windows.Forms.DataGridView
  Friend WithEvents pnlToolBar As System.Windows.Forms.Panel
  Friend WithEvents tlsToolBar As System.Windows.Forms.ToolStrip
  Friend WithEvents cmdAgregarArticulo As System.Windows.Forms.ToolStripButton
  Friend WithEvents cmdModificarArticulo As System.Windows.Forms.ToolStripButton
  Friend WithEvents cmdEliminarArticulo As System.Windows.Forms.ToolStripButton
  Friend WithEvents cmdPVAAlmacen As System.Windows.Forms.Button
  Friend WithEvents cmdPVDeAlmacen As System.Windows.Forms.Button
  Friend WithEvents lblAAlmacen As System.Windows.Forms.Label
  Friend WithEvents txtAAlmacen As System.Windows.Forms.TextBox
  Friend WithEvents lblDeAlmacen As System.Windows.Forms.Label
  Friend WithEvents txtDeAlmacen As System.Windows.Forms.TextBox
  Friend WithEvents lblNombreAAlmacen As System.Windows.Forms.Label
  Friend WithEvents lblNombreDeAlmacen As System.Windows.Forms.Label
  Friend WithEvents Referencia As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents ArticuloID As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Observaciones As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents DeLocalizacionID As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents ALocalizacionID As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents UnidadDeMedidaID As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents FechaTrans As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents CostoUnitario As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Importe As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents StatusPartida As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents FechaCreacion As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents TipoDeTransaccion As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents SetupID As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
