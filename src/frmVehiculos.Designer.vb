<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmVehiculos
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVehiculos))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdCerrar = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.tlsToolBar = New System.Windows.Forms.ToolStrip()
        Me.cmdNuevo = New System.Windows.Forms.ToolStripButton()
        Me.cmdCancelar = New System.Windows.Forms.ToolStripButton()
        Me.cmdGuardar = New System.Windows.Forms.ToolStripButton()
        Me.cmdBorrar = New System.Windows.Forms.ToolStripButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.dgvOrdenesDeServicio = New System.Windows.Forms.DataGridView()
        Me.OrdenDeServicioID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaDeIngreso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel27 = New System.Windows.Forms.Panel()
        Me.ToolStrip5 = New System.Windows.Forms.ToolStrip()
        Me.cmdVerOrdenDeSevicioSelecc = New System.Windows.Forms.ToolStripButton()
        Me.lblClienteID = New System.Windows.Forms.Label()
        Me.txtPlacas = New System.Windows.Forms.TextBox()
        Me.cmdPVVehiculos = New System.Windows.Forms.Button()
        Me.lblColor = New System.Windows.Forms.Label()
        Me.txtColor = New System.Windows.Forms.TextBox()
        Me.cboMarca = New System.Windows.Forms.ComboBox()
        Me.lblPlacas = New System.Windows.Forms.Label()
        Me.cboAno = New System.Windows.Forms.ComboBox()
        Me.lblModelo = New System.Windows.Forms.Label()
        Me.cboModelo = New System.Windows.Forms.ComboBox()
        Me.lblAno = New System.Windows.Forms.Label()
        Me.lblVehiculoID = New System.Windows.Forms.Label()
        Me.txtVehiculoID = New System.Windows.Forms.TextBox()
        Me.cmdAgregarMarca = New System.Windows.Forms.Button()
        Me.cmdAgregarModelo = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtVIN = New System.Windows.Forms.TextBox()
        Me.lblVIN = New System.Windows.Forms.Label()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tlsToolBar.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.dgvOrdenesDeServicio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel27.SuspendLayout()
        Me.ToolStrip5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmdCerrar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 404)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(560, 39)
        Me.Panel2.TabIndex = 1
        '
        'cmdCerrar
        '
        Me.cmdCerrar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCerrar.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCerrar.Location = New System.Drawing.Point(476, 6)
        Me.cmdCerrar.Name = "cmdCerrar"
        Me.cmdCerrar.Size = New System.Drawing.Size(72, 25)
        Me.cmdCerrar.TabIndex = 0
        Me.cmdCerrar.Text = "Cerrar"
        Me.cmdCerrar.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel1.Controls.Add(Me.tlsToolBar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(560, 26)
        Me.Panel1.TabIndex = 3
        '
        'tlsToolBar
        '
        Me.tlsToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdNuevo, Me.cmdCancelar, Me.cmdGuardar, Me.cmdBorrar})
        Me.tlsToolBar.Location = New System.Drawing.Point(0, 0)
        Me.tlsToolBar.Name = "tlsToolBar"
        Me.tlsToolBar.Size = New System.Drawing.Size(560, 25)
        Me.tlsToolBar.TabIndex = 0
        Me.tlsToolBar.Text = "ToolStrip1"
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
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 170)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(560, 234)
        Me.Panel4.TabIndex = 7
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.GroupBox1)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(560, 234)
        Me.Panel5.TabIndex = 6
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel6)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(560, 234)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ordenes de Trabajo realizadas a vehículo"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Controls.Add(Me.Panel27)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(3, 18)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(554, 213)
        Me.Panel6.TabIndex = 1
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.dgvOrdenesDeServicio)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 29)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(554, 184)
        Me.Panel7.TabIndex = 20
        '
        'dgvOrdenesDeServicio
        '
        Me.dgvOrdenesDeServicio.AllowUserToAddRows = False
        Me.dgvOrdenesDeServicio.AllowUserToDeleteRows = False
        Me.dgvOrdenesDeServicio.AllowUserToOrderColumns = True
        Me.dgvOrdenesDeServicio.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.dgvOrdenesDeServicio.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvOrdenesDeServicio.BackgroundColor = System.Drawing.Color.White
        Me.dgvOrdenesDeServicio.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvOrdenesDeServicio.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.InactiveCaption
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOrdenesDeServicio.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvOrdenesDeServicio.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOrdenesDeServicio.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.OrdenDeServicioID, Me.FechaDeIngreso, Me.Status, Me.Nombre})
        Me.dgvOrdenesDeServicio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvOrdenesDeServicio.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvOrdenesDeServicio.GridColor = System.Drawing.Color.White
        Me.dgvOrdenesDeServicio.Location = New System.Drawing.Point(0, 0)
        Me.dgvOrdenesDeServicio.MultiSelect = False
        Me.dgvOrdenesDeServicio.Name = "dgvOrdenesDeServicio"
        Me.dgvOrdenesDeServicio.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOrdenesDeServicio.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvOrdenesDeServicio.RowHeadersVisible = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.dgvOrdenesDeServicio.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvOrdenesDeServicio.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvOrdenesDeServicio.ShowEditingIcon = False
        Me.dgvOrdenesDeServicio.Size = New System.Drawing.Size(554, 184)
        Me.dgvOrdenesDeServicio.StandardTab = True
        Me.dgvOrdenesDeServicio.TabIndex = 0
        '
        'OrdenDeServicioID
        '
        Me.OrdenDeServicioID.HeaderText = "Orden de Servicio"
        Me.OrdenDeServicioID.Name = "OrdenDeServicioID"
        Me.OrdenDeServicioID.ReadOnly = True
        Me.OrdenDeServicioID.Width = 90
        '
        'FechaDeIngreso
        '
        Me.FechaDeIngreso.HeaderText = "Fecha Ingreso"
        Me.FechaDeIngreso.Name = "FechaDeIngreso"
        Me.FechaDeIngreso.ReadOnly = True
        Me.FechaDeIngreso.Width = 80
        '
        'Status
        '
        Me.Status.HeaderText = "Status"
        Me.Status.Name = "Status"
        Me.Status.ReadOnly = True
        Me.Status.Width = 80
        '
        'Nombre
        '
        Me.Nombre.HeaderText = "Nombre Cliente"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 300
        '
        'Panel27
        '
        Me.Panel27.Controls.Add(Me.ToolStrip5)
        Me.Panel27.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel27.Location = New System.Drawing.Point(0, 0)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(554, 29)
        Me.Panel27.TabIndex = 19
        '
        'ToolStrip5
        '
        Me.ToolStrip5.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdVerOrdenDeSevicioSelecc})
        Me.ToolStrip5.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip5.Name = "ToolStrip5"
        Me.ToolStrip5.Size = New System.Drawing.Size(554, 25)
        Me.ToolStrip5.TabIndex = 0
        Me.ToolStrip5.Text = "ToolStrip5"
        '
        'cmdVerOrdenDeSevicioSelecc
        '
        Me.cmdVerOrdenDeSevicioSelecc.Image = CType(resources.GetObject("cmdVerOrdenDeSevicioSelecc.Image"), System.Drawing.Image)
        Me.cmdVerOrdenDeSevicioSelecc.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdVerOrdenDeSevicioSelecc.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdVerOrdenDeSevicioSelecc.Name = "cmdVerOrdenDeSevicioSelecc"
        Me.cmdVerOrdenDeSevicioSelecc.Size = New System.Drawing.Size(151, 22)
        Me.cmdVerOrdenDeSevicioSelecc.Text = "Ver Orden Seleccionada"
        '
        'lblClienteID
        '
        Me.lblClienteID.AutoSize = True
        Me.lblClienteID.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClienteID.Location = New System.Drawing.Point(294, 27)
        Me.lblClienteID.Name = "lblClienteID"
        Me.lblClienteID.Size = New System.Drawing.Size(40, 15)
        Me.lblClienteID.TabIndex = 3
        Me.lblClienteID.Text = "Placas"
        '
        'txtPlacas
        '
        Me.txtPlacas.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPlacas.Location = New System.Drawing.Point(364, 20)
        Me.txtPlacas.MaxLength = 10
        Me.txtPlacas.Name = "txtPlacas"
        Me.txtPlacas.Size = New System.Drawing.Size(142, 20)
        Me.txtPlacas.TabIndex = 4
        '
        'cmdPVVehiculos
        '
        Me.cmdPVVehiculos.Image = CType(resources.GetObject("cmdPVVehiculos.Image"), System.Drawing.Image)
        Me.cmdPVVehiculos.Location = New System.Drawing.Point(231, 20)
        Me.cmdPVVehiculos.Name = "cmdPVVehiculos"
        Me.cmdPVVehiculos.Size = New System.Drawing.Size(23, 23)
        Me.cmdPVVehiculos.TabIndex = 2
        Me.cmdPVVehiculos.UseVisualStyleBackColor = True
        '
        'lblColor
        '
        Me.lblColor.AutoSize = True
        Me.lblColor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor.Location = New System.Drawing.Point(13, 82)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(36, 15)
        Me.lblColor.TabIndex = 11
        Me.lblColor.Text = "Color"
        '
        'txtColor
        '
        Me.txtColor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtColor.Location = New System.Drawing.Point(120, 76)
        Me.txtColor.MaxLength = 50
        Me.txtColor.Name = "txtColor"
        Me.txtColor.Size = New System.Drawing.Size(134, 20)
        Me.txtColor.TabIndex = 12
        '
        'cboMarca
        '
        Me.cboMarca.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMarca.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboMarca.FormattingEnabled = True
        Me.cboMarca.Location = New System.Drawing.Point(120, 49)
        Me.cboMarca.Name = "cboMarca"
        Me.cboMarca.Size = New System.Drawing.Size(134, 21)
        Me.cboMarca.TabIndex = 6
        '
        'lblPlacas
        '
        Me.lblPlacas.AutoSize = True
        Me.lblPlacas.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlacas.Location = New System.Drawing.Point(12, 57)
        Me.lblPlacas.Name = "lblPlacas"
        Me.lblPlacas.Size = New System.Drawing.Size(40, 15)
        Me.lblPlacas.TabIndex = 5
        Me.lblPlacas.Text = "Marca"
        '
        'cboAno
        '
        Me.cboAno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAno.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboAno.FormattingEnabled = True
        Me.cboAno.Items.AddRange(New Object() {"Activo", "Inactivo"})
        Me.cboAno.Location = New System.Drawing.Point(366, 76)
        Me.cboAno.Name = "cboAno"
        Me.cboAno.Size = New System.Drawing.Size(140, 21)
        Me.cboAno.TabIndex = 14
        '
        'lblModelo
        '
        Me.lblModelo.AutoSize = True
        Me.lblModelo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModelo.Location = New System.Drawing.Point(294, 52)
        Me.lblModelo.Name = "lblModelo"
        Me.lblModelo.Size = New System.Drawing.Size(48, 15)
        Me.lblModelo.TabIndex = 8
        Me.lblModelo.Text = "Modelo"
        '
        'cboModelo
        '
        Me.cboModelo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboModelo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboModelo.FormattingEnabled = True
        Me.cboModelo.Items.AddRange(New Object() {"Activo", "Inactivo"})
        Me.cboModelo.Location = New System.Drawing.Point(366, 48)
        Me.cboModelo.Name = "cboModelo"
        Me.cboModelo.Size = New System.Drawing.Size(140, 21)
        Me.cboModelo.TabIndex = 9
        '
        'lblAno
        '
        Me.lblAno.AutoSize = True
        Me.lblAno.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno.Location = New System.Drawing.Point(294, 81)
        Me.lblAno.Name = "lblAno"
        Me.lblAno.Size = New System.Drawing.Size(29, 15)
        Me.lblAno.TabIndex = 13
        Me.lblAno.Text = "Año"
        '
        'lblVehiculoID
        '
        Me.lblVehiculoID.AutoSize = True
        Me.lblVehiculoID.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVehiculoID.Location = New System.Drawing.Point(13, 29)
        Me.lblVehiculoID.Name = "lblVehiculoID"
        Me.lblVehiculoID.Size = New System.Drawing.Size(100, 15)
        Me.lblVehiculoID.TabIndex = 0
        Me.lblVehiculoID.Text = "Cla&ve de Vehículo"
        '
        'txtVehiculoID
        '
        Me.txtVehiculoID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVehiculoID.Location = New System.Drawing.Point(120, 22)
        Me.txtVehiculoID.MaxLength = 10
        Me.txtVehiculoID.Name = "txtVehiculoID"
        Me.txtVehiculoID.Size = New System.Drawing.Size(105, 20)
        Me.txtVehiculoID.TabIndex = 1
        '
        'cmdAgregarMarca
        '
        Me.cmdAgregarMarca.Image = CType(resources.GetObject("cmdAgregarMarca.Image"), System.Drawing.Image)
        Me.cmdAgregarMarca.Location = New System.Drawing.Point(260, 48)
        Me.cmdAgregarMarca.Name = "cmdAgregarMarca"
        Me.cmdAgregarMarca.Size = New System.Drawing.Size(23, 23)
        Me.cmdAgregarMarca.TabIndex = 7
        Me.cmdAgregarMarca.UseVisualStyleBackColor = True
        '
        'cmdAgregarModelo
        '
        Me.cmdAgregarModelo.Image = CType(resources.GetObject("cmdAgregarModelo.Image"), System.Drawing.Image)
        Me.cmdAgregarModelo.Location = New System.Drawing.Point(512, 47)
        Me.cmdAgregarModelo.Name = "cmdAgregarModelo"
        Me.cmdAgregarModelo.Size = New System.Drawing.Size(23, 23)
        Me.cmdAgregarModelo.TabIndex = 10
        Me.cmdAgregarModelo.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.txtVIN)
        Me.Panel3.Controls.Add(Me.lblVIN)
        Me.Panel3.Controls.Add(Me.cmdAgregarModelo)
        Me.Panel3.Controls.Add(Me.cmdAgregarMarca)
        Me.Panel3.Controls.Add(Me.txtVehiculoID)
        Me.Panel3.Controls.Add(Me.lblVehiculoID)
        Me.Panel3.Controls.Add(Me.lblAno)
        Me.Panel3.Controls.Add(Me.cboModelo)
        Me.Panel3.Controls.Add(Me.lblModelo)
        Me.Panel3.Controls.Add(Me.cboAno)
        Me.Panel3.Controls.Add(Me.lblPlacas)
        Me.Panel3.Controls.Add(Me.cboMarca)
        Me.Panel3.Controls.Add(Me.txtColor)
        Me.Panel3.Controls.Add(Me.lblColor)
        Me.Panel3.Controls.Add(Me.cmdPVVehiculos)
        Me.Panel3.Controls.Add(Me.txtPlacas)
        Me.Panel3.Controls.Add(Me.lblClienteID)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 26)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(560, 144)
        Me.Panel3.TabIndex = 0
        '
        'txtVIN
        '
        Me.txtVIN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVIN.Location = New System.Drawing.Point(120, 102)
        Me.txtVIN.MaxLength = 50
        Me.txtVIN.Name = "txtVIN"
        Me.txtVIN.Size = New System.Drawing.Size(244, 20)
        Me.txtVIN.TabIndex = 16
        '
        'lblVIN
        '
        Me.lblVIN.AutoSize = True
        Me.lblVIN.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVIN.ForeColor = System.Drawing.Color.Black
        Me.lblVIN.Location = New System.Drawing.Point(12, 107)
        Me.lblVIN.Name = "lblVIN"
        Me.lblVIN.Size = New System.Drawing.Size(96, 15)
        Me.lblVIN.TabIndex = 15
        Me.lblVIN.Text = "Vehículo ID (VIN)"
        '
        'frmVehiculos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCerrar
        Me.ClientSize = New System.Drawing.Size(560, 443)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVehiculos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vehículos"
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tlsToolBar.ResumeLayout(False)
        Me.tlsToolBar.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        CType(Me.dgvOrdenesDeServicio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel27.ResumeLayout(False)
        Me.Panel27.PerformLayout()
        Me.ToolStrip5.ResumeLayout(False)
        Me.ToolStrip5.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents tlsToolBar As ToolStrip
    Friend WithEvents cmdNuevo As ToolStripButton
    Friend WithEvents cmdCancelar As ToolStripButton
    Friend WithEvents cmdGuardar As ToolStripButton
    Friend WithEvents cmdBorrar As ToolStripButton
    Friend WithEvents cmdCerrar As Button
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Panel6 As Panel
    Friend WithEvents Panel7 As Panel
    Friend WithEvents Panel27 As Panel
    Friend WithEvents ToolStrip5 As ToolStrip
    Friend WithEvents cmdVerOrdenDeSevicioSelecc As ToolStripButton
    Friend WithEvents lblClienteID As Label
    Friend WithEvents txtPlacas As TextBox
    Friend WithEvents cmdPVVehiculos As Button
    Friend WithEvents lblColor As Label
    Friend WithEvents txtColor As TextBox
    Friend WithEvents cboMarca As ComboBox
    Friend WithEvents lblPlacas As Label
    Friend WithEvents cboAno As ComboBox
    Friend WithEvents lblModelo As Label
    Friend WithEvents cboModelo As ComboBox
    Friend WithEvents lblAno As Label
    Friend WithEvents lblVehiculoID As Label
    Friend WithEvents txtVehiculoID As TextBox
    Friend WithEvents cmdAgregarMarca As Button
    Friend WithEvents cmdAgregarModelo As Button
    Friend WithEvents Panel3 As Panel
    Friend WithEvents lblVIN As Label
    Friend WithEvents txtVIN As TextBox
    Friend WithEvents dgvOrdenesDeServicio As DataGridView
    Friend WithEvents OrdenDeServicioID As DataGridViewTextBoxColumn
    Friend WithEvents FechaDeIngreso As DataGridViewTextBoxColumn
    Friend WithEvents Status As DataGridViewTextBoxColumn
    Friend WithEvents Nombre As DataGridViewTextBoxColumn
End Class
