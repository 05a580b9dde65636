<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArticulos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArticulos))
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.tlsToolBar = New System.Windows.Forms.ToolStrip()
        Me.cmdNuevo = New System.Windows.Forms.ToolStripButton()
        Me.cmdCancelar = New System.Windows.Forms.ToolStripButton()
        Me.cmdGuardar = New System.Windows.Forms.ToolStripButton()
        Me.cmdBorrar = New System.Windows.Forms.ToolStripButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.picImagenDefault = New System.Windows.Forms.PictureBox()
        Me.cmdCerrar = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.numMaximo = New System.Windows.Forms.NumericUpDown()
        Me.numMinimo = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkPctjeUtilidad = New System.Windows.Forms.CheckBox()
        Me.numPctjeUtilidad = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.numPrecio = New System.Windows.Forms.NumericUpDown()
        Me.numCosto = New System.Windows.Forms.NumericUpDown()
        Me.lblNombreLocalizacionDefault = New System.Windows.Forms.Label()
        Me.cmdPVLocalizaciones = New System.Windows.Forms.Button()
        Me.txtLocalizacionDefault = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblNombreAlmacenDefault = New System.Windows.Forms.Label()
        Me.cmdPVAlmacenes = New System.Windows.Forms.Button()
        Me.txtAlmaceDefault = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblNombreUnidadDeMedida = New System.Windows.Forms.Label()
        Me.cmdPVUnidadDeMedida = New System.Windows.Forms.Button()
        Me.txtUnidadDeMedida = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblNombreDeCategoria = New System.Windows.Forms.Label()
        Me.txtCodFabricante = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtCodBarras = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmdPVCategorias = New System.Windows.Forms.Button()
        Me.txtCategoriaID = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.lblNombre = New System.Windows.Forms.Label()
        Me.cmdPVArticulos = New System.Windows.Forms.Button()
        Me.txtArticuloID = New System.Windows.Forms.TextBox()
        Me.lblArticuloID = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.dgvImagenes = New System.Windows.Forms.DataGridView()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.picImagen = New System.Windows.Forms.PictureBox()
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip()
        Me.cmdAgregarImagen = New System.Windows.Forms.ToolStripButton()
        Me.cmdVerImagenTamanoReal = New System.Windows.Forms.ToolStripButton()
        Me.cmdEliminarImagen = New System.Windows.Forms.ToolStripButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.dgvExistencias = New System.Windows.Forms.DataGridView()
        Me.Almacen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Localizacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Existencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.numExistenciasTotales = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.tlsToolBar.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.picImagenDefault, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.numMaximo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMinimo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.numPctjeUtilidad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPrecio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCosto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.dgvImagenes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        CType(Me.picImagen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip4.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.dgvExistencias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.numExistenciasTotales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel1.Controls.Add(Me.tlsToolBar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(862, 26)
        Me.Panel1.TabIndex = 1
        '
        'tlsToolBar
        '
        Me.tlsToolBar.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tlsToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdNuevo, Me.cmdCancelar, Me.cmdGuardar, Me.cmdBorrar})
        Me.tlsToolBar.Location = New System.Drawing.Point(0, 0)
        Me.tlsToolBar.Name = "tlsToolBar"
        Me.tlsToolBar.Size = New System.Drawing.Size(862, 25)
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
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.picImagenDefault)
        Me.Panel2.Controls.Add(Me.cmdCerrar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 409)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(862, 39)
        Me.Panel2.TabIndex = 1
        '
        'picImagenDefault
        '
        Me.picImagenDefault.Image = CType(resources.GetObject("picImagenDefault.Image"), System.Drawing.Image)
        Me.picImagenDefault.Location = New System.Drawing.Point(432, 5)
        Me.picImagenDefault.Name = "picImagenDefault"
        Me.picImagenDefault.Size = New System.Drawing.Size(36, 29)
        Me.picImagenDefault.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picImagenDefault.TabIndex = 3
        Me.picImagenDefault.TabStop = False
        Me.picImagenDefault.Visible = False
        '
        'cmdCerrar
        '
        Me.cmdCerrar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCerrar.Location = New System.Drawing.Point(768, 7)
        Me.cmdCerrar.Name = "cmdCerrar"
        Me.cmdCerrar.Size = New System.Drawing.Size(73, 25)
        Me.cmdCerrar.TabIndex = 0
        Me.cmdCerrar.Text = "Cerrar"
        Me.cmdCerrar.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.GroupBox3)
        Me.Panel3.Controls.Add(Me.GroupBox2)
        Me.Panel3.Controls.Add(Me.lblNombreLocalizacionDefault)
        Me.Panel3.Controls.Add(Me.cmdPVLocalizaciones)
        Me.Panel3.Controls.Add(Me.txtLocalizacionDefault)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.lblNombreAlmacenDefault)
        Me.Panel3.Controls.Add(Me.cmdPVAlmacenes)
        Me.Panel3.Controls.Add(Me.txtAlmaceDefault)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.lblNombreUnidadDeMedida)
        Me.Panel3.Controls.Add(Me.cmdPVUnidadDeMedida)
        Me.Panel3.Controls.Add(Me.txtUnidadDeMedida)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.lblNombreDeCategoria)
        Me.Panel3.Controls.Add(Me.txtCodFabricante)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.txtCodBarras)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.cmdPVCategorias)
        Me.Panel3.Controls.Add(Me.txtCategoriaID)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.lblStatus)
        Me.Panel3.Controls.Add(Me.cboStatus)
        Me.Panel3.Controls.Add(Me.txtDescripcion)
        Me.Panel3.Controls.Add(Me.lblNombre)
        Me.Panel3.Controls.Add(Me.cmdPVArticulos)
        Me.Panel3.Controls.Add(Me.txtArticuloID)
        Me.Panel3.Controls.Add(Me.lblArticuloID)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 26)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(473, 383)
        Me.Panel3.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.numMaximo)
        Me.GroupBox3.Controls.Add(Me.numMinimo)
        Me.GroupBox3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(7, 316)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(455, 56)
        Me.GroupBox3.TabIndex = 28
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Reorden"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(251, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Máximo"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(9, 27)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Mínimo"
        '
        'numMaximo
        '
        Me.numMaximo.DecimalPlaces = 2
        Me.numMaximo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numMaximo.Location = New System.Drawing.Point(337, 18)
        Me.numMaximo.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numMaximo.Name = "numMaximo"
        Me.numMaximo.Size = New System.Drawing.Size(111, 22)
        Me.numMaximo.TabIndex = 3
        Me.numMaximo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numMaximo.ThousandsSeparator = True
        '
        'numMinimo
        '
        Me.numMinimo.DecimalPlaces = 2
        Me.numMinimo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numMinimo.Location = New System.Drawing.Point(109, 18)
        Me.numMinimo.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numMinimo.Name = "numMinimo"
        Me.numMinimo.Size = New System.Drawing.Size(110, 22)
        Me.numMinimo.TabIndex = 1
        Me.numMinimo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numMinimo.ThousandsSeparator = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkPctjeUtilidad)
        Me.GroupBox2.Controls.Add(Me.numPctjeUtilidad)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.numPrecio)
        Me.GroupBox2.Controls.Add(Me.numCosto)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(7, 232)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(455, 78)
        Me.GroupBox2.TabIndex = 27
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Costo/Precio"
        '
        'chkPctjeUtilidad
        '
        Me.chkPctjeUtilidad.AutoSize = True
        Me.chkPctjeUtilidad.Checked = True
        Me.chkPctjeUtilidad.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPctjeUtilidad.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPctjeUtilidad.Location = New System.Drawing.Point(233, 23)
        Me.chkPctjeUtilidad.Name = "chkPctjeUtilidad"
        Me.chkPctjeUtilidad.Size = New System.Drawing.Size(95, 17)
        Me.chkPctjeUtilidad.TabIndex = 2
        Me.chkPctjeUtilidad.Text = "% de Utilidad"
        Me.chkPctjeUtilidad.UseVisualStyleBackColor = True
        '
        'numPctjeUtilidad
        '
        Me.numPctjeUtilidad.DecimalPlaces = 2
        Me.numPctjeUtilidad.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPctjeUtilidad.Location = New System.Drawing.Point(337, 18)
        Me.numPctjeUtilidad.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.numPctjeUtilidad.Name = "numPctjeUtilidad"
        Me.numPctjeUtilidad.Size = New System.Drawing.Size(111, 22)
        Me.numPctjeUtilidad.TabIndex = 3
        Me.numPctjeUtilidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numPctjeUtilidad.ThousandsSeparator = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(251, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 15)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Precio"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(9, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 15)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Costo"
        '
        'numPrecio
        '
        Me.numPrecio.DecimalPlaces = 2
        Me.numPrecio.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPrecio.Location = New System.Drawing.Point(337, 46)
        Me.numPrecio.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numPrecio.Name = "numPrecio"
        Me.numPrecio.Size = New System.Drawing.Size(111, 22)
        Me.numPrecio.TabIndex = 5
        Me.numPrecio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numPrecio.ThousandsSeparator = True
        '
        'numCosto
        '
        Me.numCosto.DecimalPlaces = 2
        Me.numCosto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numCosto.Location = New System.Drawing.Point(109, 18)
        Me.numCosto.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numCosto.Name = "numCosto"
        Me.numCosto.Size = New System.Drawing.Size(110, 22)
        Me.numCosto.TabIndex = 1
        Me.numCosto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCosto.ThousandsSeparator = True
        '
        'lblNombreLocalizacionDefault
        '
        Me.lblNombreLocalizacionDefault.BackColor = System.Drawing.Color.White
        Me.lblNombreLocalizacionDefault.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombreLocalizacionDefault.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblNombreLocalizacionDefault.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNombreLocalizacionDefault.Location = New System.Drawing.Point(234, 148)
        Me.lblNombreLocalizacionDefault.Name = "lblNombreLocalizacionDefault"
        Me.lblNombreLocalizacionDefault.Size = New System.Drawing.Size(223, 21)
        Me.lblNombreLocalizacionDefault.TabIndex = 22
        Me.lblNombreLocalizacionDefault.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdPVLocalizaciones
        '
        Me.cmdPVLocalizaciones.Image = CType(resources.GetObject("cmdPVLocalizaciones.Image"), System.Drawing.Image)
        Me.cmdPVLocalizaciones.Location = New System.Drawing.Point(205, 147)
        Me.cmdPVLocalizaciones.Name = "cmdPVLocalizaciones"
        Me.cmdPVLocalizaciones.Size = New System.Drawing.Size(23, 23)
        Me.cmdPVLocalizaciones.TabIndex = 21
        Me.cmdPVLocalizaciones.UseVisualStyleBackColor = True
        '
        'txtLocalizacionDefault
        '
        Me.txtLocalizacionDefault.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLocalizacionDefault.Location = New System.Drawing.Point(118, 149)
        Me.txtLocalizacionDefault.MaxLength = 10
        Me.txtLocalizacionDefault.Name = "txtLocalizacionDefault"
        Me.txtLocalizacionDefault.Size = New System.Drawing.Size(83, 20)
        Me.txtLocalizacionDefault.TabIndex = 20
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(12, 154)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(99, 15)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "Localizac. Default"
        '
        'lblNombreAlmacenDefault
        '
        Me.lblNombreAlmacenDefault.BackColor = System.Drawing.Color.White
        Me.lblNombreAlmacenDefault.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombreAlmacenDefault.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblNombreAlmacenDefault.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNombreAlmacenDefault.Location = New System.Drawing.Point(234, 121)
        Me.lblNombreAlmacenDefault.Name = "lblNombreAlmacenDefault"
        Me.lblNombreAlmacenDefault.Size = New System.Drawing.Size(223, 21)
        Me.lblNombreAlmacenDefault.TabIndex = 18
        Me.lblNombreAlmacenDefault.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdPVAlmacenes
        '
        Me.cmdPVAlmacenes.Image = CType(resources.GetObject("cmdPVAlmacenes.Image"), System.Drawing.Image)
        Me.cmdPVAlmacenes.Location = New System.Drawing.Point(205, 120)
        Me.cmdPVAlmacenes.Name = "cmdPVAlmacenes"
        Me.cmdPVAlmacenes.Size = New System.Drawing.Size(23, 23)
        Me.cmdPVAlmacenes.TabIndex = 17
        Me.cmdPVAlmacenes.UseVisualStyleBackColor = True
        '
        'txtAlmaceDefault
        '
        Me.txtAlmaceDefault.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAlmaceDefault.Location = New System.Drawing.Point(118, 122)
        Me.txtAlmaceDefault.MaxLength = 10
        Me.txtAlmaceDefault.Name = "txtAlmaceDefault"
        Me.txtAlmaceDefault.Size = New System.Drawing.Size(83, 20)
        Me.txtAlmaceDefault.TabIndex = 16
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(12, 127)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(95, 15)
        Me.Label15.TabIndex = 15
        Me.Label15.Text = "Almacén Default"
        '
        'lblNombreUnidadDeMedida
        '
        Me.lblNombreUnidadDeMedida.BackColor = System.Drawing.Color.White
        Me.lblNombreUnidadDeMedida.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombreUnidadDeMedida.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblNombreUnidadDeMedida.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNombreUnidadDeMedida.Location = New System.Drawing.Point(234, 95)
        Me.lblNombreUnidadDeMedida.Name = "lblNombreUnidadDeMedida"
        Me.lblNombreUnidadDeMedida.Size = New System.Drawing.Size(223, 21)
        Me.lblNombreUnidadDeMedida.TabIndex = 14
        Me.lblNombreUnidadDeMedida.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdPVUnidadDeMedida
        '
        Me.cmdPVUnidadDeMedida.Image = CType(resources.GetObject("cmdPVUnidadDeMedida.Image"), System.Drawing.Image)
        Me.cmdPVUnidadDeMedida.Location = New System.Drawing.Point(205, 94)
        Me.cmdPVUnidadDeMedida.Name = "cmdPVUnidadDeMedida"
        Me.cmdPVUnidadDeMedida.Size = New System.Drawing.Size(23, 23)
        Me.cmdPVUnidadDeMedida.TabIndex = 13
        Me.cmdPVUnidadDeMedida.UseVisualStyleBackColor = True
        '
        'txtUnidadDeMedida
        '
        Me.txtUnidadDeMedida.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUnidadDeMedida.Location = New System.Drawing.Point(118, 96)
        Me.txtUnidadDeMedida.MaxLength = 10
        Me.txtUnidadDeMedida.Name = "txtUnidadDeMedida"
        Me.txtUnidadDeMedida.Size = New System.Drawing.Size(83, 20)
        Me.txtUnidadDeMedida.TabIndex = 12
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(12, 101)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(104, 15)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "Unidad de Medida"
        '
        'lblNombreDeCategoria
        '
        Me.lblNombreDeCategoria.BackColor = System.Drawing.Color.White
        Me.lblNombreDeCategoria.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombreDeCategoria.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblNombreDeCategoria.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNombreDeCategoria.Location = New System.Drawing.Point(234, 68)
        Me.lblNombreDeCategoria.Name = "lblNombreDeCategoria"
        Me.lblNombreDeCategoria.Size = New System.Drawing.Size(223, 21)
        Me.lblNombreDeCategoria.TabIndex = 10
        Me.lblNombreDeCategoria.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCodFabricante
        '
        Me.txtCodFabricante.Location = New System.Drawing.Point(118, 201)
        Me.txtCodFabricante.MaxLength = 100
        Me.txtCodFabricante.Name = "txtCodFabricante"
        Me.txtCodFabricante.Size = New System.Drawing.Size(339, 20)
        Me.txtCodFabricante.TabIndex = 26
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(12, 206)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(106, 15)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "Cod. de Fabircante"
        '
        'txtCodBarras
        '
        Me.txtCodBarras.Location = New System.Drawing.Point(118, 175)
        Me.txtCodBarras.MaxLength = 100
        Me.txtCodBarras.Name = "txtCodBarras"
        Me.txtCodBarras.Size = New System.Drawing.Size(339, 20)
        Me.txtCodBarras.TabIndex = 24
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(12, 180)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(83, 15)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "Cód. de Barras"
        '
        'cmdPVCategorias
        '
        Me.cmdPVCategorias.Image = CType(resources.GetObject("cmdPVCategorias.Image"), System.Drawing.Image)
        Me.cmdPVCategorias.Location = New System.Drawing.Point(205, 67)
        Me.cmdPVCategorias.Name = "cmdPVCategorias"
        Me.cmdPVCategorias.Size = New System.Drawing.Size(23, 23)
        Me.cmdPVCategorias.TabIndex = 9
        Me.cmdPVCategorias.UseVisualStyleBackColor = True
        '
        'txtCategoriaID
        '
        Me.txtCategoriaID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCategoriaID.Location = New System.Drawing.Point(118, 69)
        Me.txtCategoriaID.MaxLength = 10
        Me.txtCategoriaID.Name = "txtCategoriaID"
        Me.txtCategoriaID.Size = New System.Drawing.Size(83, 20)
        Me.txtCategoriaID.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 15)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Categoria"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(260, 26)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(37, 13)
        Me.lblStatus.TabIndex = 3
        Me.lblStatus.Text = "Status"
        '
        'cboStatus
        '
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Items.AddRange(New Object() {"Activo", "Inactivo"})
        Me.cboStatus.Location = New System.Drawing.Point(346, 18)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(111, 21)
        Me.cboStatus.TabIndex = 4
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Location = New System.Drawing.Point(118, 43)
        Me.txtDescripcion.MaxLength = 100
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(339, 20)
        Me.txtDescripcion.TabIndex = 6
        '
        'lblNombre
        '
        Me.lblNombre.AutoSize = True
        Me.lblNombre.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombre.Location = New System.Drawing.Point(12, 50)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(69, 15)
        Me.lblNombre.TabIndex = 5
        Me.lblNombre.Text = "Descripción"
        '
        'cmdPVArticulos
        '
        Me.cmdPVArticulos.Image = CType(resources.GetObject("cmdPVArticulos.Image"), System.Drawing.Image)
        Me.cmdPVArticulos.Location = New System.Drawing.Point(205, 17)
        Me.cmdPVArticulos.Name = "cmdPVArticulos"
        Me.cmdPVArticulos.Size = New System.Drawing.Size(23, 23)
        Me.cmdPVArticulos.TabIndex = 2
        Me.cmdPVArticulos.UseVisualStyleBackColor = True
        '
        'txtArticuloID
        '
        Me.txtArticuloID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtArticuloID.Location = New System.Drawing.Point(118, 18)
        Me.txtArticuloID.MaxLength = 10
        Me.txtArticuloID.Name = "txtArticuloID"
        Me.txtArticuloID.Size = New System.Drawing.Size(83, 20)
        Me.txtArticuloID.TabIndex = 1
        '
        'lblArticuloID
        '
        Me.lblArticuloID.AutoSize = True
        Me.lblArticuloID.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArticuloID.Location = New System.Drawing.Point(12, 26)
        Me.lblArticuloID.Name = "lblArticuloID"
        Me.lblArticuloID.Size = New System.Drawing.Size(97, 15)
        Me.lblArticuloID.TabIndex = 0
        Me.lblArticuloID.Text = "Cla&ve de Artículo"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.TabControl1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(473, 26)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(389, 383)
        Me.Panel4.TabIndex = 5
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(389, 383)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.Panel14)
        Me.TabPage1.Controls.Add(Me.ToolStrip4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(381, 357)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Imagenes de Artículo"
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.White
        Me.Panel14.Controls.Add(Me.Panel7)
        Me.Panel14.Controls.Add(Me.Panel8)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel14.Location = New System.Drawing.Point(3, 28)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(375, 326)
        Me.Panel14.TabIndex = 7
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.dgvImagenes)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 199)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(375, 127)
        Me.Panel7.TabIndex = 3
        '
        'dgvImagenes
        '
        Me.dgvImagenes.AllowUserToAddRows = False
        Me.dgvImagenes.AllowUserToDeleteRows = False
        Me.dgvImagenes.AllowUserToOrderColumns = True
        Me.dgvImagenes.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.dgvImagenes.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvImagenes.BackgroundColor = System.Drawing.Color.White
        Me.dgvImagenes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvImagenes.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.InactiveCaption
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvImagenes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvImagenes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvImagenes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvImagenes.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvImagenes.GridColor = System.Drawing.Color.White
        Me.dgvImagenes.Location = New System.Drawing.Point(0, 0)
        Me.dgvImagenes.MultiSelect = False
        Me.dgvImagenes.Name = "dgvImagenes"
        Me.dgvImagenes.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvImagenes.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvImagenes.RowHeadersVisible = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.dgvImagenes.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvImagenes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvImagenes.ShowEditingIcon = False
        Me.dgvImagenes.Size = New System.Drawing.Size(375, 127)
        Me.dgvImagenes.StandardTab = True
        Me.dgvImagenes.TabIndex = 0
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.picImagen)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(375, 199)
        Me.Panel8.TabIndex = 0
        '
        'picImagen
        '
        Me.picImagen.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.picImagen.Image = CType(resources.GetObject("picImagen.Image"), System.Drawing.Image)
        Me.picImagen.Location = New System.Drawing.Point(92, 3)
        Me.picImagen.Name = "picImagen"
        Me.picImagen.Size = New System.Drawing.Size(188, 190)
        Me.picImagen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picImagen.TabIndex = 1
        Me.picImagen.TabStop = False
        '
        'ToolStrip4
        '
        Me.ToolStrip4.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdAgregarImagen, Me.cmdVerImagenTamanoReal, Me.cmdEliminarImagen})
        Me.ToolStrip4.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip4.Name = "ToolStrip4"
        Me.ToolStrip4.Size = New System.Drawing.Size(375, 25)
        Me.ToolStrip4.TabIndex = 0
        Me.ToolStrip4.Text = "ToolStrip4"
        '
        'cmdAgregarImagen
        '
        Me.cmdAgregarImagen.Image = CType(resources.GetObject("cmdAgregarImagen.Image"), System.Drawing.Image)
        Me.cmdAgregarImagen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdAgregarImagen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAgregarImagen.Name = "cmdAgregarImagen"
        Me.cmdAgregarImagen.Size = New System.Drawing.Size(112, 22)
        Me.cmdAgregarImagen.Text = "&Agregar Imagen"
        '
        'cmdVerImagenTamanoReal
        '
        Me.cmdVerImagenTamanoReal.Image = CType(resources.GetObject("cmdVerImagenTamanoReal.Image"), System.Drawing.Image)
        Me.cmdVerImagenTamanoReal.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdVerImagenTamanoReal.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdVerImagenTamanoReal.Name = "cmdVerImagenTamanoReal"
        Me.cmdVerImagenTamanoReal.Size = New System.Drawing.Size(113, 22)
        Me.cmdVerImagenTamanoReal.Text = "A&mpliar Imagen "
        '
        'cmdEliminarImagen
        '
        Me.cmdEliminarImagen.Image = CType(resources.GetObject("cmdEliminarImagen.Image"), System.Drawing.Image)
        Me.cmdEliminarImagen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdEliminarImagen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdEliminarImagen.Name = "cmdEliminarImagen"
        Me.cmdEliminarImagen.Size = New System.Drawing.Size(110, 22)
        Me.cmdEliminarImagen.Text = "&Eliminar Imagen"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(381, 357)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Existencias"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel6)
        Me.GroupBox1.Controls.Add(Me.Panel5)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(375, 351)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Existencias"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.dgvExistencias)
        Me.Panel6.Controls.Add(Me.DataGridView1)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(3, 18)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(369, 292)
        Me.Panel6.TabIndex = 1
        '
        'dgvExistencias
        '
        Me.dgvExistencias.AllowUserToAddRows = False
        Me.dgvExistencias.AllowUserToDeleteRows = False
        Me.dgvExistencias.AllowUserToOrderColumns = True
        Me.dgvExistencias.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.dgvExistencias.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvExistencias.BackgroundColor = System.Drawing.Color.White
        Me.dgvExistencias.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvExistencias.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvExistencias.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvExistencias.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Almacen, Me.Localizacion, Me.Existencia})
        Me.dgvExistencias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvExistencias.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvExistencias.GridColor = System.Drawing.Color.White
        Me.dgvExistencias.Location = New System.Drawing.Point(0, 0)
        Me.dgvExistencias.MultiSelect = False
        Me.dgvExistencias.Name = "dgvExistencias"
        Me.dgvExistencias.ReadOnly = True
        Me.dgvExistencias.RowHeadersVisible = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.dgvExistencias.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvExistencias.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvExistencias.ShowEditingIcon = False
        Me.dgvExistencias.Size = New System.Drawing.Size(369, 292)
        Me.dgvExistencias.StandardTab = True
        Me.dgvExistencias.TabIndex = 19
        '
        'Almacen
        '
        Me.Almacen.HeaderText = "Almacen"
        Me.Almacen.Name = "Almacen"
        Me.Almacen.ReadOnly = True
        Me.Almacen.Width = 130
        '
        'Localizacion
        '
        Me.Localizacion.HeaderText = "Localización"
        Me.Localizacion.Name = "Localizacion"
        Me.Localizacion.ReadOnly = True
        Me.Localizacion.Width = 130
        '
        'Existencia
        '
        Me.Existencia.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = "0"
        Me.Existencia.DefaultCellStyle = DataGridViewCellStyle8
        Me.Existencia.HeaderText = "Existencia"
        Me.Existencia.Name = "Existencia"
        Me.Existencia.ReadOnly = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeRows = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView1.GridColor = System.Drawing.Color.White
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.ShowEditingIcon = False
        Me.DataGridView1.Size = New System.Drawing.Size(369, 292)
        Me.DataGridView1.StandardTab = True
        Me.DataGridView1.TabIndex = 0
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.numExistenciasTotales)
        Me.Panel5.Controls.Add(Me.Label8)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(3, 310)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(369, 38)
        Me.Panel5.TabIndex = 0
        '
        'numExistenciasTotales
        '
        Me.numExistenciasTotales.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numExistenciasTotales.DecimalPlaces = 2
        Me.numExistenciasTotales.Enabled = False
        Me.numExistenciasTotales.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numExistenciasTotales.Location = New System.Drawing.Point(244, 8)
        Me.numExistenciasTotales.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.numExistenciasTotales.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.numExistenciasTotales.Name = "numExistenciasTotales"
        Me.numExistenciasTotales.Size = New System.Drawing.Size(111, 22)
        Me.numExistenciasTotales.TabIndex = 1
        Me.numExistenciasTotales.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(137, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(101, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Existencias Totales"
        '
        'frmArticulos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCerrar
        Me.ClientSize = New System.Drawing.Size(862, 448)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmArticulos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Artículos"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tlsToolBar.ResumeLayout(False)
        Me.tlsToolBar.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.picImagenDefault, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.numMaximo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMinimo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.numPctjeUtilidad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPrecio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCosto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        CType(Me.dgvImagenes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        CType(Me.picImagen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip4.ResumeLayout(False)
        Me.ToolStrip4.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        CType(Me.dgvExistencias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.numExistenciasTotales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tlsToolBar As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdBorrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdCerrar As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents cmdPVCategorias As System.Windows.Forms.Button
    Friend WithEvents txtCategoriaID As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents lblNombre As System.Windows.Forms.Label
    Friend WithEvents cmdPVArticulos As System.Windows.Forms.Button
    Friend WithEvents txtArticuloID As System.Windows.Forms.TextBox
    Friend WithEvents lblArticuloID As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtCodBarras As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtCodFabricante As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblNombreDeCategoria As System.Windows.Forms.Label
    Friend WithEvents lblNombreUnidadDeMedida As System.Windows.Forms.Label
    Friend WithEvents cmdPVUnidadDeMedida As System.Windows.Forms.Button
    Friend WithEvents txtUnidadDeMedida As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblNombreLocalizacionDefault As System.Windows.Forms.Label
    Friend WithEvents cmdPVLocalizaciones As System.Windows.Forms.Button
    Friend WithEvents txtLocalizacionDefault As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblNombreAlmacenDefault As System.Windows.Forms.Label
    Friend WithEvents cmdPVAlmacenes As System.Windows.Forms.Button
    Friend WithEvents txtAlmaceDefault As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents numExistenciasTotales As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dgvExistencias As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents numMaximo As System.Windows.Forms.NumericUpDown
    Friend WithEvents numMinimo As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkPctjeUtilidad As System.Windows.Forms.CheckBox
    Friend WithEvents numPctjeUtilidad As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents numPrecio As System.Windows.Forms.NumericUpDown
    Friend WithEvents numCosto As System.Windows.Forms.NumericUpDown
    Friend WithEvents ToolStrip4 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdAgregarImagen As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdEliminarImagen As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents cmdVerImagenTamanoReal As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents picImagen As System.Windows.Forms.PictureBox
    Friend WithEvents picImagenDefault As System.Windows.Forms.PictureBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents dgvImagenes As System.Windows.Forms.DataGridView
    Friend WithEvents Almacen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Localizacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Existencia As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
