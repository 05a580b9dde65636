<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProveedores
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.tlsToolBar = New System.Windows.Forms.ToolStrip()
        Me.cmdNuevo = New System.Windows.Forms.ToolStripButton()
        Me.cmdCancelar = New System.Windows.Forms.ToolStripButton()
        Me.cmdGuardar = New System.Windows.Forms.ToolStripButton()
        Me.cmdBorrar = New System.Windows.Forms.ToolStripButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdCerrar = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblProveedorID = New System.Windows.Forms.Label()
        Me.txtProveedorID = New System.Windows.Forms.TextBox()
        Me.cmdPVProveedores = New System.Windows.Forms.Button()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.lblRegContribuyente = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtRegContribuyente = New System.Windows.Forms.TextBox()
        Me.lblNombre = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tbpDatosProveedor = New System.Windows.Forms.TabPage()
        Me.gpoCondDeCompra = New System.Windows.Forms.GroupBox()
        Me.gpoContacto = New System.Windows.Forms.GroupBox()
        Me.gpoDireccion = New System.Windows.Forms.GroupBox()
        Me.lblDireccion1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDireccion = New System.Windows.Forms.TextBox()
        Me.lblDireccion2 = New System.Windows.Forms.Label()
        Me.txtDireccion2 = New System.Windows.Forms.TextBox()
        Me.lblCiudad = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCiudad = New System.Windows.Forms.TextBox()
        Me.lblEstado = New System.Windows.Forms.Label()
        Me.txtEstado = New System.Windows.Forms.TextBox()
        Me.lblCodigoPostal = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCodPostal = New System.Windows.Forms.TextBox()
        Me.lblPais = New System.Windows.Forms.Label()
        Me.txtPais = New System.Windows.Forms.TextBox()
        Me.lblTelefono1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTelefono = New System.Windows.Forms.TextBox()
        Me.lblTelefono2 = New System.Windows.Forms.Label()
        Me.txtTelefono2 = New System.Windows.Forms.TextBox()
        Me.lblContacto = New System.Windows.Forms.Label()
        Me.txtContacto = New System.Windows.Forms.TextBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.lblPctjeDescuento = New System.Windows.Forms.Label()
        Me.numPctjeDescuento = New System.Windows.Forms.NumericUpDown()
        Me.lblDiasDeCredito = New System.Windows.Forms.Label()
        Me.numDiasCredito = New System.Windows.Forms.NumericUpDown()
        Me.lblLimiteCredito = New System.Windows.Forms.Label()
        Me.numLimiteCredito = New System.Windows.Forms.NumericUpDown()
        Me.lblCreditoDisponible = New System.Windows.Forms.Label()
        Me.numCreditoDisponible = New System.Windows.Forms.NumericUpDown()
        Me.tbpObservaciones = New System.Windows.Forms.TabPage()
        Me.txtObservaciones = New System.Windows.Forms.TextBox()
        Me.Panel1.SuspendLayout()
        Me.tlsToolBar.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tbpDatosProveedor.SuspendLayout()
        Me.gpoCondDeCompra.SuspendLayout()
        Me.gpoContacto.SuspendLayout()
        Me.gpoDireccion.SuspendLayout()
        Me.tbpObservaciones.SuspendLayout()
        CType(Me.numPctjeDescuento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDiasCredito, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLimiteCredito, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCreditoDisponible, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.tlsToolBar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(560, 29)
        Me.Panel1.TabIndex = 0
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
        Me.cmdNuevo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdNuevo.Name = "cmdNuevo"
        Me.cmdNuevo.Size = New System.Drawing.Size(46, 22)
        Me.cmdNuevo.Text = "&Nuevo"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(57, 22)
        Me.cmdCancelar.Text = "&Cancelar"
        '
        'cmdGuardar
        '
        Me.cmdGuardar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdGuardar.Name = "cmdGuardar"
        Me.cmdGuardar.Size = New System.Drawing.Size(53, 22)
        Me.cmdGuardar.Text = "&Guardar"
        '
        'cmdBorrar
        '
        Me.cmdBorrar.Enabled = False
        Me.cmdBorrar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdBorrar.Name = "cmdBorrar"
        Me.cmdBorrar.Size = New System.Drawing.Size(43, 22)
        Me.cmdBorrar.Text = "&Borrar"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmdCerrar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 463)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(560, 45)
        Me.Panel2.TabIndex = 1
        '
        'cmdCerrar
        '
        Me.cmdCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCerrar.Location = New System.Drawing.Point(461, 8)
        Me.cmdCerrar.Name = "cmdCerrar"
        Me.cmdCerrar.Size = New System.Drawing.Size(85, 27)
        Me.cmdCerrar.TabIndex = 0
        Me.cmdCerrar.Text = "Cerrar"
        Me.cmdCerrar.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lblProveedorID)
        Me.Panel3.Controls.Add(Me.txtProveedorID)
        Me.Panel3.Controls.Add(Me.cmdPVProveedores)
        Me.Panel3.Controls.Add(Me.lblStatus)
        Me.Panel3.Controls.Add(Me.cboStatus)
        Me.Panel3.Controls.Add(Me.lblRegContribuyente)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.txtRegContribuyente)
        Me.Panel3.Controls.Add(Me.lblNombre)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.txtNombre)
        Me.Panel3.Controls.Add(Me.TabControl1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 29)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(560, 434)
        Me.Panel3.TabIndex = 0
        '
        'lblProveedorID
        '
        Me.lblProveedorID.AutoSize = True
        Me.lblProveedorID.Location = New System.Drawing.Point(22, 20)
        Me.lblProveedorID.Name = "lblProveedorID"
        Me.lblProveedorID.Size = New System.Drawing.Size(123, 15)
        Me.lblProveedorID.TabIndex = 0
        Me.lblProveedorID.Text = "Cla&ve de Proveedor:"
        '
        'txtProveedorID
        '
        Me.txtProveedorID.Location = New System.Drawing.Point(152, 16)
        Me.txtProveedorID.MaxLength = 10
        Me.txtProveedorID.Name = "txtProveedorID"
        Me.txtProveedorID.Size = New System.Drawing.Size(99, 23)
        Me.txtProveedorID.TabIndex = 1
        '
        'cmdPVProveedores
        '
        Me.cmdPVProveedores.Location = New System.Drawing.Point(254, 15)
        Me.cmdPVProveedores.Name = "cmdPVProveedores"
        Me.cmdPVProveedores.Size = New System.Drawing.Size(25, 25)
        Me.cmdPVProveedores.TabIndex = 2
        Me.cmdPVProveedores.Text = "..."
        Me.cmdPVProveedores.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(373, 20)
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
        Me.cboStatus.Location = New System.Drawing.Point(418, 16)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(109, 23)
        Me.cboStatus.TabIndex = 4
        '
        'lblRegContribuyente
        '
        Me.lblRegContribuyente.AutoSize = True
        Me.lblRegContribuyente.Location = New System.Drawing.Point(22, 47)
        Me.lblRegContribuyente.Name = "lblRegContribuyente"
        Me.lblRegContribuyente.Size = New System.Drawing.Size(113, 15)
        Me.lblRegContribuyente.TabIndex = 5
        Me.lblRegContribuyente.Text = "Reg. Contribuyente:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(138, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(12, 15)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "*"
        '
        'txtRegContribuyente
        '
        Me.txtRegContribuyente.Location = New System.Drawing.Point(152, 43)
        Me.txtRegContribuyente.MaxLength = 50
        Me.txtRegContribuyente.Name = "txtRegContribuyente"
        Me.txtRegContribuyente.Size = New System.Drawing.Size(127, 23)
        Me.txtRegContribuyente.TabIndex = 6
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
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(138, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(12, 15)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "*"
        '
        'txtNombre
        '
        Me.txtNombre.Location = New System.Drawing.Point(152, 70)
        Me.txtNombre.MaxLength = 100
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(375, 23)
        Me.txtNombre.TabIndex = 8
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tbpDatosProveedor)
        Me.TabControl1.Controls.Add(Me.tbpObservaciones)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TabControl1.Location = New System.Drawing.Point(0, 104)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(560, 330)
        Me.TabControl1.TabIndex = 9
        '
        'tbpDatosProveedor
        '
        Me.tbpDatosProveedor.BackColor = System.Drawing.SystemColors.Control
        Me.tbpDatosProveedor.Controls.Add(Me.gpoCondDeCompra)
        Me.tbpDatosProveedor.Controls.Add(Me.gpoContacto)
        Me.tbpDatosProveedor.Controls.Add(Me.gpoDireccion)
        Me.tbpDatosProveedor.Location = New System.Drawing.Point(4, 24)
        Me.tbpDatosProveedor.Name = "tbpDatosProveedor"
        Me.tbpDatosProveedor.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpDatosProveedor.Size = New System.Drawing.Size(552, 302)
        Me.tbpDatosProveedor.TabIndex = 0
        Me.tbpDatosProveedor.Text = "Datos del Proveedor"
        '
        'gpoCondDeCompra
        '
        Me.gpoCondDeCompra.Controls.Add(Me.lblPctjeDescuento)
        Me.gpoCondDeCompra.Controls.Add(Me.numPctjeDescuento)
        Me.gpoCondDeCompra.Controls.Add(Me.lblDiasDeCredito)
        Me.gpoCondDeCompra.Controls.Add(Me.numDiasCredito)
        Me.gpoCondDeCompra.Controls.Add(Me.lblLimiteCredito)
        Me.gpoCondDeCompra.Controls.Add(Me.numLimiteCredito)
        Me.gpoCondDeCompra.Controls.Add(Me.lblCreditoDisponible)
        Me.gpoCondDeCompra.Controls.Add(Me.numCreditoDisponible)
        Me.gpoCondDeCompra.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gpoCondDeCompra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpoCondDeCompra.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.gpoCondDeCompra.Location = New System.Drawing.Point(3, 225)
        Me.gpoCondDeCompra.Name = "gpoCondDeCompra"
        Me.gpoCondDeCompra.Size = New System.Drawing.Size(546, 74)
        Me.gpoCondDeCompra.TabIndex = 2
        Me.gpoCondDeCompra.TabStop = False
        Me.gpoCondDeCompra.Text = "Condiciones de Compra"
        '
        'gpoContacto
        '
        Me.gpoContacto.Controls.Add(Me.lblContacto)
        Me.gpoContacto.Controls.Add(Me.txtContacto)
        Me.gpoContacto.Controls.Add(Me.lblEmail)
        Me.gpoContacto.Controls.Add(Me.txtEmail)
        Me.gpoContacto.Dock = System.Windows.Forms.DockStyle.Top
        Me.gpoContacto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpoContacto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.gpoContacto.Location = New System.Drawing.Point(3, 149)
        Me.gpoContacto.Name = "gpoContacto"
        Me.gpoContacto.Size = New System.Drawing.Size(546, 76)
        Me.gpoContacto.TabIndex = 1
        Me.gpoContacto.TabStop = False
        Me.gpoContacto.Text = "Contacto"
        '
        'gpoDireccion
        '
        Me.gpoDireccion.Controls.Add(Me.lblDireccion1)
        Me.gpoDireccion.Controls.Add(Me.Label3)
        Me.gpoDireccion.Controls.Add(Me.txtDireccion)
        Me.gpoDireccion.Controls.Add(Me.lblDireccion2)
        Me.gpoDireccion.Controls.Add(Me.txtDireccion2)
        Me.gpoDireccion.Controls.Add(Me.lblCiudad)
        Me.gpoDireccion.Controls.Add(Me.Label4)
        Me.gpoDireccion.Controls.Add(Me.txtCiudad)
        Me.gpoDireccion.Controls.Add(Me.lblEstado)
        Me.gpoDireccion.Controls.Add(Me.txtEstado)
        Me.gpoDireccion.Controls.Add(Me.lblCodigoPostal)
        Me.gpoDireccion.Controls.Add(Me.Label5)
        Me.gpoDireccion.Controls.Add(Me.txtCodPostal)
        Me.gpoDireccion.Controls.Add(Me.lblPais)
        Me.gpoDireccion.Controls.Add(Me.txtPais)
        Me.gpoDireccion.Controls.Add(Me.lblTelefono1)
        Me.gpoDireccion.Controls.Add(Me.Label6)
        Me.gpoDireccion.Controls.Add(Me.txtTelefono)
        Me.gpoDireccion.Controls.Add(Me.lblTelefono2)
        Me.gpoDireccion.Controls.Add(Me.txtTelefono2)
        Me.gpoDireccion.Dock = System.Windows.Forms.DockStyle.Top
        Me.gpoDireccion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpoDireccion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.gpoDireccion.Location = New System.Drawing.Point(3, 3)
        Me.gpoDireccion.Name = "gpoDireccion"
        Me.gpoDireccion.Size = New System.Drawing.Size(546, 146)
        Me.gpoDireccion.TabIndex = 0
        Me.gpoDireccion.TabStop = False
        Me.gpoDireccion.Text = "Dirección"
        '
        'lblDireccion1
        '
        Me.lblDireccion1.AutoSize = True
        Me.lblDireccion1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDireccion1.ForeColor = System.Drawing.Color.Black
        Me.lblDireccion1.Location = New System.Drawing.Point(12, 24)
        Me.lblDireccion1.Name = "lblDireccion1"
        Me.lblDireccion1.Size = New System.Drawing.Size(61, 13)
        Me.lblDireccion1.TabIndex = 0
        Me.lblDireccion1.Text = "Dirección 1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(86, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(11, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "*"
        '
        'txtDireccion
        '
        Me.txtDireccion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDireccion.Location = New System.Drawing.Point(100, 20)
        Me.txtDireccion.MaxLength = 100
        Me.txtDireccion.Name = "txtDireccion"
        Me.txtDireccion.Size = New System.Drawing.Size(430, 20)
        Me.txtDireccion.TabIndex = 2
        '
        'lblDireccion2
        '
        Me.lblDireccion2.AutoSize = True
        Me.lblDireccion2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDireccion2.ForeColor = System.Drawing.Color.Black
        Me.lblDireccion2.Location = New System.Drawing.Point(12, 48)
        Me.lblDireccion2.Name = "lblDireccion2"
        Me.lblDireccion2.Size = New System.Drawing.Size(61, 13)
        Me.lblDireccion2.TabIndex = 3
        Me.lblDireccion2.Text = "Dirección 2"
        '
        'txtDireccion2
        '
        Me.txtDireccion2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDireccion2.Location = New System.Drawing.Point(100, 44)
        Me.txtDireccion2.MaxLength = 100
        Me.txtDireccion2.Name = "txtDireccion2"
        Me.txtDireccion2.Size = New System.Drawing.Size(430, 20)
        Me.txtDireccion2.TabIndex = 4
        '
        'lblCiudad
        '
        Me.lblCiudad.AutoSize = True
        Me.lblCiudad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCiudad.ForeColor = System.Drawing.Color.Black
        Me.lblCiudad.Location = New System.Drawing.Point(12, 72)
        Me.lblCiudad.Name = "lblCiudad"
        Me.lblCiudad.Size = New System.Drawing.Size(40, 13)
        Me.lblCiudad.TabIndex = 5
        Me.lblCiudad.Text = "Ciudad"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Location = New System.Drawing.Point(86, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(11, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "*"
        '
        'txtCiudad
        '
        Me.txtCiudad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCiudad.Location = New System.Drawing.Point(100, 68)
        Me.txtCiudad.MaxLength = 50
        Me.txtCiudad.Name = "txtCiudad"
        Me.txtCiudad.Size = New System.Drawing.Size(170, 20)
        Me.txtCiudad.TabIndex = 7
        '
        'lblEstado
        '
        Me.lblEstado.AutoSize = True
        Me.lblEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstado.ForeColor = System.Drawing.Color.Black
        Me.lblEstado.Location = New System.Drawing.Point(280, 72)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(40, 13)
        Me.lblEstado.TabIndex = 8
        Me.lblEstado.Text = "Estado"
        '
        'txtEstado
        '
        Me.txtEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEstado.Location = New System.Drawing.Point(390, 68)
        Me.txtEstado.MaxLength = 50
        Me.txtEstado.Name = "txtEstado"
        Me.txtEstado.Size = New System.Drawing.Size(140, 20)
        Me.txtEstado.TabIndex = 9
        '
        'lblCodigoPostal
        '
        Me.lblCodigoPostal.AutoSize = True
        Me.lblCodigoPostal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodigoPostal.ForeColor = System.Drawing.Color.Black
        Me.lblCodigoPostal.Location = New System.Drawing.Point(12, 96)
        Me.lblCodigoPostal.Name = "lblCodigoPostal"
        Me.lblCodigoPostal.Size = New System.Drawing.Size(72, 13)
        Me.lblCodigoPostal.TabIndex = 10
        Me.lblCodigoPostal.Text = "Código Postal"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Location = New System.Drawing.Point(86, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(11, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "*"
        '
        'txtCodPostal
        '
        Me.txtCodPostal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodPostal.Location = New System.Drawing.Point(100, 92)
        Me.txtCodPostal.MaxLength = 50
        Me.txtCodPostal.Name = "txtCodPostal"
        Me.txtCodPostal.Size = New System.Drawing.Size(170, 20)
        Me.txtCodPostal.TabIndex = 12
        '
        'lblPais
        '
        Me.lblPais.AutoSize = True
        Me.lblPais.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPais.ForeColor = System.Drawing.Color.Black
        Me.lblPais.Location = New System.Drawing.Point(280, 96)
        Me.lblPais.Name = "lblPais"
        Me.lblPais.Size = New System.Drawing.Size(29, 13)
        Me.lblPais.TabIndex = 13
        Me.lblPais.Text = "País"
        '
        'txtPais
        '
        Me.txtPais.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPais.Location = New System.Drawing.Point(390, 92)
        Me.txtPais.MaxLength = 50
        Me.txtPais.Name = "txtPais"
        Me.txtPais.Size = New System.Drawing.Size(140, 20)
        Me.txtPais.TabIndex = 14
        '
        'lblTelefono1
        '
        Me.lblTelefono1.AutoSize = True
        Me.lblTelefono1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTelefono1.ForeColor = System.Drawing.Color.Black
        Me.lblTelefono1.Location = New System.Drawing.Point(12, 120)
        Me.lblTelefono1.Name = "lblTelefono1"
        Me.lblTelefono1.Size = New System.Drawing.Size(58, 13)
        Me.lblTelefono1.TabIndex = 15
        Me.lblTelefono1.Text = "Teléfono 1"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Location = New System.Drawing.Point(86, 120)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(11, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "*"
        '
        'txtTelefono
        '
        Me.txtTelefono.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefono.Location = New System.Drawing.Point(100, 116)
        Me.txtTelefono.MaxLength = 50
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.Size = New System.Drawing.Size(170, 20)
        Me.txtTelefono.TabIndex = 17
        '
        'lblTelefono2
        '
        Me.lblTelefono2.AutoSize = True
        Me.lblTelefono2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTelefono2.ForeColor = System.Drawing.Color.Black
        Me.lblTelefono2.Location = New System.Drawing.Point(280, 120)
        Me.lblTelefono2.Name = "lblTelefono2"
        Me.lblTelefono2.Size = New System.Drawing.Size(58, 13)
        Me.lblTelefono2.TabIndex = 18
        Me.lblTelefono2.Text = "Teléfono 2"
        '
        'txtTelefono2
        '
        Me.txtTelefono2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefono2.Location = New System.Drawing.Point(390, 116)
        Me.txtTelefono2.MaxLength = 50
        Me.txtTelefono2.Name = "txtTelefono2"
        Me.txtTelefono2.Size = New System.Drawing.Size(140, 20)
        Me.txtTelefono2.TabIndex = 19
        '
        'lblContacto
        '
        Me.lblContacto.AutoSize = True
        Me.lblContacto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContacto.ForeColor = System.Drawing.Color.Black
        Me.lblContacto.Location = New System.Drawing.Point(12, 24)
        Me.lblContacto.Name = "lblContacto"
        Me.lblContacto.Size = New System.Drawing.Size(50, 13)
        Me.lblContacto.TabIndex = 0
        Me.lblContacto.Text = "Contacto"
        '
        'txtContacto
        '
        Me.txtContacto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContacto.Location = New System.Drawing.Point(100, 20)
        Me.txtContacto.MaxLength = 100
        Me.txtContacto.Name = "txtContacto"
        Me.txtContacto.Size = New System.Drawing.Size(430, 20)
        Me.txtContacto.TabIndex = 1
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.ForeColor = System.Drawing.Color.Black
        Me.lblEmail.Location = New System.Drawing.Point(12, 48)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(35, 13)
        Me.lblEmail.TabIndex = 2
        Me.lblEmail.Text = "E-mail"
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(100, 44)
        Me.txtEmail.MaxLength = 100
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(430, 20)
        Me.txtEmail.TabIndex = 3
        '
        'lblPctjeDescuento
        '
        Me.lblPctjeDescuento.AutoSize = True
        Me.lblPctjeDescuento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPctjeDescuento.ForeColor = System.Drawing.Color.Black
        Me.lblPctjeDescuento.Location = New System.Drawing.Point(12, 24)
        Me.lblPctjeDescuento.Name = "lblPctjeDescuento"
        Me.lblPctjeDescuento.Size = New System.Drawing.Size(69, 13)
        Me.lblPctjeDescuento.TabIndex = 0
        Me.lblPctjeDescuento.Text = "% Descuento"
        '
        'numPctjeDescuento
        '
        Me.numPctjeDescuento.DecimalPlaces = 2
        Me.numPctjeDescuento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPctjeDescuento.Location = New System.Drawing.Point(100, 20)
        Me.numPctjeDescuento.Name = "numPctjeDescuento"
        Me.numPctjeDescuento.Size = New System.Drawing.Size(120, 20)
        Me.numPctjeDescuento.TabIndex = 1
        Me.numPctjeDescuento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numPctjeDescuento.ThousandsSeparator = True
        '
        'lblDiasDeCredito
        '
        Me.lblDiasDeCredito.AutoSize = True
        Me.lblDiasDeCredito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiasDeCredito.ForeColor = System.Drawing.Color.Black
        Me.lblDiasDeCredito.Location = New System.Drawing.Point(280, 24)
        Me.lblDiasDeCredito.Name = "lblDiasDeCredito"
        Me.lblDiasDeCredito.Size = New System.Drawing.Size(84, 13)
        Me.lblDiasDeCredito.TabIndex = 2
        Me.lblDiasDeCredito.Text = "Días de Crédito"
        '
        'numDiasCredito
        '
        Me.numDiasCredito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numDiasCredito.Location = New System.Drawing.Point(390, 20)
        Me.numDiasCredito.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numDiasCredito.Name = "numDiasCredito"
        Me.numDiasCredito.Size = New System.Drawing.Size(140, 20)
        Me.numDiasCredito.TabIndex = 3
        Me.numDiasCredito.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblLimiteCredito
        '
        Me.lblLimiteCredito.AutoSize = True
        Me.lblLimiteCredito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLimiteCredito.ForeColor = System.Drawing.Color.Black
        Me.lblLimiteCredito.Location = New System.Drawing.Point(12, 48)
        Me.lblLimiteCredito.Name = "lblLimiteCredito"
        Me.lblLimiteCredito.Size = New System.Drawing.Size(85, 13)
        Me.lblLimiteCredito.TabIndex = 4
        Me.lblLimiteCredito.Text = "Límite Crédito"
        '
        'numLimiteCredito
        '
        Me.numLimiteCredito.DecimalPlaces = 2
        Me.numLimiteCredito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numLimiteCredito.Location = New System.Drawing.Point(100, 44)
        Me.numLimiteCredito.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numLimiteCredito.Name = "numLimiteCredito"
        Me.numLimiteCredito.Size = New System.Drawing.Size(120, 20)
        Me.numLimiteCredito.TabIndex = 5
        Me.numLimiteCredito.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numLimiteCredito.ThousandsSeparator = True
        '
        'lblCreditoDisponible
        '
        Me.lblCreditoDisponible.AutoSize = True
        Me.lblCreditoDisponible.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditoDisponible.ForeColor = System.Drawing.Color.Black
        Me.lblCreditoDisponible.Location = New System.Drawing.Point(280, 48)
        Me.lblCreditoDisponible.Name = "lblCreditoDisponible"
        Me.lblCreditoDisponible.Size = New System.Drawing.Size(96, 13)
        Me.lblCreditoDisponible.TabIndex = 6
        Me.lblCreditoDisponible.Text = "Crédito Disponible"
        '
        'numCreditoDisponible
        '
        Me.numCreditoDisponible.DecimalPlaces = 2
        Me.numCreditoDisponible.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numCreditoDisponible.Location = New System.Drawing.Point(390, 44)
        Me.numCreditoDisponible.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numCreditoDisponible.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.numCreditoDisponible.Name = "numCreditoDisponible"
        Me.numCreditoDisponible.Size = New System.Drawing.Size(140, 20)
        Me.numCreditoDisponible.TabIndex = 7
        Me.numCreditoDisponible.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCreditoDisponible.ThousandsSeparator = True
        '
        'tbpObservaciones
        '
        Me.tbpObservaciones.BackColor = System.Drawing.SystemColors.Control
        Me.tbpObservaciones.Controls.Add(Me.txtObservaciones)
        Me.tbpObservaciones.Location = New System.Drawing.Point(4, 24)
        Me.tbpObservaciones.Name = "tbpObservaciones"
        Me.tbpObservaciones.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpObservaciones.Size = New System.Drawing.Size(552, 302)
        Me.tbpObservaciones.TabIndex = 1
        Me.tbpObservaciones.Text = "Observaciones"
        '
        'txtObservaciones
        '
        Me.txtObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtObservaciones.Location = New System.Drawing.Point(3, 3)
        Me.txtObservaciones.MaxLength = 500
        Me.txtObservaciones.Multiline = True
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtObservaciones.Size = New System.Drawing.Size(546, 296)
        Me.txtObservaciones.TabIndex = 0
        '
        'frmProveedores
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCerrar
        Me.ClientSize = New System.Drawing.Size(560, 508)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProveedores"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Proveedores"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tlsToolBar.ResumeLayout(False)
        Me.tlsToolBar.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tbpDatosProveedor.ResumeLayout(False)
        Me.gpoCondDeCompra.ResumeLayout(False)
        Me.gpoCondDeCompra.PerformLayout()
        Me.gpoContacto.ResumeLayout(False)
        Me.gpoContacto.PerformLayout()
        Me.gpoDireccion.ResumeLayout(False)
        Me.gpoDireccion.PerformLayout()
        Me.tbpObservaciones.ResumeLayout(False)
        Me.tbpObservaciones.PerformLayout()
        CType(Me.numPctjeDescuento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDiasCredito, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLimiteCredito, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCreditoDisponible, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents lblProveedorID As System.Windows.Forms.Label
    Friend WithEvents txtProveedorID As System.Windows.Forms.TextBox
    Friend WithEvents cmdPVProveedores As System.Windows.Forms.Button
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblRegContribuyente As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtRegContribuyente As System.Windows.Forms.TextBox
    Friend WithEvents lblNombre As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tbpDatosProveedor As System.Windows.Forms.TabPage
    Friend WithEvents gpoCondDeCompra As System.Windows.Forms.GroupBox
    Friend WithEvents gpoContacto As System.Windows.Forms.GroupBox
    Friend WithEvents gpoDireccion As System.Windows.Forms.GroupBox
    Friend WithEvents lblDireccion1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDireccion As System.Windows.Forms.TextBox
    Friend WithEvents lblDireccion2 As System.Windows.Forms.Label
    Friend WithEvents txtDireccion2 As System.Windows.Forms.TextBox
    Friend WithEvents lblCiudad As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCiudad As System.Windows.Forms.TextBox
    Friend WithEvents lblEstado As System.Windows.Forms.Label
    Friend WithEvents txtEstado As System.Windows.Forms.TextBox
    Friend WithEvents lblCodigoPostal As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCodPostal As System.Windows.Forms.TextBox
    Friend WithEvents lblPais As System.Windows.Forms.Label
    Friend WithEvents txtPais As System.Windows.Forms.TextBox
    Friend WithEvents lblTelefono1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTelefono As System.Windows.Forms.TextBox
    Friend WithEvents lblTelefono2 As System.Windows.Forms.Label
    Friend WithEvents txtTelefono2 As System.Windows.Forms.TextBox
    Friend WithEvents lblContacto As System.Windows.Forms.Label
    Friend WithEvents txtContacto As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblPctjeDescuento As System.Windows.Forms.Label
    Friend WithEvents numPctjeDescuento As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDiasDeCredito As System.Windows.Forms.Label
    Friend WithEvents numDiasCredito As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblLimiteCredito As System.Windows.Forms.Label
    Friend WithEvents numLimiteCredito As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCreditoDisponible As System.Windows.Forms.Label
    Friend WithEvents numCreditoDisponible As System.Windows.Forms.NumericUpDown
    Friend WithEvents tbpObservaciones As System.Windows.Forms.TabPage
    Friend WithEvents txtObservaciones As System.Windows.Forms.TextBox
End Class
