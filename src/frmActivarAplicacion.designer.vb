<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmActivarAplicacion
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmActivarAplicacion))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.gbRegistro = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtUsuario = New System.Windows.Forms.TextBox()
        Me.txtCorreo = New System.Windows.Forms.TextBox()
        Me.cmdPegarLlaveActivacion = New System.Windows.Forms.Button()
        Me.cmdCopiarCodigoDeActivacion = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.cmdBorrarLicencia = New System.Windows.Forms.Button()
        Me.cmdRegistrar = New System.Windows.Forms.Button()
        Me.lblInstrucLlaveActivacion = New System.Windows.Forms.Label()
        Me.lblInstrucCodInstalacion = New System.Windows.Forms.Label()
        Me.lblLlaveDeActivacion = New System.Windows.Forms.Label()
        Me.lblCodigoDeInstalacion = New System.Windows.Forms.Label()
        Me.lblPruebaDeCompra = New System.Windows.Forms.Label()
        Me.cmdGenerar = New System.Windows.Forms.Button()
        Me.txtLlaveDeActivacion = New System.Windows.Forms.TextBox()
        Me.txtCodigoDeInstalacion = New System.Windows.Forms.TextBox()
        Me.txtPruebaDeCompra = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdCerrar = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.gbStatus = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDiasDeLicencia = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNoDeUsuarios = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtClaseDeLicencia = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpFechaIniLicencia = New System.Windows.Forms.DateTimePicker()
        Me.lblTipoDeLicencia = New System.Windows.Forms.Label()
        Me.txtPeriodoDeLicencia = New System.Windows.Forms.TextBox()
        Me.lblFechaDeExpiracion = New System.Windows.Forms.Label()
        Me.dtpFechaFinLicencia = New System.Windows.Forms.DateTimePicker()
        Me.lblNombreDeProducto = New System.Windows.Forms.Label()
        Me.txtNombreDeProducto = New System.Windows.Forms.TextBox()
        Me.Panel3.SuspendLayout()
        Me.gbRegistro.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.gbStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.gbRegistro)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(780, 355)
        Me.Panel3.TabIndex = 2
        '
        'gbRegistro
        '
        Me.gbRegistro.BackColor = System.Drawing.SystemColors.Control
        Me.gbRegistro.Controls.Add(Me.Label6)
        Me.gbRegistro.Controls.Add(Me.Label4)
        Me.gbRegistro.Controls.Add(Me.txtUsuario)
        Me.gbRegistro.Controls.Add(Me.txtCorreo)
        Me.gbRegistro.Controls.Add(Me.cmdPegarLlaveActivacion)
        Me.gbRegistro.Controls.Add(Me.cmdCopiarCodigoDeActivacion)
        Me.gbRegistro.Controls.Add(Me.LinkLabel1)
        Me.gbRegistro.Controls.Add(Me.cmdBorrarLicencia)
        Me.gbRegistro.Controls.Add(Me.cmdRegistrar)
        Me.gbRegistro.Controls.Add(Me.lblInstrucLlaveActivacion)
        Me.gbRegistro.Controls.Add(Me.lblInstrucCodInstalacion)
        Me.gbRegistro.Controls.Add(Me.lblLlaveDeActivacion)
        Me.gbRegistro.Controls.Add(Me.lblCodigoDeInstalacion)
        Me.gbRegistro.Controls.Add(Me.lblPruebaDeCompra)
        Me.gbRegistro.Controls.Add(Me.cmdGenerar)
        Me.gbRegistro.Controls.Add(Me.txtLlaveDeActivacion)
        Me.gbRegistro.Controls.Add(Me.txtCodigoDeInstalacion)
        Me.gbRegistro.Controls.Add(Me.txtPruebaDeCompra)
        Me.gbRegistro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbRegistro.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbRegistro.Location = New System.Drawing.Point(0, 0)
        Me.gbRegistro.Name = "gbRegistro"
        Me.gbRegistro.Size = New System.Drawing.Size(780, 355)
        Me.gbRegistro.TabIndex = 0
        Me.gbRegistro.TabStop = False
        Me.gbRegistro.Text = "Registro"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(16, 53)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 15)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Email:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(143, 15)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Nombre Usuario Licencia:"
        '
        'txtUsuario
        '
        Me.txtUsuario.Location = New System.Drawing.Point(176, 22)
        Me.txtUsuario.Name = "txtUsuario"
        Me.txtUsuario.ReadOnly = True
        Me.txtUsuario.Size = New System.Drawing.Size(488, 23)
        Me.txtUsuario.TabIndex = 1
        Me.txtUsuario.TabStop = False
        '
        'txtCorreo
        '
        Me.txtCorreo.Location = New System.Drawing.Point(176, 50)
        Me.txtCorreo.Name = "txtCorreo"
        Me.txtCorreo.ReadOnly = True
        Me.txtCorreo.Size = New System.Drawing.Size(488, 23)
        Me.txtCorreo.TabIndex = 2
        Me.txtCorreo.TabStop = False
        '
        'cmdPegarLlaveActivacion
        '
        Me.cmdPegarLlaveActivacion.Image = CType(resources.GetObject("cmdPegarLlaveActivacion.Image"), System.Drawing.Image)
        Me.cmdPegarLlaveActivacion.Location = New System.Drawing.Point(679, 278)
        Me.cmdPegarLlaveActivacion.Name = "cmdPegarLlaveActivacion"
        Me.cmdPegarLlaveActivacion.Size = New System.Drawing.Size(26, 25)
        Me.cmdPegarLlaveActivacion.TabIndex = 7
        Me.cmdPegarLlaveActivacion.UseVisualStyleBackColor = True
        '
        'cmdCopiarCodigoDeActivacion
        '
        Me.cmdCopiarCodigoDeActivacion.Image = CType(resources.GetObject("cmdCopiarCodigoDeActivacion.Image"), System.Drawing.Image)
        Me.cmdCopiarCodigoDeActivacion.Location = New System.Drawing.Point(679, 108)
        Me.cmdCopiarCodigoDeActivacion.Name = "cmdCopiarCodigoDeActivacion"
        Me.cmdCopiarCodigoDeActivacion.Size = New System.Drawing.Size(26, 25)
        Me.cmdCopiarCodigoDeActivacion.TabIndex = 6
        Me.cmdCopiarCodigoDeActivacion.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LinkLabel1.Location = New System.Drawing.Point(39, 220)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(31, 15)
        Me.LinkLabel1.TabIndex = 7
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "aquí"
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(252, Byte), Integer))
        '
        'cmdBorrarLicencia
        '
        Me.cmdBorrarLicencia.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBorrarLicencia.AutoSize = True
        Me.cmdBorrarLicencia.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdBorrarLicencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBorrarLicencia.Location = New System.Drawing.Point(679, 309)
        Me.cmdBorrarLicencia.Name = "cmdBorrarLicencia"
        Me.cmdBorrarLicencia.Size = New System.Drawing.Size(90, 24)
        Me.cmdBorrarLicencia.TabIndex = 9
        Me.cmdBorrarLicencia.Text = "Borrar Licen."
        Me.cmdBorrarLicencia.UseVisualStyleBackColor = True
        Me.cmdBorrarLicencia.Visible = False
        '
        'cmdRegistrar
        '
        Me.cmdRegistrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRegistrar.AutoSize = True
        Me.cmdRegistrar.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdRegistrar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRegistrar.Location = New System.Drawing.Point(679, 248)
        Me.cmdRegistrar.Name = "cmdRegistrar"
        Me.cmdRegistrar.Size = New System.Drawing.Size(90, 24)
        Me.cmdRegistrar.TabIndex = 8
        Me.cmdRegistrar.Text = "Registrar"
        Me.cmdRegistrar.UseVisualStyleBackColor = True
        '
        'lblInstrucLlaveActivacion
        '
        Me.lblInstrucLlaveActivacion.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstrucLlaveActivacion.ForeColor = System.Drawing.SystemColors.GrayText
        Me.lblInstrucLlaveActivacion.Location = New System.Drawing.Point(16, 278)
        Me.lblInstrucLlaveActivacion.Name = "lblInstrucLlaveActivacion"
        Me.lblInstrucLlaveActivacion.Size = New System.Drawing.Size(148, 48)
        Me.lblInstrucLlaveActivacion.TabIndex = 13
        Me.lblInstrucLlaveActivacion.Text = "Aqui debe proporcionarse el codigo de instalacion"
        '
        'lblInstrucCodInstalacion
        '
        Me.lblInstrucCodInstalacion.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstrucCodInstalacion.ForeColor = System.Drawing.SystemColors.GrayText
        Me.lblInstrucCodInstalacion.Location = New System.Drawing.Point(16, 130)
        Me.lblInstrucCodInstalacion.Name = "lblInstrucCodInstalacion"
        Me.lblInstrucCodInstalacion.Size = New System.Drawing.Size(148, 112)
        Me.lblInstrucCodInstalacion.TabIndex = 6
        Me.lblInstrucCodInstalacion.Text = "El Código de Instalación generado debe enviarse por correo electrónico para obten" & _
    "er la Llave de Activación correspondiente o debe ser ingresado nuestra página de" & _
    " registro haciendo clic "
        '
        'lblLlaveDeActivacion
        '
        Me.lblLlaveDeActivacion.AutoSize = True
        Me.lblLlaveDeActivacion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLlaveDeActivacion.Location = New System.Drawing.Point(16, 251)
        Me.lblLlaveDeActivacion.Name = "lblLlaveDeActivacion"
        Me.lblLlaveDeActivacion.Size = New System.Drawing.Size(109, 15)
        Me.lblLlaveDeActivacion.TabIndex = 8
        Me.lblLlaveDeActivacion.Text = "Llave de Activación"
        '
        'lblCodigoDeInstalacion
        '
        Me.lblCodigoDeInstalacion.AutoSize = True
        Me.lblCodigoDeInstalacion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodigoDeInstalacion.Location = New System.Drawing.Point(16, 108)
        Me.lblCodigoDeInstalacion.Name = "lblCodigoDeInstalacion"
        Me.lblCodigoDeInstalacion.Size = New System.Drawing.Size(122, 15)
        Me.lblCodigoDeInstalacion.TabIndex = 3
        Me.lblCodigoDeInstalacion.Text = "Codigo de Instalación"
        '
        'lblPruebaDeCompra
        '
        Me.lblPruebaDeCompra.AutoSize = True
        Me.lblPruebaDeCompra.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPruebaDeCompra.Location = New System.Drawing.Point(16, 82)
        Me.lblPruebaDeCompra.Name = "lblPruebaDeCompra"
        Me.lblPruebaDeCompra.Size = New System.Drawing.Size(106, 15)
        Me.lblPruebaDeCompra.TabIndex = 0
        Me.lblPruebaDeCompra.Text = "Prueba de Compra"
        '
        'cmdGenerar
        '
        Me.cmdGenerar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGenerar.AutoSize = True
        Me.cmdGenerar.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdGenerar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGenerar.Location = New System.Drawing.Point(679, 78)
        Me.cmdGenerar.Name = "cmdGenerar"
        Me.cmdGenerar.Size = New System.Drawing.Size(90, 24)
        Me.cmdGenerar.TabIndex = 4
        Me.cmdGenerar.Text = "Generar"
        Me.cmdGenerar.UseVisualStyleBackColor = True
        '
        'txtLlaveDeActivacion
        '
        Me.txtLlaveDeActivacion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLlaveDeActivacion.Location = New System.Drawing.Point(176, 248)
        Me.txtLlaveDeActivacion.MaxLength = 3000
        Me.txtLlaveDeActivacion.Multiline = True
        Me.txtLlaveDeActivacion.Name = "txtLlaveDeActivacion"
        Me.txtLlaveDeActivacion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLlaveDeActivacion.Size = New System.Drawing.Size(488, 85)
        Me.txtLlaveDeActivacion.TabIndex = 6
        Me.txtLlaveDeActivacion.TabStop = False
        '
        'txtCodigoDeInstalacion
        '
        Me.txtCodigoDeInstalacion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoDeInstalacion.Location = New System.Drawing.Point(176, 108)
        Me.txtCodigoDeInstalacion.MaxLength = 3000
        Me.txtCodigoDeInstalacion.Multiline = True
        Me.txtCodigoDeInstalacion.Name = "txtCodigoDeInstalacion"
        Me.txtCodigoDeInstalacion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCodigoDeInstalacion.Size = New System.Drawing.Size(488, 134)
        Me.txtCodigoDeInstalacion.TabIndex = 5
        Me.txtCodigoDeInstalacion.TabStop = False
        '
        'txtPruebaDeCompra
        '
        Me.txtPruebaDeCompra.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPruebaDeCompra.Location = New System.Drawing.Point(176, 79)
        Me.txtPruebaDeCompra.MaxLength = 100
        Me.txtPruebaDeCompra.Name = "txtPruebaDeCompra"
        Me.txtPruebaDeCompra.Size = New System.Drawing.Size(488, 23)
        Me.txtPruebaDeCompra.TabIndex = 3
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmdCerrar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 474)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(780, 44)
        Me.Panel2.TabIndex = 3
        '
        'cmdCerrar
        '
        Me.cmdCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCerrar.Location = New System.Drawing.Point(684, 9)
        Me.cmdCerrar.Name = "cmdCerrar"
        Me.cmdCerrar.Size = New System.Drawing.Size(85, 26)
        Me.cmdCerrar.TabIndex = 10
        Me.cmdCerrar.Text = "Cerrar"
        Me.cmdCerrar.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.gbStatus)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 355)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(780, 117)
        Me.Panel1.TabIndex = 4
        '
        'gbStatus
        '
        Me.gbStatus.BackColor = System.Drawing.SystemColors.Control
        Me.gbStatus.Controls.Add(Me.Label5)
        Me.gbStatus.Controls.Add(Me.txtDiasDeLicencia)
        Me.gbStatus.Controls.Add(Me.Label3)
        Me.gbStatus.Controls.Add(Me.txtNoDeUsuarios)
        Me.gbStatus.Controls.Add(Me.Label2)
        Me.gbStatus.Controls.Add(Me.txtClaseDeLicencia)
        Me.gbStatus.Controls.Add(Me.Label1)
        Me.gbStatus.Controls.Add(Me.dtpFechaIniLicencia)
        Me.gbStatus.Controls.Add(Me.lblTipoDeLicencia)
        Me.gbStatus.Controls.Add(Me.txtPeriodoDeLicencia)
        Me.gbStatus.Controls.Add(Me.lblFechaDeExpiracion)
        Me.gbStatus.Controls.Add(Me.dtpFechaFinLicencia)
        Me.gbStatus.Controls.Add(Me.lblNombreDeProducto)
        Me.gbStatus.Controls.Add(Me.txtNombreDeProducto)
        Me.gbStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbStatus.Location = New System.Drawing.Point(0, 0)
        Me.gbStatus.Name = "gbStatus"
        Me.gbStatus.Size = New System.Drawing.Size(780, 117)
        Me.gbStatus.TabIndex = 0
        Me.gbStatus.TabStop = False
        Me.gbStatus.Text = "Información de Licencia"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(641, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(91, 15)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Días de Licencia"
        '
        'txtDiasDeLicencia
        '
        Me.txtDiasDeLicencia.Enabled = False
        Me.txtDiasDeLicencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiasDeLicencia.Location = New System.Drawing.Point(738, 22)
        Me.txtDiasDeLicencia.Name = "txtDiasDeLicencia"
        Me.txtDiasDeLicencia.Size = New System.Drawing.Size(31, 23)
        Me.txtDiasDeLicencia.TabIndex = 5
        Me.txtDiasDeLicencia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(428, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "No. de Usuarios"
        '
        'txtNoDeUsuarios
        '
        Me.txtNoDeUsuarios.Enabled = False
        Me.txtNoDeUsuarios.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoDeUsuarios.Location = New System.Drawing.Point(543, 22)
        Me.txtNoDeUsuarios.Name = "txtNoDeUsuarios"
        Me.txtNoDeUsuarios.Size = New System.Drawing.Size(91, 23)
        Me.txtNoDeUsuarios.TabIndex = 3
        Me.txtNoDeUsuarios.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Clase de Licencia"
        '
        'txtClaseDeLicencia
        '
        Me.txtClaseDeLicencia.Enabled = False
        Me.txtClaseDeLicencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClaseDeLicencia.Location = New System.Drawing.Point(176, 48)
        Me.txtClaseDeLicencia.Name = "txtClaseDeLicencia"
        Me.txtClaseDeLicencia.Size = New System.Drawing.Size(237, 23)
        Me.txtClaseDeLicencia.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(428, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 15)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Fecha de Inicio"
        '
        'dtpFechaIniLicencia
        '
        Me.dtpFechaIniLicencia.Enabled = False
        Me.dtpFechaIniLicencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFechaIniLicencia.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaIniLicencia.Location = New System.Drawing.Point(542, 48)
        Me.dtpFechaIniLicencia.Name = "dtpFechaIniLicencia"
        Me.dtpFechaIniLicencia.Size = New System.Drawing.Size(91, 23)
        Me.dtpFechaIniLicencia.TabIndex = 9
        '
        'lblTipoDeLicencia
        '
        Me.lblTipoDeLicencia.AutoSize = True
        Me.lblTipoDeLicencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoDeLicencia.Location = New System.Drawing.Point(16, 82)
        Me.lblTipoDeLicencia.Name = "lblTipoDeLicencia"
        Me.lblTipoDeLicencia.Size = New System.Drawing.Size(110, 15)
        Me.lblTipoDeLicencia.TabIndex = 6
        Me.lblTipoDeLicencia.Text = "Periodo de Licencia"
        '
        'txtPeriodoDeLicencia
        '
        Me.txtPeriodoDeLicencia.Enabled = False
        Me.txtPeriodoDeLicencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPeriodoDeLicencia.Location = New System.Drawing.Point(176, 74)
        Me.txtPeriodoDeLicencia.Name = "txtPeriodoDeLicencia"
        Me.txtPeriodoDeLicencia.Size = New System.Drawing.Size(237, 23)
        Me.txtPeriodoDeLicencia.TabIndex = 7
        '
        'lblFechaDeExpiracion
        '
        Me.lblFechaDeExpiracion.AutoSize = True
        Me.lblFechaDeExpiracion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFechaDeExpiracion.Location = New System.Drawing.Point(428, 79)
        Me.lblFechaDeExpiracion.Name = "lblFechaDeExpiracion"
        Me.lblFechaDeExpiracion.Size = New System.Drawing.Size(112, 15)
        Me.lblFechaDeExpiracion.TabIndex = 14
        Me.lblFechaDeExpiracion.Text = "Fecha de Expiración"
        '
        'dtpFechaFinLicencia
        '
        Me.dtpFechaFinLicencia.Enabled = False
        Me.dtpFechaFinLicencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFechaFinLicencia.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaFinLicencia.Location = New System.Drawing.Point(543, 74)
        Me.dtpFechaFinLicencia.Name = "dtpFechaFinLicencia"
        Me.dtpFechaFinLicencia.Size = New System.Drawing.Size(91, 23)
        Me.dtpFechaFinLicencia.TabIndex = 15
        '
        'lblNombreDeProducto
        '
        Me.lblNombreDeProducto.AutoSize = True
        Me.lblNombreDeProducto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombreDeProducto.Location = New System.Drawing.Point(16, 28)
        Me.lblNombreDeProducto.Name = "lblNombreDeProducto"
        Me.lblNombreDeProducto.Size = New System.Drawing.Size(119, 15)
        Me.lblNombreDeProducto.TabIndex = 12
        Me.lblNombreDeProducto.Text = "Nombre de Producto"
        '
        'txtNombreDeProducto
        '
        Me.txtNombreDeProducto.Enabled = False
        Me.txtNombreDeProducto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombreDeProducto.Location = New System.Drawing.Point(176, 22)
        Me.txtNombreDeProducto.Name = "txtNombreDeProducto"
        Me.txtNombreDeProducto.Size = New System.Drawing.Size(237, 23)
        Me.txtNombreDeProducto.TabIndex = 13
        '
        'frmActivarAplicacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(780, 518)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmActivarAplicacion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Activación de Aplicación"
        Me.Panel3.ResumeLayout(False)
        Me.gbRegistro.ResumeLayout(False)
        Me.gbRegistro.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.gbStatus.ResumeLayout(False)
        Me.gbStatus.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents gbRegistro As System.Windows.Forms.GroupBox
    Friend WithEvents cmdGenerar As System.Windows.Forms.Button
    Friend WithEvents txtLlaveDeActivacion As System.Windows.Forms.TextBox
    Friend WithEvents txtPruebaDeCompra As System.Windows.Forms.TextBox
    Friend WithEvents lblLlaveDeActivacion As System.Windows.Forms.Label
    Friend WithEvents lblCodigoDeInstalacion As System.Windows.Forms.Label
    Friend WithEvents lblPruebaDeCompra As System.Windows.Forms.Label
    Friend WithEvents lblInstrucCodInstalacion As System.Windows.Forms.Label
    Friend WithEvents lblInstrucLlaveActivacion As System.Windows.Forms.Label
    Friend WithEvents cmdRegistrar As System.Windows.Forms.Button
    Friend WithEvents cmdBorrarLicencia As System.Windows.Forms.Button
    Friend WithEvents txtCodigoDeInstalacion As System.Windows.Forms.TextBox
    Friend WithEvents cmdPegarLlaveActivacion As System.Windows.Forms.Button
    Friend WithEvents cmdCopiarCodigoDeActivacion As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents gbStatus As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDiasDeLicencia As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNoDeUsuarios As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtClaseDeLicencia As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpFechaIniLicencia As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblTipoDeLicencia As System.Windows.Forms.Label
    Friend WithEvents txtPeriodoDeLicencia As System.Windows.Forms.TextBox
    Friend WithEvents lblFechaDeExpiracion As System.Windows.Forms.Label
    Friend WithEvents dtpFechaFinLicencia As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblNombreDeProducto As System.Windows.Forms.Label
    Friend WithEvents txtNombreDeProducto As System.Windows.Forms.TextBox
    Friend WithEvents cmdCerrar As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents txtCorreo As System.Windows.Forms.TextBox
End Class
