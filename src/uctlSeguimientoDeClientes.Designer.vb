<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class uctlSeguimientoDeClientes
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uctlSeguimientoDeClientes))
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tlsOrdenesDeServicio = New System.Windows.Forms.ToolStrip()
        Me.cmdPeriodosDeSeguimiento = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.cmdVerCorreosProg = New System.Windows.Forms.ToolStripButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.dgvSecuencias = New System.Windows.Forms.DataGridView()
        Me.SecuenciaID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreDeArchivo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.dgvCorreos = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.tsbAgregarCorr = New System.Windows.Forms.ToolStripButton()
        Me.tsbModCorr = New System.Windows.Forms.ToolStripButton()
        Me.tsbEliminarCorr = New System.Windows.Forms.ToolStripButton()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.lblTituloDeSecDeCorreos = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.cmdAgregarSecuencia = New System.Windows.Forms.ToolStripButton()
        Me.cmdModificarSecuencia = New System.Windows.Forms.ToolStripButton()
        Me.cmdEliminarSecuencia = New System.Windows.Forms.ToolStripButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.rtxtCuerpoCorreo = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtAsuntoDeCorreo = New System.Windows.Forms.TextBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.tscboCampo = New System.Windows.Forms.ToolStripComboBox()
        Me.tsbtnInsertarCampo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbVistaPrevia = New System.Windows.Forms.ToolStripButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.tlsOrdenesDeServicio.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel9.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.dgvSecuencias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel12.SuspendLayout()
        CType(Me.dgvCorreos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlsOrdenesDeServicio
        '
        Me.tlsOrdenesDeServicio.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdPeriodosDeSeguimiento, Me.ToolStripButton4, Me.cmdVerCorreosProg})
        Me.tlsOrdenesDeServicio.Location = New System.Drawing.Point(0, 0)
        Me.tlsOrdenesDeServicio.Name = "tlsOrdenesDeServicio"
        Me.tlsOrdenesDeServicio.Size = New System.Drawing.Size(936, 25)
        Me.tlsOrdenesDeServicio.TabIndex = 1
        Me.tlsOrdenesDeServicio.Text = "ToolStrip2"
        '
        'cmdPeriodosDeSeguimiento
        '
        Me.cmdPeriodosDeSeguimiento.Image = CType(resources.GetObject("cmdPeriodosDeSeguimiento.Image"), System.Drawing.Image)
        Me.cmdPeriodosDeSeguimiento.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdPeriodosDeSeguimiento.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPeriodosDeSeguimiento.Name = "cmdPeriodosDeSeguimiento"
        Me.cmdPeriodosDeSeguimiento.Size = New System.Drawing.Size(159, 22)
        Me.cmdPeriodosDeSeguimiento.Text = "Periodos de Seguimiento"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(224, 22)
        Me.ToolStripButton4.Text = "Programar Envio de Correo a Clientes"
        '
        'cmdVerCorreosProg
        '
        Me.cmdVerCorreosProg.Image = CType(resources.GetObject("cmdVerCorreosProg.Image"), System.Drawing.Image)
        Me.cmdVerCorreosProg.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdVerCorreosProg.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdVerCorreosProg.Name = "cmdVerCorreosProg"
        Me.cmdVerCorreosProg.Size = New System.Drawing.Size(195, 22)
        Me.cmdVerCorreosProg.Text = "Correos Programados para Envio"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.Panel2.Controls.Add(Me.SplitContainer1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 27)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(936, 515)
        Me.Panel2.TabIndex = 5
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(4, 4)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel9)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel3)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel7)
        Me.SplitContainer1.Size = New System.Drawing.Size(928, 507)
        Me.SplitContainer1.SplitterDistance = 429
        Me.SplitContainer1.TabIndex = 0
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.SplitContainer2)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(0, 50)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(429, 457)
        Me.Panel9.TabIndex = 2
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.dgvSecuencias)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.Panel12)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Panel10)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Panel11)
        Me.SplitContainer2.Size = New System.Drawing.Size(429, 457)
        Me.SplitContainer2.SplitterDistance = 184
        Me.SplitContainer2.TabIndex = 0
        '
        'dgvSecuencias
        '
        Me.dgvSecuencias.AllowUserToAddRows = False
        Me.dgvSecuencias.AllowUserToDeleteRows = False
        Me.dgvSecuencias.AllowUserToOrderColumns = True
        Me.dgvSecuencias.AllowUserToResizeRows = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.dgvSecuencias.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvSecuencias.BackgroundColor = System.Drawing.Color.White
        Me.dgvSecuencias.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvSecuencias.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.InactiveCaption
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSecuencias.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvSecuencias.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSecuencias.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SecuenciaID, Me.DataGridViewTextBoxColumn2, Me.NombreDeArchivo})
        Me.dgvSecuencias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSecuencias.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvSecuencias.GridColor = System.Drawing.Color.White
        Me.dgvSecuencias.Location = New System.Drawing.Point(0, 0)
        Me.dgvSecuencias.MultiSelect = False
        Me.dgvSecuencias.Name = "dgvSecuencias"
        Me.dgvSecuencias.ReadOnly = True
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSecuencias.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvSecuencias.RowHeadersVisible = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.dgvSecuencias.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.dgvSecuencias.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSecuencias.ShowEditingIcon = False
        Me.dgvSecuencias.Size = New System.Drawing.Size(429, 184)
        Me.dgvSecuencias.StandardTab = True
        Me.dgvSecuencias.TabIndex = 3
        '
        'SecuenciaID
        '
        Me.SecuenciaID.HeaderText = "Imagen ID"
        Me.SecuenciaID.Name = "SecuenciaID"
        Me.SecuenciaID.ReadOnly = True
        Me.SecuenciaID.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn2.HeaderText = "Título"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'NombreDeArchivo
        '
        Me.NombreDeArchivo.HeaderText = "Tipo de Secuencia"
        Me.NombreDeArchivo.Name = "NombreDeArchivo"
        Me.NombreDeArchivo.ReadOnly = True
        Me.NombreDeArchivo.Width = 280
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.dgvCorreos)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel12.Location = New System.Drawing.Point(0, 50)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(429, 219)
        Me.Panel12.TabIndex = 5
        '
        'dgvCorreos
        '
        Me.dgvCorreos.AllowUserToAddRows = False
        Me.dgvCorreos.AllowUserToDeleteRows = False
        Me.dgvCorreos.AllowUserToOrderColumns = True
        Me.dgvCorreos.AllowUserToResizeRows = False
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.dgvCorreos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle14
        Me.dgvCorreos.BackgroundColor = System.Drawing.Color.White
        Me.dgvCorreos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvCorreos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.InactiveCaption
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCorreos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.dgvCorreos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCorreos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn3, Me.Column1, Me.DataGridViewTextBoxColumn4})
        Me.dgvCorreos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvCorreos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvCorreos.GridColor = System.Drawing.Color.White
        Me.dgvCorreos.Location = New System.Drawing.Point(0, 0)
        Me.dgvCorreos.MultiSelect = False
        Me.dgvCorreos.Name = "dgvCorreos"
        Me.dgvCorreos.ReadOnly = True
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCorreos.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dgvCorreos.RowHeadersVisible = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.dgvCorreos.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvCorreos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvCorreos.ShowEditingIcon = False
        Me.dgvCorreos.Size = New System.Drawing.Size(429, 219)
        Me.dgvCorreos.StandardTab = True
        Me.dgvCorreos.TabIndex = 4
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Imagen ID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn3.HeaderText = "Título"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'Column1
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column1.HeaderText = "Enviar (n) días despues de Fecha de Cierre de Orden"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 160
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn4.HeaderText = "Enviar (n) días antes de Fecha de Referencia"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 150
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.ToolStrip3)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel10.Location = New System.Drawing.Point(0, 25)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(429, 25)
        Me.Panel10.TabIndex = 4
        '
        'ToolStrip3
        '
        Me.ToolStrip3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAgregarCorr, Me.tsbModCorr, Me.tsbEliminarCorr})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(429, 25)
        Me.ToolStrip3.TabIndex = 0
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'tsbAgregarCorr
        '
        Me.tsbAgregarCorr.Image = CType(resources.GetObject("tsbAgregarCorr.Image"), System.Drawing.Image)
        Me.tsbAgregarCorr.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAgregarCorr.Name = "tsbAgregarCorr"
        Me.tsbAgregarCorr.Size = New System.Drawing.Size(108, 22)
        Me.tsbAgregarCorr.Text = "Agregar Correo"
        '
        'tsbModCorr
        '
        Me.tsbModCorr.Image = CType(resources.GetObject("tsbModCorr.Image"), System.Drawing.Image)
        Me.tsbModCorr.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbModCorr.Name = "tsbModCorr"
        Me.tsbModCorr.Size = New System.Drawing.Size(117, 22)
        Me.tsbModCorr.Text = "Modificar Correo"
        '
        'tsbEliminarCorr
        '
        Me.tsbEliminarCorr.Image = CType(resources.GetObject("tsbEliminarCorr.Image"), System.Drawing.Image)
        Me.tsbEliminarCorr.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbEliminarCorr.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEliminarCorr.Name = "tsbEliminarCorr"
        Me.tsbEliminarCorr.Size = New System.Drawing.Size(106, 22)
        Me.tsbEliminarCorr.Text = "Eliminar Correo"
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.Panel11.Controls.Add(Me.lblTituloDeSecDeCorreos)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel11.Location = New System.Drawing.Point(0, 0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(429, 25)
        Me.Panel11.TabIndex = 3
        '
        'lblTituloDeSecDeCorreos
        '
        Me.lblTituloDeSecDeCorreos.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.lblTituloDeSecDeCorreos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTituloDeSecDeCorreos.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTituloDeSecDeCorreos.ForeColor = System.Drawing.Color.White
        Me.lblTituloDeSecDeCorreos.Location = New System.Drawing.Point(0, 0)
        Me.lblTituloDeSecDeCorreos.Name = "lblTituloDeSecDeCorreos"
        Me.lblTituloDeSecDeCorreos.Size = New System.Drawing.Size(429, 25)
        Me.lblTituloDeSecDeCorreos.TabIndex = 2
        Me.lblTituloDeSecDeCorreos.Text = "Correos de Secuencia - XYZ"
        Me.lblTituloDeSecDeCorreos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.ToolStrip1)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 25)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(429, 25)
        Me.Panel5.TabIndex = 1
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdAgregarSecuencia, Me.cmdModificarSecuencia, Me.cmdEliminarSecuencia})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(429, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'cmdAgregarSecuencia
        '
        Me.cmdAgregarSecuencia.Image = CType(resources.GetObject("cmdAgregarSecuencia.Image"), System.Drawing.Image)
        Me.cmdAgregarSecuencia.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAgregarSecuencia.Name = "cmdAgregarSecuencia"
        Me.cmdAgregarSecuencia.Size = New System.Drawing.Size(125, 22)
        Me.cmdAgregarSecuencia.Text = "Agregar Secuencia"
        '
        'cmdModificarSecuencia
        '
        Me.cmdModificarSecuencia.Image = CType(resources.GetObject("cmdModificarSecuencia.Image"), System.Drawing.Image)
        Me.cmdModificarSecuencia.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdModificarSecuencia.Name = "cmdModificarSecuencia"
        Me.cmdModificarSecuencia.Size = New System.Drawing.Size(134, 22)
        Me.cmdModificarSecuencia.Text = "Modificar Secuencia"
        '
        'cmdEliminarSecuencia
        '
        Me.cmdEliminarSecuencia.Image = CType(resources.GetObject("cmdEliminarSecuencia.Image"), System.Drawing.Image)
        Me.cmdEliminarSecuencia.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdEliminarSecuencia.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdEliminarSecuencia.Name = "cmdEliminarSecuencia"
        Me.cmdEliminarSecuencia.Size = New System.Drawing.Size(123, 22)
        Me.cmdEliminarSecuencia.Text = "Eliminar Secuencia"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(429, 25)
        Me.Panel3.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(429, 25)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Secuencias de Seguimiento"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Panel8)
        Me.Panel7.Controls.Add(Me.Panel6)
        Me.Panel7.Controls.Add(Me.Panel4)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(495, 507)
        Me.Panel7.TabIndex = 4
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Panel8.Controls.Add(Me.rtxtCuerpoCorreo)
        Me.Panel8.Controls.Add(Me.Label3)
        Me.Panel8.Controls.Add(Me.Label2)
        Me.Panel8.Controls.Add(Me.txtAsuntoDeCorreo)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(0, 50)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(495, 457)
        Me.Panel8.TabIndex = 5
        '
        'rtxtCuerpoCorreo
        '
        Me.rtxtCuerpoCorreo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtxtCuerpoCorreo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtxtCuerpoCorreo.Location = New System.Drawing.Point(67, 53)
        Me.rtxtCuerpoCorreo.Multiline = True
        Me.rtxtCuerpoCorreo.Name = "rtxtCuerpoCorreo"
        Me.rtxtCuerpoCorreo.Size = New System.Drawing.Size(415, 372)
        Me.rtxtCuerpoCorreo.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 15)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Cuerpo"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 15)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Asunto"
        '
        'txtAsuntoDeCorreo
        '
        Me.txtAsuntoDeCorreo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAsuntoDeCorreo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAsuntoDeCorreo.Location = New System.Drawing.Point(65, 12)
        Me.txtAsuntoDeCorreo.Name = "txtAsuntoDeCorreo"
        Me.txtAsuntoDeCorreo.Size = New System.Drawing.Size(417, 25)
        Me.txtAsuntoDeCorreo.TabIndex = 6
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.ToolStrip2)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 25)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(495, 25)
        Me.Panel6.TabIndex = 4
        '
        'ToolStrip2
        '
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.tscboCampo, Me.tsbtnInsertarCampo, Me.ToolStripSeparator2, Me.tsbVistaPrevia})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(495, 25)
        Me.ToolStrip2.TabIndex = 0
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(55, 22)
        Me.ToolStripLabel1.Text = "   Campo"
        '
        'tscboCampo
        '
        Me.tscboCampo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tscboCampo.Name = "tscboCampo"
        Me.tscboCampo.Size = New System.Drawing.Size(150, 25)
        '
        'tsbtnInsertarCampo
        '
        Me.tsbtnInsertarCampo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtnInsertarCampo.Image = CType(resources.GetObject("tsbtnInsertarCampo.Image"), System.Drawing.Image)
        Me.tsbtnInsertarCampo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnInsertarCampo.Name = "tsbtnInsertarCampo"
        Me.tsbtnInsertarCampo.Size = New System.Drawing.Size(50, 22)
        Me.tsbtnInsertarCampo.Text = "Insertar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbVistaPrevia
        '
        Me.tsbVistaPrevia.Image = CType(resources.GetObject("tsbVistaPrevia.Image"), System.Drawing.Image)
        Me.tsbVistaPrevia.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbVistaPrevia.Name = "tsbVistaPrevia"
        Me.tsbVistaPrevia.Size = New System.Drawing.Size(142, 22)
        Me.tsbVistaPrevia.Text = "Vista Previa de Correo"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(495, 25)
        Me.Panel4.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(495, 25)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Correo Electrónico - No 1.- Agradecimiento"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Email.png")
        Me.ImageList1.Images.SetKeyName(1, "FollowUp - Blue Dark.png")
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.tlsOrdenesDeServicio)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(936, 27)
        Me.Panel1.TabIndex = 4
        '
        'uctlSeguimientoDeClientes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "uctlSeguimientoDeClientes"
        Me.Size = New System.Drawing.Size(936, 542)
        Me.tlsOrdenesDeServicio.ResumeLayout(False)
        Me.tlsOrdenesDeServicio.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.dgvSecuencias, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel12.ResumeLayout(False)
        CType(Me.dgvCorreos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlsOrdenesDeServicio As ToolStrip
    Friend WithEvents cmdPeriodosDeSeguimiento As ToolStripButton
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents Panel5 As Panel
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Label4 As Label
    Friend WithEvents cmdAgregarSecuencia As ToolStripButton
    Friend WithEvents cmdModificarSecuencia As ToolStripButton
    Friend WithEvents cmdEliminarSecuencia As ToolStripButton
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel7 As Panel
    Friend WithEvents Panel8 As Panel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents ToolStrip2 As ToolStrip
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents tscboCampo As ToolStripComboBox
    Friend WithEvents tsbtnInsertarCampo As ToolStripButton
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents tsbVistaPrevia As ToolStripButton
    Friend WithEvents Panel9 As Panel
    Friend WithEvents SplitContainer2 As SplitContainer
    Friend WithEvents dgvSecuencias As DataGridView
    Friend WithEvents Panel12 As Panel
    Friend WithEvents dgvCorreos As DataGridView
    Friend WithEvents Panel10 As Panel
    Friend WithEvents ToolStrip3 As ToolStrip
    Friend WithEvents tsbAgregarCorr As ToolStripButton
    Friend WithEvents tsbModCorr As ToolStripButton
    Friend WithEvents tsbEliminarCorr As ToolStripButton
    Friend WithEvents Panel11 As Panel
    Friend WithEvents lblTituloDeSecDeCorreos As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtAsuntoDeCorreo As TextBox
    Friend WithEvents ToolStripButton4 As ToolStripButton
    Friend WithEvents cmdVerCorreosProg As ToolStripButton
    Friend WithEvents SecuenciaID As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents NombreDeArchivo As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents rtxtCuerpoCorreo As TextBox
End Class
