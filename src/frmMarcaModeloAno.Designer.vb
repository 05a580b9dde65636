<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMarcaModeloAno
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
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMarcaModeloAno))
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdCerrar = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.pnlPrincipal = New System.Windows.Forms.Panel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.dgvMarcas = New System.Windows.Forms.DataGridView()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.cmdAgregarMarca = New System.Windows.Forms.ToolStripButton()
        Me.cmdEditarMarca = New System.Windows.Forms.ToolStripButton()
        Me.cmdEliminarMarca = New System.Windows.Forms.ToolStripButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.dgvModelo = New System.Windows.Forms.DataGridView()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.cmdAgregarModelo = New System.Windows.Forms.ToolStripButton()
        Me.cmdEditarModelo = New System.Windows.Forms.ToolStripButton()
        Me.cmdEliminarModelo = New System.Windows.Forms.ToolStripButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgvAño = New System.Windows.Forms.DataGridView()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.cmdEditarAno = New System.Windows.Forms.ToolStripButton()
        Me.cmdEliminarAno = New System.Windows.Forms.ToolStripButton()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlPrincipal.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.dgvMarcas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.dgvModelo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.dgvAño, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdCerrar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 394)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(850, 51)
        Me.Panel1.TabIndex = 0
        '
        'cmdCerrar
        '
        Me.cmdCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCerrar.Location = New System.Drawing.Point(753, 11)
        Me.cmdCerrar.Name = "cmdCerrar"
        Me.cmdCerrar.Size = New System.Drawing.Size(85, 28)
        Me.cmdCerrar.TabIndex = 0
        Me.cmdCerrar.Text = "Cerrar"
        Me.cmdCerrar.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.pnlPrincipal)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(850, 394)
        Me.Panel2.TabIndex = 1
        '
        'pnlPrincipal
        '
        Me.pnlPrincipal.BackColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.pnlPrincipal.Controls.Add(Me.SplitContainer1)
        Me.pnlPrincipal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.pnlPrincipal.Name = "pnlPrincipal"
        Me.pnlPrincipal.Size = New System.Drawing.Size(850, 394)
        Me.pnlPrincipal.TabIndex = 5
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.dgvMarcas)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ToolStrip1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel3)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(850, 394)
        Me.SplitContainer1.SplitterDistance = 282
        Me.SplitContainer1.SplitterWidth = 3
        Me.SplitContainer1.TabIndex = 0
        '
        'dgvMarcas
        '
        Me.dgvMarcas.AllowUserToAddRows = False
        Me.dgvMarcas.AllowUserToDeleteRows = False
        Me.dgvMarcas.AllowUserToOrderColumns = True
        Me.dgvMarcas.AllowUserToResizeRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.dgvMarcas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvMarcas.BackgroundColor = System.Drawing.Color.White
        Me.dgvMarcas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvMarcas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMarcas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvMarcas.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvMarcas.GridColor = System.Drawing.Color.White
        Me.dgvMarcas.Location = New System.Drawing.Point(0, 54)
        Me.dgvMarcas.MultiSelect = False
        Me.dgvMarcas.Name = "dgvMarcas"
        Me.dgvMarcas.RowHeadersVisible = False
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.dgvMarcas.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvMarcas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvMarcas.ShowEditingIcon = False
        Me.dgvMarcas.Size = New System.Drawing.Size(282, 340)
        Me.dgvMarcas.StandardTab = True
        Me.dgvMarcas.TabIndex = 1
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdAgregarMarca, Me.cmdEditarMarca, Me.cmdEliminarMarca})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 29)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(282, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'cmdAgregarMarca
        '
        Me.cmdAgregarMarca.Image = CType(resources.GetObject("cmdAgregarMarca.Image"), System.Drawing.Image)
        Me.cmdAgregarMarca.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAgregarMarca.Name = "cmdAgregarMarca"
        Me.cmdAgregarMarca.Size = New System.Drawing.Size(69, 22)
        Me.cmdAgregarMarca.Text = "&Agregar"
        '
        'cmdEditarMarca
        '
        Me.cmdEditarMarca.Enabled = False
        Me.cmdEditarMarca.ForeColor = System.Drawing.Color.Black
        Me.cmdEditarMarca.Image = CType(resources.GetObject("cmdEditarMarca.Image"), System.Drawing.Image)
        Me.cmdEditarMarca.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdEditarMarca.Name = "cmdEditarMarca"
        Me.cmdEditarMarca.Size = New System.Drawing.Size(57, 22)
        Me.cmdEditarMarca.Text = "&Editar"
        '
        'cmdEliminarMarca
        '
        Me.cmdEliminarMarca.Enabled = False
        Me.cmdEliminarMarca.Image = CType(resources.GetObject("cmdEliminarMarca.Image"), System.Drawing.Image)
        Me.cmdEliminarMarca.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdEliminarMarca.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdEliminarMarca.Name = "cmdEliminarMarca"
        Me.cmdEliminarMarca.Size = New System.Drawing.Size(67, 22)
        Me.cmdEliminarMarca.Text = "E&liminar"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(282, 29)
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
        Me.Label4.Size = New System.Drawing.Size(282, 29)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Marca"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.dgvModelo)
        Me.SplitContainer2.Panel1.Controls.Add(Me.ToolStrip2)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Panel4)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.dgvAño)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Panel5)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Panel6)
        Me.SplitContainer2.Size = New System.Drawing.Size(565, 394)
        Me.SplitContainer2.SplitterDistance = 276
        Me.SplitContainer2.SplitterWidth = 3
        Me.SplitContainer2.TabIndex = 0
        '
        'dgvModelo
        '
        Me.dgvModelo.AllowUserToAddRows = False
        Me.dgvModelo.AllowUserToDeleteRows = False
        Me.dgvModelo.AllowUserToOrderColumns = True
        Me.dgvModelo.AllowUserToResizeRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.dgvModelo.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.dgvModelo.BackgroundColor = System.Drawing.Color.White
        Me.dgvModelo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvModelo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvModelo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvModelo.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvModelo.GridColor = System.Drawing.Color.White
        Me.dgvModelo.Location = New System.Drawing.Point(0, 54)
        Me.dgvModelo.MultiSelect = False
        Me.dgvModelo.Name = "dgvModelo"
        Me.dgvModelo.RowHeadersVisible = False
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.dgvModelo.RowsDefaultCellStyle = DataGridViewCellStyle14
        Me.dgvModelo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvModelo.ShowEditingIcon = False
        Me.dgvModelo.Size = New System.Drawing.Size(276, 340)
        Me.dgvModelo.StandardTab = True
        Me.dgvModelo.TabIndex = 1
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdAgregarModelo, Me.cmdEditarModelo, Me.cmdEliminarModelo})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 29)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(276, 25)
        Me.ToolStrip2.TabIndex = 0
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'cmdAgregarModelo
        '
        Me.cmdAgregarModelo.Image = CType(resources.GetObject("cmdAgregarModelo.Image"), System.Drawing.Image)
        Me.cmdAgregarModelo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAgregarModelo.Name = "cmdAgregarModelo"
        Me.cmdAgregarModelo.Size = New System.Drawing.Size(69, 22)
        Me.cmdAgregarModelo.Text = "A&gregar"
        '
        'cmdEditarModelo
        '
        Me.cmdEditarModelo.Enabled = False
        Me.cmdEditarModelo.ForeColor = System.Drawing.Color.Black
        Me.cmdEditarModelo.Image = CType(resources.GetObject("cmdEditarModelo.Image"), System.Drawing.Image)
        Me.cmdEditarModelo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdEditarModelo.Name = "cmdEditarModelo"
        Me.cmdEditarModelo.Size = New System.Drawing.Size(57, 22)
        Me.cmdEditarModelo.Text = "E&ditar"
        '
        'cmdEliminarModelo
        '
        Me.cmdEliminarModelo.Enabled = False
        Me.cmdEliminarModelo.Image = CType(resources.GetObject("cmdEliminarModelo.Image"), System.Drawing.Image)
        Me.cmdEliminarModelo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdEliminarModelo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdEliminarModelo.Name = "cmdEliminarModelo"
        Me.cmdEliminarModelo.Size = New System.Drawing.Size(67, 22)
        Me.cmdEliminarModelo.Text = "El&iminar"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(276, 29)
        Me.Panel4.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(276, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Modelo"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvAño
        '
        Me.dgvAño.AllowUserToAddRows = False
        Me.dgvAño.AllowUserToDeleteRows = False
        Me.dgvAño.AllowUserToOrderColumns = True
        Me.dgvAño.AllowUserToResizeRows = False
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.dgvAño.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle15
        Me.dgvAño.BackgroundColor = System.Drawing.Color.White
        Me.dgvAño.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvAño.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAño.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvAño.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvAño.GridColor = System.Drawing.Color.White
        Me.dgvAño.Location = New System.Drawing.Point(0, 54)
        Me.dgvAño.MultiSelect = False
        Me.dgvAño.Name = "dgvAño"
        Me.dgvAño.RowHeadersVisible = False
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.dgvAño.RowsDefaultCellStyle = DataGridViewCellStyle16
        Me.dgvAño.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAño.ShowEditingIcon = False
        Me.dgvAño.Size = New System.Drawing.Size(286, 340)
        Me.dgvAño.StandardTab = True
        Me.dgvAño.TabIndex = 0
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.ToolStrip3)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 29)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(286, 25)
        Me.Panel5.TabIndex = 3
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdEditarAno, Me.cmdEliminarAno})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(286, 25)
        Me.ToolStrip3.TabIndex = 0
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'cmdEditarAno
        '
        Me.cmdEditarAno.Enabled = False
        Me.cmdEditarAno.ForeColor = System.Drawing.Color.Black
        Me.cmdEditarAno.Image = CType(resources.GetObject("cmdEditarAno.Image"), System.Drawing.Image)
        Me.cmdEditarAno.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdEditarAno.Name = "cmdEditarAno"
        Me.cmdEditarAno.Size = New System.Drawing.Size(57, 22)
        Me.cmdEditarAno.Text = "&Editar"
        Me.cmdEditarAno.Visible = False
        '
        'cmdEliminarAno
        '
        Me.cmdEliminarAno.Enabled = False
        Me.cmdEliminarAno.Image = CType(resources.GetObject("cmdEliminarAno.Image"), System.Drawing.Image)
        Me.cmdEliminarAno.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdEliminarAno.Name = "cmdEliminarAno"
        Me.cmdEliminarAno.Size = New System.Drawing.Size(70, 22)
        Me.cmdEliminarAno.Text = "Eliminar"
        Me.cmdEliminarAno.Visible = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.Panel6.Controls.Add(Me.Label2)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(286, 29)
        Me.Panel6.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(286, 29)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Año"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmMarcaModeloAno
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCerrar
        Me.ClientSize = New System.Drawing.Size(850, 445)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMarcaModeloAno"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Marca/Modelo/Año"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.pnlPrincipal.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.dgvMarcas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.dgvModelo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        CType(Me.dgvAño, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents pnlPrincipal As Panel
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents cmdAgregarMarca As ToolStripButton
    Friend WithEvents cmdEliminarMarca As ToolStripButton
    Friend WithEvents Panel3 As Panel
    Friend WithEvents SplitContainer2 As SplitContainer
    Friend WithEvents ToolStrip2 As ToolStrip
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents ToolStrip3 As ToolStrip
    Friend WithEvents Panel6 As Panel
    Friend WithEvents Label4 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents cmdCerrar As Button
    Friend WithEvents cmdAgregarModelo As ToolStripButton
    Friend WithEvents cmdEliminarModelo As ToolStripButton
    Friend WithEvents cmdEliminarAno As ToolStripButton
    Friend WithEvents dgvMarcas As DataGridView
    Friend WithEvents dgvModelo As DataGridView
    Friend WithEvents dgvAño As DataGridView
    Friend WithEvents cmdEditarMarca As ToolStripButton
    Friend WithEvents cmdEditarModelo As ToolStripButton
    Friend WithEvents cmdEditarAno As ToolStripButton
End Class
