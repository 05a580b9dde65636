<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProgEnvDeCorreoACtes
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProgEnvDeCorreoACtes))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.tlsToolBar = New System.Windows.Forms.ToolStrip()
        Me.cmdNuevo = New System.Windows.Forms.ToolStripButton()
        Me.cmdCancelar = New System.Windows.Forms.ToolStripButton()
        Me.cmdGuardar = New System.Windows.Forms.ToolStripButton()
        Me.cmdBorrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdProgramarEnvio = New System.Windows.Forms.ToolStripButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.dtpFechaEspecifica = New System.Windows.Forms.DateTimePicker()
        Me.radCumpleanosDeCte = New System.Windows.Forms.RadioButton()
        Me.radFechaEspecifica = New System.Windows.Forms.RadioButton()
        Me.lblFechaDeReferencia = New System.Windows.Forms.Label()
        Me.lblEnviarSecDeSeg = New System.Windows.Forms.Label()
        Me.cboSecDeSeguimiento = New System.Windows.Forms.ComboBox()
        Me.cmdPVLoteDeEnvio = New System.Windows.Forms.Button()
        Me.lblFechaDeCreacion = New System.Windows.Forms.Label()
        Me.dtpFechaDeCreacion = New System.Windows.Forms.DateTimePicker()
        Me.txtLoteDeEnvio = New System.Windows.Forms.TextBox()
        Me.lblLoteDeEnvio = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dgvClientesSeleccionados = New System.Windows.Forms.DataGridView()
        Me.ImagenID = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ClienteID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.radVerCtesSelecc = New System.Windows.Forms.RadioButton()
        Me.radVerTodosLosCtes = New System.Windows.Forms.RadioButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.cmdDeseleccionarTodo = New System.Windows.Forms.Button()
        Me.cmdSeleccionarTodo = New System.Windows.Forms.Button()
        Me.cmdCerrar = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.tlsToolBar.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvClientesSeleccionados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel1.Controls.Add(Me.tlsToolBar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(617, 25)
        Me.Panel1.TabIndex = 52
        '
        'tlsToolBar
        '
        Me.tlsToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdNuevo, Me.cmdCancelar, Me.cmdGuardar, Me.cmdBorrar, Me.ToolStripSeparator1, Me.cmdProgramarEnvio})
        Me.tlsToolBar.Location = New System.Drawing.Point(0, 0)
        Me.tlsToolBar.Name = "tlsToolBar"
        Me.tlsToolBar.Size = New System.Drawing.Size(617, 25)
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'cmdProgramarEnvio
        '
        Me.cmdProgramarEnvio.Enabled = False
        Me.cmdProgramarEnvio.Image = CType(resources.GetObject("cmdProgramarEnvio.Image"), System.Drawing.Image)
        Me.cmdProgramarEnvio.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdProgramarEnvio.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdProgramarEnvio.Name = "cmdProgramarEnvio"
        Me.cmdProgramarEnvio.Size = New System.Drawing.Size(83, 22)
        Me.cmdProgramarEnvio.Text = "Programar"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblStatus)
        Me.Panel2.Controls.Add(Me.cboStatus)
        Me.Panel2.Controls.Add(Me.dtpFechaEspecifica)
        Me.Panel2.Controls.Add(Me.radCumpleanosDeCte)
        Me.Panel2.Controls.Add(Me.radFechaEspecifica)
        Me.Panel2.Controls.Add(Me.lblFechaDeReferencia)
        Me.Panel2.Controls.Add(Me.lblEnviarSecDeSeg)
        Me.Panel2.Controls.Add(Me.cboSecDeSeguimiento)
        Me.Panel2.Controls.Add(Me.cmdPVLoteDeEnvio)
        Me.Panel2.Controls.Add(Me.lblFechaDeCreacion)
        Me.Panel2.Controls.Add(Me.dtpFechaDeCreacion)
        Me.Panel2.Controls.Add(Me.txtLoteDeEnvio)
        Me.Panel2.Controls.Add(Me.lblLoteDeEnvio)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 25)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(617, 147)
        Me.Panel2.TabIndex = 0
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(423, 21)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(39, 15)
        Me.lblStatus.TabIndex = 3
        Me.lblStatus.Text = "Status"
        '
        'cboStatus
        '
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.Enabled = False
        Me.cboStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Items.AddRange(New Object() {"En Captura", "Programado", "Parcialmente Enviado", "Enviado"})
        Me.cboStatus.Location = New System.Drawing.Point(468, 13)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(129, 23)
        Me.cboStatus.TabIndex = 4
        '
        'dtpFechaEspecifica
        '
        Me.dtpFechaEspecifica.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaEspecifica.Location = New System.Drawing.Point(187, 104)
        Me.dtpFechaEspecifica.Name = "dtpFechaEspecifica"
        Me.dtpFechaEspecifica.Size = New System.Drawing.Size(86, 23)
        Me.dtpFechaEspecifica.TabIndex = 10
        '
        'radCumpleanosDeCte
        '
        Me.radCumpleanosDeCte.AutoSize = True
        Me.radCumpleanosDeCte.Location = New System.Drawing.Point(426, 104)
        Me.radCumpleanosDeCte.Name = "radCumpleanosDeCte"
        Me.radCumpleanosDeCte.Size = New System.Drawing.Size(151, 19)
        Me.radCumpleanosDeCte.TabIndex = 12
        Me.radCumpleanosDeCte.Text = "Cumpleaños del Cliente"
        Me.radCumpleanosDeCte.UseVisualStyleBackColor = True
        Me.radCumpleanosDeCte.Visible = False
        '
        'radFechaEspecifica
        '
        Me.radFechaEspecifica.AutoSize = True
        Me.radFechaEspecifica.Checked = True
        Me.radFechaEspecifica.Location = New System.Drawing.Point(309, 104)
        Me.radFechaEspecifica.Name = "radFechaEspecifica"
        Me.radFechaEspecifica.Size = New System.Drawing.Size(111, 19)
        Me.radFechaEspecifica.TabIndex = 11
        Me.radFechaEspecifica.TabStop = True
        Me.radFechaEspecifica.Text = "Fecha Especifica"
        Me.radFechaEspecifica.UseVisualStyleBackColor = True
        Me.radFechaEspecifica.Visible = False
        '
        'lblFechaDeReferencia
        '
        Me.lblFechaDeReferencia.AutoSize = True
        Me.lblFechaDeReferencia.Location = New System.Drawing.Point(12, 110)
        Me.lblFechaDeReferencia.Name = "lblFechaDeReferencia"
        Me.lblFechaDeReferencia.Size = New System.Drawing.Size(115, 15)
        Me.lblFechaDeReferencia.TabIndex = 9
        Me.lblFechaDeReferencia.Text = " Fecha de Referencia"
        '
        'lblEnviarSecDeSeg
        '
        Me.lblEnviarSecDeSeg.AutoSize = True
        Me.lblEnviarSecDeSeg.Location = New System.Drawing.Point(15, 81)
        Me.lblEnviarSecDeSeg.Name = "lblEnviarSecDeSeg"
        Me.lblEnviarSecDeSeg.Size = New System.Drawing.Size(149, 15)
        Me.lblEnviarSecDeSeg.TabIndex = 7
        Me.lblEnviarSecDeSeg.Text = "Enviar Sec. de Seguimiento"
        '
        'cboSecDeSeguimiento
        '
        Me.cboSecDeSeguimiento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSecDeSeguimiento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboSecDeSeguimiento.FormattingEnabled = True
        Me.cboSecDeSeguimiento.Items.AddRange(New Object() {"Para Seguimiento de Ordenes de Servicio", "Para Envio directo a Todos los Clientes"})
        Me.cboSecDeSeguimiento.Location = New System.Drawing.Point(187, 72)
        Me.cboSecDeSeguimiento.Name = "cboSecDeSeguimiento"
        Me.cboSecDeSeguimiento.Size = New System.Drawing.Size(410, 23)
        Me.cboSecDeSeguimiento.TabIndex = 8
        '
        'cmdPVLoteDeEnvio
        '
        Me.cmdPVLoteDeEnvio.Image = CType(resources.GetObject("cmdPVLoteDeEnvio.Image"), System.Drawing.Image)
        Me.cmdPVLoteDeEnvio.Location = New System.Drawing.Point(281, 13)
        Me.cmdPVLoteDeEnvio.Name = "cmdPVLoteDeEnvio"
        Me.cmdPVLoteDeEnvio.Size = New System.Drawing.Size(24, 24)
        Me.cmdPVLoteDeEnvio.TabIndex = 2
        Me.cmdPVLoteDeEnvio.UseVisualStyleBackColor = True
        '
        'lblFechaDeCreacion
        '
        Me.lblFechaDeCreacion.AutoSize = True
        Me.lblFechaDeCreacion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFechaDeCreacion.Location = New System.Drawing.Point(15, 50)
        Me.lblFechaDeCreacion.Name = "lblFechaDeCreacion"
        Me.lblFechaDeCreacion.Size = New System.Drawing.Size(104, 15)
        Me.lblFechaDeCreacion.TabIndex = 5
        Me.lblFechaDeCreacion.Text = "Fecha de Creación"
        '
        'dtpFechaDeCreacion
        '
        Me.dtpFechaDeCreacion.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaDeCreacion.Location = New System.Drawing.Point(187, 42)
        Me.dtpFechaDeCreacion.Name = "dtpFechaDeCreacion"
        Me.dtpFechaDeCreacion.Size = New System.Drawing.Size(88, 23)
        Me.dtpFechaDeCreacion.TabIndex = 6
        '
        'txtLoteDeEnvio
        '
        Me.txtLoteDeEnvio.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLoteDeEnvio.Location = New System.Drawing.Point(187, 14)
        Me.txtLoteDeEnvio.MaxLength = 10
        Me.txtLoteDeEnvio.Name = "txtLoteDeEnvio"
        Me.txtLoteDeEnvio.Size = New System.Drawing.Size(88, 23)
        Me.txtLoteDeEnvio.TabIndex = 1
        '
        'lblLoteDeEnvio
        '
        Me.lblLoteDeEnvio.AutoSize = True
        Me.lblLoteDeEnvio.Location = New System.Drawing.Point(15, 23)
        Me.lblLoteDeEnvio.Name = "lblLoteDeEnvio"
        Me.lblLoteDeEnvio.Size = New System.Drawing.Size(78, 15)
        Me.lblLoteDeEnvio.TabIndex = 0
        Me.lblLoteDeEnvio.Text = "Lote de Envio"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel6)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 172)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(617, 353)
        Me.Panel3.TabIndex = 60
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.GroupBox1)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(617, 353)
        Me.Panel6.TabIndex = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dgvClientesSeleccionados)
        Me.GroupBox1.Controls.Add(Me.Panel5)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(617, 353)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Seleccionar Clientes a Enviar Secuencia de Seguimiento"
        '
        'dgvClientesSeleccionados
        '
        Me.dgvClientesSeleccionados.AllowUserToAddRows = False
        Me.dgvClientesSeleccionados.AllowUserToDeleteRows = False
        Me.dgvClientesSeleccionados.AllowUserToOrderColumns = True
        Me.dgvClientesSeleccionados.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.dgvClientesSeleccionados.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvClientesSeleccionados.BackgroundColor = System.Drawing.Color.White
        Me.dgvClientesSeleccionados.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvClientesSeleccionados.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.InactiveCaption
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvClientesSeleccionados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvClientesSeleccionados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvClientesSeleccionados.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ImagenID, Me.ClienteID, Me.Nombre})
        Me.dgvClientesSeleccionados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvClientesSeleccionados.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvClientesSeleccionados.GridColor = System.Drawing.Color.White
        Me.dgvClientesSeleccionados.Location = New System.Drawing.Point(3, 58)
        Me.dgvClientesSeleccionados.MultiSelect = False
        Me.dgvClientesSeleccionados.Name = "dgvClientesSeleccionados"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvClientesSeleccionados.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvClientesSeleccionados.RowHeadersVisible = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.dgvClientesSeleccionados.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvClientesSeleccionados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvClientesSeleccionados.ShowEditingIcon = False
        Me.dgvClientesSeleccionados.Size = New System.Drawing.Size(611, 292)
        Me.dgvClientesSeleccionados.StandardTab = True
        Me.dgvClientesSeleccionados.TabIndex = 1
        '
        'ImagenID
        '
        Me.ImagenID.HeaderText = "Selec."
        Me.ImagenID.Name = "ImagenID"
        Me.ImagenID.ReadOnly = True
        Me.ImagenID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ImagenID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ImagenID.Width = 70
        '
        'ClienteID
        '
        Me.ClienteID.HeaderText = "Cliente ID"
        Me.ClienteID.Name = "ClienteID"
        Me.ClienteID.ReadOnly = True
        Me.ClienteID.Width = 90
        '
        'Nombre
        '
        Me.Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.radVerCtesSelecc)
        Me.Panel5.Controls.Add(Me.radVerTodosLosCtes)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(3, 19)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(611, 39)
        Me.Panel5.TabIndex = 0
        '
        'radVerCtesSelecc
        '
        Me.radVerCtesSelecc.AutoSize = True
        Me.radVerCtesSelecc.Location = New System.Drawing.Point(423, 10)
        Me.radVerCtesSelecc.Name = "radVerCtesSelecc"
        Me.radVerCtesSelecc.Size = New System.Drawing.Size(164, 19)
        Me.radVerCtesSelecc.TabIndex = 1
        Me.radVerCtesSelecc.Text = "Ver Clientes Seleccionados"
        Me.radVerCtesSelecc.UseVisualStyleBackColor = True
        '
        'radVerTodosLosCtes
        '
        Me.radVerTodosLosCtes.AutoSize = True
        Me.radVerTodosLosCtes.Checked = True
        Me.radVerTodosLosCtes.Location = New System.Drawing.Point(18, 10)
        Me.radVerTodosLosCtes.Name = "radVerTodosLosCtes"
        Me.radVerTodosLosCtes.Size = New System.Drawing.Size(342, 19)
        Me.radVerTodosLosCtes.TabIndex = 0
        Me.radVerTodosLosCtes.TabStop = True
        Me.radVerTodosLosCtes.Text = "Ver Todos los Clientes (Con Dirección de Correo Electrónico)"
        Me.radVerTodosLosCtes.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.cmdDeseleccionarTodo)
        Me.Panel4.Controls.Add(Me.cmdSeleccionarTodo)
        Me.Panel4.Controls.Add(Me.cmdCerrar)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 473)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(617, 52)
        Me.Panel4.TabIndex = 1
        '
        'cmdDeseleccionarTodo
        '
        Me.cmdDeseleccionarTodo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDeseleccionarTodo.Location = New System.Drawing.Point(142, 12)
        Me.cmdDeseleccionarTodo.Name = "cmdDeseleccionarTodo"
        Me.cmdDeseleccionarTodo.Size = New System.Drawing.Size(146, 30)
        Me.cmdDeseleccionarTodo.TabIndex = 1
        Me.cmdDeseleccionarTodo.Text = "Deseleccionar Todos"
        Me.cmdDeseleccionarTodo.UseVisualStyleBackColor = True
        '
        'cmdSeleccionarTodo
        '
        Me.cmdSeleccionarTodo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSeleccionarTodo.Location = New System.Drawing.Point(12, 12)
        Me.cmdSeleccionarTodo.Name = "cmdSeleccionarTodo"
        Me.cmdSeleccionarTodo.Size = New System.Drawing.Size(124, 30)
        Me.cmdSeleccionarTodo.TabIndex = 0
        Me.cmdSeleccionarTodo.Text = "Seleccionar Todos"
        Me.cmdSeleccionarTodo.UseVisualStyleBackColor = True
        '
        'cmdCerrar
        '
        Me.cmdCerrar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCerrar.Location = New System.Drawing.Point(534, 12)
        Me.cmdCerrar.Name = "cmdCerrar"
        Me.cmdCerrar.Size = New System.Drawing.Size(69, 30)
        Me.cmdCerrar.TabIndex = 2
        Me.cmdCerrar.Text = "Cerrar"
        Me.cmdCerrar.UseVisualStyleBackColor = True
        '
        'frmProgEnvDeCorreoACtes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCerrar
        Me.ClientSize = New System.Drawing.Size(617, 525)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProgEnvDeCorreoACtes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Programar Envio de Secuencia de  Correos a Clientes"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tlsToolBar.ResumeLayout(False)
        Me.tlsToolBar.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgvClientesSeleccionados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tlsToolBar As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdBorrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents dtpFechaEspecifica As System.Windows.Forms.DateTimePicker
    Friend WithEvents radCumpleanosDeCte As System.Windows.Forms.RadioButton
    Friend WithEvents radFechaEspecifica As System.Windows.Forms.RadioButton
    Friend WithEvents lblFechaDeReferencia As System.Windows.Forms.Label
    Friend WithEvents lblEnviarSecDeSeg As System.Windows.Forms.Label
    Friend WithEvents cboSecDeSeguimiento As System.Windows.Forms.ComboBox
    Friend WithEvents cmdPVLoteDeEnvio As System.Windows.Forms.Button
    Friend WithEvents lblFechaDeCreacion As System.Windows.Forms.Label
    Friend WithEvents dtpFechaDeCreacion As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtLoteDeEnvio As System.Windows.Forms.TextBox
    Friend WithEvents lblLoteDeEnvio As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents cmdCerrar As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdProgramarEnvio As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvClientesSeleccionados As System.Windows.Forms.DataGridView
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents radVerCtesSelecc As System.Windows.Forms.RadioButton
    Friend WithEvents radVerTodosLosCtes As System.Windows.Forms.RadioButton
    Friend WithEvents ImagenID As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ClienteID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdDeseleccionarTodo As System.Windows.Forms.Button
    Friend WithEvents cmdSeleccionarTodo As System.Windows.Forms.Button
End Class
