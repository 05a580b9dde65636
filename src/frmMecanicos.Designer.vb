<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMecanicos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMecanicos))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.tlsToolBar = New System.Windows.Forms.ToolStrip()
        Me.cmdNuevo = New System.Windows.Forms.ToolStripButton()
        Me.cmdCancelar = New System.Windows.Forms.ToolStripButton()
        Me.cmdGuardar = New System.Windows.Forms.ToolStripButton()
        Me.cmdBorrar = New System.Windows.Forms.ToolStripButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdCerrar = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtIdContribuyente = New System.Windows.Forms.TextBox()
        Me.lblRFC = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tbpDatosMecanico = New System.Windows.Forms.TabPage()
        Me.gpoCondDeVenta = New System.Windows.Forms.GroupBox()
        Me.rbPrtjManoObra = New System.Windows.Forms.RadioButton()
        Me.rbImporteTrabajo = New System.Windows.Forms.RadioButton()
        Me.numImporteTrab = New System.Windows.Forms.NumericUpDown()
        Me.numPctjeManOb = New System.Windows.Forms.NumericUpDown()
        Me.gpoDireccion = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTelefono1 = New System.Windows.Forms.TextBox()
        Me.lblTelefono1 = New System.Windows.Forms.Label()
        Me.txtCodPostal = New System.Windows.Forms.TextBox()
        Me.lblCodigoPostal = New System.Windows.Forms.Label()
        Me.txtCiudad = New System.Windows.Forms.TextBox()
        Me.lblCiudad = New System.Windows.Forms.Label()
        Me.txtDireccion1 = New System.Windows.Forms.TextBox()
        Me.lblDireccion1 = New System.Windows.Forms.Label()
        Me.tbpObservaciones = New System.Windows.Forms.TabPage()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.txtObservaciones = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.tlsObservaciones = New System.Windows.Forms.ToolStrip()
        Me.cmdAgregarUsuario = New System.Windows.Forms.ToolStripButton()
        Me.cmdAgregarFecha = New System.Windows.Forms.ToolStripButton()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.lblNombre = New System.Windows.Forms.Label()
        Me.cmdPVMecanicos = New System.Windows.Forms.Button()
        Me.txtMecanicoID = New System.Windows.Forms.TextBox()
        Me.lblMecanicoID = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.tlsToolBar.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tbpDatosMecanico.SuspendLayout()
        Me.gpoCondDeVenta.SuspendLayout()
        CType(Me.numImporteTrab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPctjeManOb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpoDireccion.SuspendLayout()
        Me.tbpObservaciones.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.tlsObservaciones.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.tlsToolBar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(545, 29)
        Me.Panel1.TabIndex = 0
        '
        'tlsToolBar
        '
        Me.tlsToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdNuevo, Me.cmdCancelar, Me.cmdGuardar, Me.cmdBorrar})
        Me.tlsToolBar.Location = New System.Drawing.Point(0, 0)
        Me.tlsToolBar.Name = "tlsToolBar"
        Me.tlsToolBar.Size = New System.Drawing.Size(545, 25)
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
        Me.Panel2.Controls.Add(Me.cmdCerrar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 358)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(545, 45)
        Me.Panel2.TabIndex = 1
        '
        'cmdCerrar
        '
        Me.cmdCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCerrar.Location = New System.Drawing.Point(446, 8)
        Me.cmdCerrar.Name = "cmdCerrar"
        Me.cmdCerrar.Size = New System.Drawing.Size(85, 27)
        Me.cmdCerrar.TabIndex = 0
        Me.cmdCerrar.Text = "Cerrar"
        Me.cmdCerrar.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.txtIdContribuyente)
        Me.Panel3.Controls.Add(Me.lblRFC)
        Me.Panel3.Controls.Add(Me.TabControl1)
        Me.Panel3.Controls.Add(Me.lblStatus)
        Me.Panel3.Controls.Add(Me.cboStatus)
        Me.Panel3.Controls.Add(Me.txtNombre)
        Me.Panel3.Controls.Add(Me.lblNombre)
        Me.Panel3.Controls.Add(Me.cmdPVMecanicos)
        Me.Panel3.Controls.Add(Me.txtMecanicoID)
        Me.Panel3.Controls.Add(Me.lblMecanicoID)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 29)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(545, 329)
        Me.Panel3.TabIndex = 0
        '
        'txtIdContribuyente
        '
        Me.txtIdContribuyente.Location = New System.Drawing.Point(152, 43)
        Me.txtIdContribuyente.MaxLength = 100
        Me.txtIdContribuyente.Name = "txtIdContribuyente"
        Me.txtIdContribuyente.Size = New System.Drawing.Size(127, 23)
        Me.txtIdContribuyente.TabIndex = 6
        '
        'lblRFC
        '
        Me.lblRFC.AutoSize = True
        Me.lblRFC.Location = New System.Drawing.Point(22, 47)
        Me.lblRFC.Name = "lblRFC"
        Me.lblRFC.Size = New System.Drawing.Size(99, 15)
        Me.lblRFC.TabIndex = 5
        Me.lblRFC.Text = "Id Contribuyente:"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tbpDatosMecanico)
        Me.TabControl1.Controls.Add(Me.tbpObservaciones)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TabControl1.Location = New System.Drawing.Point(0, 112)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(545, 217)
        Me.TabControl1.TabIndex = 9
        '
        'tbpDatosMecanico
        '
        Me.tbpDatosMecanico.BackColor = System.Drawing.SystemColors.Control
        Me.tbpDatosMecanico.Controls.Add(Me.gpoCondDeVenta)
        Me.tbpDatosMecanico.Controls.Add(Me.gpoDireccion)
        Me.tbpDatosMecanico.Location = New System.Drawing.Point(4, 24)
        Me.tbpDatosMecanico.Name = "tbpDatosMecanico"
        Me.tbpDatosMecanico.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpDatosMecanico.Size = New System.Drawing.Size(537, 189)
        Me.tbpDatosMecanico.TabIndex = 0
        Me.tbpDatosMecanico.Text = "Datos de Mecánico"
        '
        'gpoCondDeVenta
        '
        Me.gpoCondDeVenta.Controls.Add(Me.rbPrtjManoObra)
        Me.gpoCondDeVenta.Controls.Add(Me.rbImporteTrabajo)
        Me.gpoCondDeVenta.Controls.Add(Me.numImporteTrab)
        Me.gpoCondDeVenta.Controls.Add(Me.numPctjeManOb)
        Me.gpoCondDeVenta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gpoCondDeVenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpoCondDeVenta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.gpoCondDeVenta.Location = New System.Drawing.Point(3, 119)
        Me.gpoCondDeVenta.Name = "gpoCondDeVenta"
        Me.gpoCondDeVenta.Size = New System.Drawing.Size(531, 67)
        Me.gpoCondDeVenta.TabIndex = 1
        Me.gpoCondDeVenta.TabStop = False
        Me.gpoCondDeVenta.Text = "Forma de Pago"
        '
        'rbPrtjManoObra
        '
        Me.rbPrtjManoObra.AutoSize = True
        Me.rbPrtjManoObra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPrtjManoObra.Location = New System.Drawing.Point(17, 28)
        Me.rbPrtjManoObra.Name = "rbPrtjManoObra"
        Me.rbPrtjManoObra.Size = New System.Drawing.Size(92, 17)
        Me.rbPrtjManoObra.TabIndex = 0
        Me.rbPrtjManoObra.Text = "% de M. Obra:"
        Me.rbPrtjManoObra.UseVisualStyleBackColor = True
        '
        'rbImporteTrabajo
        '
        Me.rbImporteTrabajo.AutoSize = True
        Me.rbImporteTrabajo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbImporteTrabajo.Location = New System.Drawing.Point(296, 28)
        Me.rbImporteTrabajo.Name = "rbImporteTrabajo"
        Me.rbImporteTrabajo.Size = New System.Drawing.Size(109, 17)
        Me.rbImporteTrabajo.TabIndex = 2
        Me.rbImporteTrabajo.Text = "Importe X Trabajo"
        Me.rbImporteTrabajo.UseVisualStyleBackColor = True
        '
        'numImporteTrab
        '
        Me.numImporteTrab.DecimalPlaces = 2
        Me.numImporteTrab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numImporteTrab.Location = New System.Drawing.Point(411, 26)
        Me.numImporteTrab.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numImporteTrab.Name = "numImporteTrab"
        Me.numImporteTrab.Size = New System.Drawing.Size(109, 20)
        Me.numImporteTrab.TabIndex = 3
        Me.numImporteTrab.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numImporteTrab.ThousandsSeparator = True
        '
        'numPctjeManOb
        '
        Me.numPctjeManOb.DecimalPlaces = 2
        Me.numPctjeManOb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPctjeManOb.Location = New System.Drawing.Point(143, 26)
        Me.numPctjeManOb.Name = "numPctjeManOb"
        Me.numPctjeManOb.Size = New System.Drawing.Size(132, 20)
        Me.numPctjeManOb.TabIndex = 1
        Me.numPctjeManOb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numPctjeManOb.ThousandsSeparator = True
        '
        'gpoDireccion
        '
        Me.gpoDireccion.Controls.Add(Me.Label9)
        Me.gpoDireccion.Controls.Add(Me.Label7)
        Me.gpoDireccion.Controls.Add(Me.Label5)
        Me.gpoDireccion.Controls.Add(Me.Label3)
        Me.gpoDireccion.Controls.Add(Me.txtTelefono1)
        Me.gpoDireccion.Controls.Add(Me.lblTelefono1)
        Me.gpoDireccion.Controls.Add(Me.txtCodPostal)
        Me.gpoDireccion.Controls.Add(Me.lblCodigoPostal)
        Me.gpoDireccion.Controls.Add(Me.txtCiudad)
        Me.gpoDireccion.Controls.Add(Me.lblCiudad)
        Me.gpoDireccion.Controls.Add(Me.txtDireccion1)
        Me.gpoDireccion.Controls.Add(Me.lblDireccion1)
        Me.gpoDireccion.Dock = System.Windows.Forms.DockStyle.Top
        Me.gpoDireccion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpoDireccion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.gpoDireccion.Location = New System.Drawing.Point(3, 3)
        Me.gpoDireccion.Name = "gpoDireccion"
        Me.gpoDireccion.Size = New System.Drawing.Size(531, 116)
        Me.gpoDireccion.TabIndex = 0
        Me.gpoDireccion.TabStop = False
        Me.gpoDireccion.Text = "Dirección"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Location = New System.Drawing.Point(387, 49)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(11, 13)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "*"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Location = New System.Drawing.Point(62, 74)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(11, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "*"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Location = New System.Drawing.Point(53, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(11, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "*"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(70, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(11, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "*"
        '
        'txtTelefono1
        '
        Me.txtTelefono1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefono1.Location = New System.Drawing.Point(142, 70)
        Me.txtTelefono1.MaxLength = 50
        Me.txtTelefono1.Name = "txtTelefono1"
        Me.txtTelefono1.Size = New System.Drawing.Size(154, 20)
        Me.txtTelefono1.TabIndex = 11
        '
        'lblTelefono1
        '
        Me.lblTelefono1.AutoSize = True
        Me.lblTelefono1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTelefono1.ForeColor = System.Drawing.Color.Black
        Me.lblTelefono1.Location = New System.Drawing.Point(12, 74)
        Me.lblTelefono1.Name = "lblTelefono1"
        Me.lblTelefono1.Size = New System.Drawing.Size(52, 13)
        Me.lblTelefono1.TabIndex = 9
        Me.lblTelefono1.Text = "Teléfono:"
        '
        'txtCodPostal
        '
        Me.txtCodPostal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodPostal.Location = New System.Drawing.Point(411, 45)
        Me.txtCodPostal.MaxLength = 50
        Me.txtCodPostal.Name = "txtCodPostal"
        Me.txtCodPostal.Size = New System.Drawing.Size(109, 20)
        Me.txtCodPostal.TabIndex = 8
        '
        'lblCodigoPostal
        '
        Me.lblCodigoPostal.AutoSize = True
        Me.lblCodigoPostal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodigoPostal.ForeColor = System.Drawing.Color.Black
        Me.lblCodigoPostal.Location = New System.Drawing.Point(313, 49)
        Me.lblCodigoPostal.Name = "lblCodigoPostal"
        Me.lblCodigoPostal.Size = New System.Drawing.Size(75, 13)
        Me.lblCodigoPostal.TabIndex = 6
        Me.lblCodigoPostal.Text = "Código Postal:"
        '
        'txtCiudad
        '
        Me.txtCiudad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCiudad.Location = New System.Drawing.Point(142, 46)
        Me.txtCiudad.MaxLength = 50
        Me.txtCiudad.Name = "txtCiudad"
        Me.txtCiudad.Size = New System.Drawing.Size(154, 20)
        Me.txtCiudad.TabIndex = 5
        '
        'lblCiudad
        '
        Me.lblCiudad.AutoSize = True
        Me.lblCiudad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCiudad.ForeColor = System.Drawing.Color.Black
        Me.lblCiudad.Location = New System.Drawing.Point(12, 50)
        Me.lblCiudad.Name = "lblCiudad"
        Me.lblCiudad.Size = New System.Drawing.Size(40, 13)
        Me.lblCiudad.TabIndex = 3
        Me.lblCiudad.Text = "Ciudad"
        '
        'txtDireccion1
        '
        Me.txtDireccion1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDireccion1.Location = New System.Drawing.Point(142, 22)
        Me.txtDireccion1.MaxLength = 100
        Me.txtDireccion1.Name = "txtDireccion1"
        Me.txtDireccion1.Size = New System.Drawing.Size(378, 20)
        Me.txtDireccion1.TabIndex = 2
        '
        'lblDireccion1
        '
        Me.lblDireccion1.AutoSize = True
        Me.lblDireccion1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDireccion1.ForeColor = System.Drawing.Color.Black
        Me.lblDireccion1.Location = New System.Drawing.Point(12, 26)
        Me.lblDireccion1.Name = "lblDireccion1"
        Me.lblDireccion1.Size = New System.Drawing.Size(61, 13)
        Me.lblDireccion1.TabIndex = 0
        Me.lblDireccion1.Text = "Dirección 1"
        '
        'tbpObservaciones
        '
        Me.tbpObservaciones.BackColor = System.Drawing.SystemColors.Control
        Me.tbpObservaciones.Controls.Add(Me.Panel5)
        Me.tbpObservaciones.Controls.Add(Me.Panel4)
        Me.tbpObservaciones.Location = New System.Drawing.Point(4, 24)
        Me.tbpObservaciones.Name = "tbpObservaciones"
        Me.tbpObservaciones.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpObservaciones.Size = New System.Drawing.Size(537, 189)
        Me.tbpObservaciones.TabIndex = 1
        Me.tbpObservaciones.Text = "Observaciones"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.txtObservaciones)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(3, 32)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(531, 154)
        Me.Panel5.TabIndex = 1
        '
        'txtObservaciones
        '
        Me.txtObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtObservaciones.Location = New System.Drawing.Point(0, 0)
        Me.txtObservaciones.MaxLength = 500
        Me.txtObservaciones.Multiline = True
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtObservaciones.Size = New System.Drawing.Size(531, 154)
        Me.txtObservaciones.TabIndex = 10
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.tlsObservaciones)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(3, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(531, 29)
        Me.Panel4.TabIndex = 0
        '
        'tlsObservaciones
        '
        Me.tlsObservaciones.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdAgregarUsuario, Me.cmdAgregarFecha})
        Me.tlsObservaciones.Location = New System.Drawing.Point(0, 0)
        Me.tlsObservaciones.Name = "tlsObservaciones"
        Me.tlsObservaciones.Size = New System.Drawing.Size(531, 25)
        Me.tlsObservaciones.TabIndex = 1
        Me.tlsObservaciones.Text = "ToolStrip2"
        '
        'cmdAgregarUsuario
        '
        Me.cmdAgregarUsuario.Image = CType(resources.GetObject("cmdAgregarUsuario.Image"), System.Drawing.Image)
        Me.cmdAgregarUsuario.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAgregarUsuario.Name = "cmdAgregarUsuario"
        Me.cmdAgregarUsuario.Size = New System.Drawing.Size(112, 22)
        Me.cmdAgregarUsuario.Text = "Agregar Usuario"
        '
        'cmdAgregarFecha
        '
        Me.cmdAgregarFecha.Image = CType(resources.GetObject("cmdAgregarFecha.Image"), System.Drawing.Image)
        Me.cmdAgregarFecha.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAgregarFecha.Name = "cmdAgregarFecha"
        Me.cmdAgregarFecha.Size = New System.Drawing.Size(103, 22)
        Me.cmdAgregarFecha.Text = "Agregar Fecha"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(373, 22)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(39, 15)
        Me.lblStatus.TabIndex = 3
        Me.lblStatus.Text = "Status"
        '
        'cboStatus
        '
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Items.AddRange(New Object() {"Activo", "Inactivo"})
        Me.cboStatus.Location = New System.Drawing.Point(418, 18)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(109, 23)
        Me.cboStatus.TabIndex = 4
        '
        'txtNombre
        '
        Me.txtNombre.Location = New System.Drawing.Point(152, 70)
        Me.txtNombre.MaxLength = 100
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(375, 23)
        Me.txtNombre.TabIndex = 8
        '
        'lblNombre
        '
        Me.lblNombre.AutoSize = True
        Me.lblNombre.Location = New System.Drawing.Point(22, 74)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(54, 15)
        Me.lblNombre.TabIndex = 7
        Me.lblNombre.Text = "Nombre:"
        '
        'cmdPVMecanicos
        '
        Me.cmdPVMecanicos.Image = CType(resources.GetObject("cmdPVMecanicos.Image"), System.Drawing.Image)
        Me.cmdPVMecanicos.Location = New System.Drawing.Point(254, 15)
        Me.cmdPVMecanicos.Name = "cmdPVMecanicos"
        Me.cmdPVMecanicos.Size = New System.Drawing.Size(25, 25)
        Me.cmdPVMecanicos.TabIndex = 2
        Me.cmdPVMecanicos.UseVisualStyleBackColor = True
        '
        'txtMecanicoID
        '
        Me.txtMecanicoID.Location = New System.Drawing.Point(152, 16)
        Me.txtMecanicoID.MaxLength = 10
        Me.txtMecanicoID.Name = "txtMecanicoID"
        Me.txtMecanicoID.Size = New System.Drawing.Size(99, 23)
        Me.txtMecanicoID.TabIndex = 1
        '
        'lblMecanicoID
        '
        Me.lblMecanicoID.AutoSize = True
        Me.lblMecanicoID.Location = New System.Drawing.Point(22, 20)
        Me.lblMecanicoID.Name = "lblMecanicoID"
        Me.lblMecanicoID.Size = New System.Drawing.Size(110, 15)
        Me.lblMecanicoID.TabIndex = 0
        Me.lblMecanicoID.Text = "Cla&ve de Mecánico:"
        '
        'frmMecanicos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCerrar
        Me.ClientSize = New System.Drawing.Size(545, 403)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMecanicos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mecánicos"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tlsToolBar.ResumeLayout(False)
        Me.tlsToolBar.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tbpDatosMecanico.ResumeLayout(False)
        Me.gpoCondDeVenta.ResumeLayout(False)
        Me.gpoCondDeVenta.PerformLayout()
        CType(Me.numImporteTrab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPctjeManOb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpoDireccion.ResumeLayout(False)
        Me.gpoDireccion.PerformLayout()
        Me.tbpObservaciones.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.tlsObservaciones.ResumeLayout(False)
        Me.tlsObservaciones.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents tlsToolBar As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdBorrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdCerrar As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tbpDatosMecanico As System.Windows.Forms.TabPage
    Friend WithEvents gpoCondDeVenta As System.Windows.Forms.GroupBox
    Friend WithEvents numImporteTrab As System.Windows.Forms.NumericUpDown
    Friend WithEvents numPctjeManOb As System.Windows.Forms.NumericUpDown
    Friend WithEvents gpoDireccion As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTelefono1 As System.Windows.Forms.TextBox
    Friend WithEvents lblTelefono1 As System.Windows.Forms.Label
    Friend WithEvents txtCodPostal As System.Windows.Forms.TextBox
    Friend WithEvents lblCodigoPostal As System.Windows.Forms.Label
    Friend WithEvents txtCiudad As System.Windows.Forms.TextBox
    Friend WithEvents lblCiudad As System.Windows.Forms.Label
    Friend WithEvents txtDireccion1 As System.Windows.Forms.TextBox
    Friend WithEvents lblDireccion1 As System.Windows.Forms.Label
    Friend WithEvents tbpObservaciones As System.Windows.Forms.TabPage
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents txtObservaciones As System.Windows.Forms.TextBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents tlsObservaciones As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdAgregarUsuario As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdAgregarFecha As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents lblNombre As System.Windows.Forms.Label
    Friend WithEvents cmdPVMecanicos As System.Windows.Forms.Button
    Friend WithEvents txtMecanicoID As System.Windows.Forms.TextBox
    Friend WithEvents lblMecanicoID As System.Windows.Forms.Label
    Friend WithEvents txtIdContribuyente As System.Windows.Forms.TextBox
    Friend WithEvents lblRFC As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents rbPrtjManoObra As System.Windows.Forms.RadioButton
    Friend WithEvents rbImporteTrabajo As System.Windows.Forms.RadioButton
End Class
