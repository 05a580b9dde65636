<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmPlantillasDeOrdDeServicio
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPlantillasDeOrdDeServicio))
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdCerrar = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblTipoDeSecuencia = New System.Windows.Forms.Label()
        Me.cboSecDeSeguimiento = New System.Windows.Forms.ComboBox()
        Me.cmdCopiarDatosDePlantilla = New System.Windows.Forms.Button()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.cboSigServicioEn = New System.Windows.Forms.ComboBox()
        Me.lblSigServicioEn = New System.Windows.Forms.Label()
        Me.chkSeguimientoCte = New System.Windows.Forms.CheckBox()
        Me.lblAno = New System.Windows.Forms.Label()
        Me.cboAno = New System.Windows.Forms.ComboBox()
        Me.cboMarca = New System.Windows.Forms.ComboBox()
        Me.cboModelo = New System.Windows.Forms.ComboBox()
        Me.lblModelo = New System.Windows.Forms.Label()
        Me.lblVehiculoMarca = New System.Windows.Forms.Label()
        Me.lblNombre = New System.Windows.Forms.Label()
        Me.lblClavePlantilla = New System.Windows.Forms.Label()
        Me.cmdClavePlantillaPV = New System.Windows.Forms.Button()
        Me.txtPlantillaID = New System.Windows.Forms.TextBox()
        Me.lblDescripcionDelServicio = New System.Windows.Forms.Label()
        Me.txtDescripcionDeServicio = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.dgvRecursos = New System.Windows.Forms.DataGridView()
        Me.tipoDeRecurso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnidadDeMedida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.cmdAgregarRefaccion = New System.Windows.Forms.ToolStripButton()
        Me.cmdAgregarManoDeObra = New System.Windows.Forms.ToolStripButton()
        Me.cmdAgregarOtroGasto = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdEditarRecurso = New System.Windows.Forms.ToolStripButton()
        Me.cmdBorrarRecurso = New System.Windows.Forms.ToolStripButton()
        Me.Panel1.SuspendLayout()
        Me.tlsToolBar.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.dgvRecursos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel1.Controls.Add(Me.tlsToolBar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(680, 26)
        Me.Panel1.TabIndex = 1
        '
        'tlsToolBar
        '
        Me.tlsToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdNuevo, Me.cmdCancelar, Me.cmdGuardar, Me.cmdBorrar, Me.ToolStripSeparator1, Me.ToolStripButton1})
        Me.tlsToolBar.Location = New System.Drawing.Point(0, 0)
        Me.tlsToolBar.Name = "tlsToolBar"
        Me.tlsToolBar.Size = New System.Drawing.Size(680, 25)
        Me.tlsToolBar.TabIndex = 0
        Me.tlsToolBar.Text = "ToolStrip1"
        '
        'cmdNuevo
        '
        Me.cmdNuevo.Image = CType(resources.GetObject("cmdNuevo.Image"), System.Drawing.Image)
        Me.cmdNuevo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdNuevo.Name = "cmdNuevo"
        Me.cmdNuevo.Size = New System.Drawing.Size(62, 22)
        Me.cmdNuevo.Text = "&Nuevo"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Image = CType(resources.GetObject("cmdCancelar.Image"), System.Drawing.Image)
        Me.cmdCancelar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(73, 22)
        Me.cmdCancelar.Text = "&Cancelar"
        '
        'cmdGuardar
        '
        Me.cmdGuardar.Image = CType(resources.GetObject("cmdGuardar.Image"), System.Drawing.Image)
        Me.cmdGuardar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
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
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(73, 22)
        Me.ToolStripButton1.Text = "Imprimir"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmdCerrar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 492)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(680, 45)
        Me.Panel2.TabIndex = 0
        '
        'cmdCerrar
        '
        Me.cmdCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCerrar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCerrar.Location = New System.Drawing.Point(578, 7)
        Me.cmdCerrar.Name = "cmdCerrar"
        Me.cmdCerrar.Size = New System.Drawing.Size(90, 26)
        Me.cmdCerrar.TabIndex = 0
        Me.cmdCerrar.Text = "Cerrar"
        Me.cmdCerrar.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.GroupBox1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 26)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(680, 238)
        Me.Panel3.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblTipoDeSecuencia)
        Me.GroupBox1.Controls.Add(Me.cboSecDeSeguimiento)
        Me.GroupBox1.Controls.Add(Me.cmdCopiarDatosDePlantilla)
        Me.GroupBox1.Controls.Add(Me.txtNombre)
        Me.GroupBox1.Controls.Add(Me.cboSigServicioEn)
        Me.GroupBox1.Controls.Add(Me.lblSigServicioEn)
        Me.GroupBox1.Controls.Add(Me.chkSeguimientoCte)
        Me.GroupBox1.Controls.Add(Me.lblAno)
        Me.GroupBox1.Controls.Add(Me.cboAno)
        Me.GroupBox1.Controls.Add(Me.cboMarca)
        Me.GroupBox1.Controls.Add(Me.cboModelo)
        Me.GroupBox1.Controls.Add(Me.lblModelo)
        Me.GroupBox1.Controls.Add(Me.lblVehiculoMarca)
        Me.GroupBox1.Controls.Add(Me.lblNombre)
        Me.GroupBox1.Controls.Add(Me.lblClavePlantilla)
        Me.GroupBox1.Controls.Add(Me.cmdClavePlantillaPV)
        Me.GroupBox1.Controls.Add(Me.txtPlantillaID)
        Me.GroupBox1.Controls.Add(Me.lblDescripcionDelServicio)
        Me.GroupBox1.Controls.Add(Me.txtDescripcionDeServicio)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(680, 238)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Detalles de la Plantilla"
        '
        'lblTipoDeSecuencia
        '
        Me.lblTipoDeSecuencia.AutoSize = True
        Me.lblTipoDeSecuencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoDeSecuencia.Location = New System.Drawing.Point(13, 209)
        Me.lblTipoDeSecuencia.Name = "lblTipoDeSecuencia"
        Me.lblTipoDeSecuencia.Size = New System.Drawing.Size(114, 15)
        Me.lblTipoDeSecuencia.TabIndex = 17
        Me.lblTipoDeSecuencia.Text = "Sec. de Seguimiento"
        '
        'cboSecDeSeguimiento
        '
        Me.cboSecDeSeguimiento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSecDeSeguimiento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboSecDeSeguimiento.FormattingEnabled = True
        Me.cboSecDeSeguimiento.Items.AddRange(New Object() {"Para Seguimiento de Ordenes de Servicio", "Para Envio directo a Todos los Clientes"})
        Me.cboSecDeSeguimiento.Location = New System.Drawing.Point(147, 202)
        Me.cboSecDeSeguimiento.Name = "cboSecDeSeguimiento"
        Me.cboSecDeSeguimiento.Size = New System.Drawing.Size(521, 23)
        Me.cboSecDeSeguimiento.TabIndex = 18
        '
        'cmdCopiarDatosDePlantilla
        '
        Me.cmdCopiarDatosDePlantilla.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCopiarDatosDePlantilla.Location = New System.Drawing.Point(489, 21)
        Me.cmdCopiarDatosDePlantilla.Name = "cmdCopiarDatosDePlantilla"
        Me.cmdCopiarDatosDePlantilla.Size = New System.Drawing.Size(178, 23)
        Me.cmdCopiarDatosDePlantilla.TabIndex = 3
        Me.cmdCopiarDatosDePlantilla.Text = "Copiar datos de otra Plantilla"
        Me.cmdCopiarDatosDePlantilla.UseVisualStyleBackColor = True
        '
        'txtNombre
        '
        Me.txtNombre.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombre.Location = New System.Drawing.Point(147, 50)
        Me.txtNombre.MaxLength = 100
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(520, 23)
        Me.txtNombre.TabIndex = 5
        '
        'cboSigServicioEn
        '
        Me.cboSigServicioEn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSigServicioEn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboSigServicioEn.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSigServicioEn.FormattingEnabled = True
        Me.cboSigServicioEn.Items.AddRange(New Object() {"Activo", "Inactivo"})
        Me.cboSigServicioEn.Location = New System.Drawing.Point(274, 173)
        Me.cboSigServicioEn.Name = "cboSigServicioEn"
        Me.cboSigServicioEn.Size = New System.Drawing.Size(118, 23)
        Me.cboSigServicioEn.TabIndex = 16
        '
        'lblSigServicioEn
        '
        Me.lblSigServicioEn.AutoSize = True
        Me.lblSigServicioEn.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSigServicioEn.Location = New System.Drawing.Point(183, 179)
        Me.lblSigServicioEn.Name = "lblSigServicioEn"
        Me.lblSigServicioEn.Size = New System.Drawing.Size(85, 15)
        Me.lblSigServicioEn.TabIndex = 15
        Me.lblSigServicioEn.Text = "Sig. servicio en"
        '
        'chkSeguimientoCte
        '
        Me.chkSeguimientoCte.AutoSize = True
        Me.chkSeguimientoCte.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSeguimientoCte.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSeguimientoCte.Location = New System.Drawing.Point(15, 175)
        Me.chkSeguimientoCte.Name = "chkSeguimientoCte"
        Me.chkSeguimientoCte.Size = New System.Drawing.Size(149, 19)
        Me.chkSeguimientoCte.TabIndex = 14
        Me.chkSeguimientoCte.Text = "Seguimiento de Cliente"
        Me.chkSeguimientoCte.UseVisualStyleBackColor = True
        '
        'lblAno
        '
        Me.lblAno.AutoSize = True
        Me.lblAno.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno.Location = New System.Drawing.Point(534, 87)
        Me.lblAno.Name = "lblAno"
        Me.lblAno.Size = New System.Drawing.Size(29, 15)
        Me.lblAno.TabIndex = 10
        Me.lblAno.Text = "Año"
        '
        'cboAno
        '
        Me.cboAno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAno.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboAno.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAno.FormattingEnabled = True
        Me.cboAno.Items.AddRange(New Object() {"Activo", "Inactivo"})
        Me.cboAno.Location = New System.Drawing.Point(578, 79)
        Me.cboAno.Name = "cboAno"
        Me.cboAno.Size = New System.Drawing.Size(90, 23)
        Me.cboAno.TabIndex = 11
        '
        'cboMarca
        '
        Me.cboMarca.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMarca.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboMarca.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMarca.FormattingEnabled = True
        Me.cboMarca.Items.AddRange(New Object() {"Activo", "Inactivo"})
        Me.cboMarca.Location = New System.Drawing.Point(147, 79)
        Me.cboMarca.Name = "cboMarca"
        Me.cboMarca.Size = New System.Drawing.Size(165, 23)
        Me.cboMarca.TabIndex = 7
        '
        'cboModelo
        '
        Me.cboModelo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboModelo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboModelo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboModelo.FormattingEnabled = True
        Me.cboModelo.Items.AddRange(New Object() {"Activo", "Inactivo"})
        Me.cboModelo.Location = New System.Drawing.Point(383, 79)
        Me.cboModelo.Name = "cboModelo"
        Me.cboModelo.Size = New System.Drawing.Size(145, 23)
        Me.cboModelo.TabIndex = 9
        '
        'lblModelo
        '
        Me.lblModelo.AutoSize = True
        Me.lblModelo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModelo.Location = New System.Drawing.Point(329, 87)
        Me.lblModelo.Name = "lblModelo"
        Me.lblModelo.Size = New System.Drawing.Size(48, 15)
        Me.lblModelo.TabIndex = 8
        Me.lblModelo.Text = "Modelo"
        '
        'lblVehiculoMarca
        '
        Me.lblVehiculoMarca.AutoSize = True
        Me.lblVehiculoMarca.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVehiculoMarca.Location = New System.Drawing.Point(12, 87)
        Me.lblVehiculoMarca.Name = "lblVehiculoMarca"
        Me.lblVehiculoMarca.Size = New System.Drawing.Size(114, 15)
        Me.lblVehiculoMarca.TabIndex = 6
        Me.lblVehiculoMarca.Text = "Para Vehículo Marca"
        '
        'lblNombre
        '
        Me.lblNombre.AutoSize = True
        Me.lblNombre.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombre.Location = New System.Drawing.Point(12, 58)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(112, 15)
        Me.lblNombre.TabIndex = 4
        Me.lblNombre.Text = "Nombre de Plantilla"
        '
        'lblClavePlantilla
        '
        Me.lblClavePlantilla.AutoSize = True
        Me.lblClavePlantilla.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClavePlantilla.Location = New System.Drawing.Point(12, 32)
        Me.lblClavePlantilla.Name = "lblClavePlantilla"
        Me.lblClavePlantilla.Size = New System.Drawing.Size(97, 15)
        Me.lblClavePlantilla.TabIndex = 0
        Me.lblClavePlantilla.Text = "Cla&ve de Plantilla"
        '
        'cmdClavePlantillaPV
        '
        Me.cmdClavePlantillaPV.Image = CType(resources.GetObject("cmdClavePlantillaPV.Image"), System.Drawing.Image)
        Me.cmdClavePlantillaPV.Location = New System.Drawing.Point(245, 22)
        Me.cmdClavePlantillaPV.Name = "cmdClavePlantillaPV"
        Me.cmdClavePlantillaPV.Size = New System.Drawing.Size(23, 23)
        Me.cmdClavePlantillaPV.TabIndex = 2
        Me.cmdClavePlantillaPV.UseVisualStyleBackColor = True
        '
        'txtPlantillaID
        '
        Me.txtPlantillaID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPlantillaID.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlantillaID.Location = New System.Drawing.Point(147, 22)
        Me.txtPlantillaID.MaxLength = 10
        Me.txtPlantillaID.Name = "txtPlantillaID"
        Me.txtPlantillaID.Size = New System.Drawing.Size(92, 23)
        Me.txtPlantillaID.TabIndex = 1
        '
        'lblDescripcionDelServicio
        '
        Me.lblDescripcionDelServicio.AutoSize = True
        Me.lblDescripcionDelServicio.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescripcionDelServicio.Location = New System.Drawing.Point(12, 114)
        Me.lblDescripcionDelServicio.Name = "lblDescripcionDelServicio"
        Me.lblDescripcionDelServicio.Size = New System.Drawing.Size(129, 15)
        Me.lblDescripcionDelServicio.TabIndex = 12
        Me.lblDescripcionDelServicio.Text = "Descripción de Servicio"
        '
        'txtDescripcionDeServicio
        '
        Me.txtDescripcionDeServicio.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescripcionDeServicio.Location = New System.Drawing.Point(147, 108)
        Me.txtDescripcionDeServicio.MaxLength = 5000
        Me.txtDescripcionDeServicio.Multiline = True
        Me.txtDescripcionDeServicio.Name = "txtDescripcionDeServicio"
        Me.txtDescripcionDeServicio.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescripcionDeServicio.Size = New System.Drawing.Size(521, 61)
        Me.txtDescripcionDeServicio.TabIndex = 13
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Panel8)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 264)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(680, 228)
        Me.Panel4.TabIndex = 4
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.GroupBox2)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(680, 228)
        Me.Panel8.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel5)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(680, 228)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Recursos Utilizados"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.dgvRecursos)
        Me.Panel5.Controls.Add(Me.Panel9)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(3, 19)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(674, 206)
        Me.Panel5.TabIndex = 0
        '
        'dgvRecursos
        '
        Me.dgvRecursos.AllowUserToAddRows = False
        Me.dgvRecursos.AllowUserToDeleteRows = False
        Me.dgvRecursos.AllowUserToOrderColumns = True
        Me.dgvRecursos.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.dgvRecursos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvRecursos.BackgroundColor = System.Drawing.Color.White
        Me.dgvRecursos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvRecursos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.InactiveCaption
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRecursos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvRecursos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRecursos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.tipoDeRecurso, Me.Codigo, Me.Descripcion, Me.UnidadDeMedida, Me.Cantidad})
        Me.dgvRecursos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvRecursos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvRecursos.GridColor = System.Drawing.Color.White
        Me.dgvRecursos.Location = New System.Drawing.Point(0, 25)
        Me.dgvRecursos.MultiSelect = False
        Me.dgvRecursos.Name = "dgvRecursos"
        Me.dgvRecursos.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRecursos.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvRecursos.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.dgvRecursos.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvRecursos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRecursos.ShowEditingIcon = False
        Me.dgvRecursos.Size = New System.Drawing.Size(674, 181)
        Me.dgvRecursos.StandardTab = True
        Me.dgvRecursos.TabIndex = 0
        '
        'tipoDeRecurso
        '
        Me.tipoDeRecurso.HeaderText = "Recurso"
        Me.tipoDeRecurso.Name = "tipoDeRecurso"
        Me.tipoDeRecurso.ReadOnly = True
        Me.tipoDeRecurso.Width = 110
        '
        'Codigo
        '
        Me.Codigo.HeaderText = "Código"
        Me.Codigo.Name = "Codigo"
        Me.Codigo.ReadOnly = True
        Me.Codigo.Width = 75
        '
        'Descripcion
        '
        Me.Descripcion.HeaderText = "Descripción"
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.ReadOnly = True
        Me.Descripcion.Width = 270
        '
        'UnidadDeMedida
        '
        Me.UnidadDeMedida.HeaderText = "Unidad de Medida"
        Me.UnidadDeMedida.Name = "UnidadDeMedida"
        Me.UnidadDeMedida.ReadOnly = True
        '
        'Cantidad
        '
        Me.Cantidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = "0"
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle4
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.ToolStrip2)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(674, 25)
        Me.Panel9.TabIndex = 2
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdAgregarRefaccion, Me.cmdAgregarManoDeObra, Me.cmdAgregarOtroGasto, Me.ToolStripSeparator3, Me.cmdEditarRecurso, Me.cmdBorrarRecurso})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(674, 25)
        Me.ToolStrip2.TabIndex = 0
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'cmdAgregarRefaccion
        '
        Me.cmdAgregarRefaccion.Image = CType(resources.GetObject("cmdAgregarRefaccion.Image"), System.Drawing.Image)
        Me.cmdAgregarRefaccion.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAgregarRefaccion.Name = "cmdAgregarRefaccion"
        Me.cmdAgregarRefaccion.Size = New System.Drawing.Size(124, 22)
        Me.cmdAgregarRefaccion.Text = "Agregar &Refacción"
        '
        'cmdAgregarManoDeObra
        '
        Me.cmdAgregarManoDeObra.Image = CType(resources.GetObject("cmdAgregarManoDeObra.Image"), System.Drawing.Image)
        Me.cmdAgregarManoDeObra.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAgregarManoDeObra.Name = "cmdAgregarManoDeObra"
        Me.cmdAgregarManoDeObra.Size = New System.Drawing.Size(148, 22)
        Me.cmdAgregarManoDeObra.Text = "Agregar &Mano de Obra"
        '
        'cmdAgregarOtroGasto
        '
        Me.cmdAgregarOtroGasto.Image = CType(resources.GetObject("cmdAgregarOtroGasto.Image"), System.Drawing.Image)
        Me.cmdAgregarOtroGasto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAgregarOtroGasto.Name = "cmdAgregarOtroGasto"
        Me.cmdAgregarOtroGasto.Size = New System.Drawing.Size(139, 22)
        Me.cmdAgregarOtroGasto.Text = "Agregar &Otros Gastos"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'cmdEditarRecurso
        '
        Me.cmdEditarRecurso.Image = CType(resources.GetObject("cmdEditarRecurso.Image"), System.Drawing.Image)
        Me.cmdEditarRecurso.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdEditarRecurso.Name = "cmdEditarRecurso"
        Me.cmdEditarRecurso.Size = New System.Drawing.Size(57, 22)
        Me.cmdEditarRecurso.Text = "&Editar"
        '
        'cmdBorrarRecurso
        '
        Me.cmdBorrarRecurso.Image = CType(resources.GetObject("cmdBorrarRecurso.Image"), System.Drawing.Image)
        Me.cmdBorrarRecurso.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdBorrarRecurso.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdBorrarRecurso.Name = "cmdBorrarRecurso"
        Me.cmdBorrarRecurso.Size = New System.Drawing.Size(56, 22)
        Me.cmdBorrarRecurso.Text = "Borrar"
        '
        'frmPlantillasDeOrdDeServicio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCerrar
        Me.ClientSize = New System.Drawing.Size(680, 537)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPlantillasDeOrdDeServicio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Plantillas de Ordenes de Servicio"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tlsToolBar.ResumeLayout(False)
        Me.tlsToolBar.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        CType(Me.dgvRecursos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents tlsToolBar As ToolStrip
    Friend WithEvents cmdNuevo As ToolStripButton
    Friend WithEvents cmdCancelar As ToolStripButton
    Friend WithEvents cmdGuardar As ToolStripButton
    Friend WithEvents cmdBorrar As ToolStripButton
    Friend WithEvents Panel2 As Panel
    Friend WithEvents cmdCerrar As Button
    Friend WithEvents Panel3 As Panel
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel8 As Panel
    Friend WithEvents cmdClavePlantillaPV As Button
    Friend WithEvents txtPlantillaID As TextBox
    Friend WithEvents lblDescripcionDelServicio As Label
    Friend WithEvents txtDescripcionDeServicio As TextBox
    Friend WithEvents lblNombre As Label
    Friend WithEvents lblClavePlantilla As Label
    Friend WithEvents cboMarca As ComboBox
    Friend WithEvents cboModelo As ComboBox
    Friend WithEvents lblModelo As Label
    Friend WithEvents lblVehiculoMarca As Label
    Friend WithEvents lblAno As Label
    Friend WithEvents cboAno As ComboBox
    Friend WithEvents cboSigServicioEn As ComboBox
    Friend WithEvents lblSigServicioEn As Label
    Friend WithEvents chkSeguimientoCte As CheckBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Panel5 As Panel
    Friend WithEvents dgvRecursos As DataGridView
    Friend WithEvents Panel9 As Panel
    Friend WithEvents ToolStrip2 As ToolStrip
    Friend WithEvents cmdAgregarRefaccion As ToolStripButton
    Friend WithEvents cmdAgregarOtroGasto As ToolStripButton
    Friend WithEvents cmdAgregarManoDeObra As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents cmdEditarRecurso As ToolStripButton
    Friend WithEvents cmdBorrarRecurso As ToolStripButton
    Friend WithEvents txtNombre As TextBox
    Friend WithEvents cmdCopiarDatosDePlantilla As Button
    Friend WithEvents lblTipoDeSecuencia As Label
    Friend WithEvents cboSecDeSeguimiento As ComboBox
    Friend WithEvents tipoDeRecurso As DataGridViewTextBoxColumn
    Friend WithEvents Codigo As DataGridViewTextBoxColumn
    Friend WithEvents Descripcion As DataGridViewTextBoxColumn
    Friend WithEvents UnidadDeMedida As DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As DataGridViewTextBoxColumn
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripButton1 As ToolStripButton
End Class
