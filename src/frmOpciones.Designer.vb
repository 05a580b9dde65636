<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOpciones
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
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tbpEmpresa = New System.Windows.Forms.TabPage()
        Me.tbpImpuestos = New System.Windows.Forms.TabPage()
        Me.tbpCorreo = New System.Windows.Forms.TabPage()
        Me.tbpRespaldos = New System.Windows.Forms.TabPage()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.lblNombre = New System.Windows.Forms.Label()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.lblIdContribuyente = New System.Windows.Forms.Label()
        Me.txtIdContribuyente = New System.Windows.Forms.TextBox()
        Me.lblContacto = New System.Windows.Forms.Label()
        Me.txtContacto = New System.Windows.Forms.TextBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.lblDireccion1 = New System.Windows.Forms.Label()
        Me.txtDireccion1 = New System.Windows.Forms.TextBox()
        Me.lblDireccion2 = New System.Windows.Forms.Label()
        Me.txtDireccion2 = New System.Windows.Forms.TextBox()
        Me.lblCiudad = New System.Windows.Forms.Label()
        Me.txtCiudad = New System.Windows.Forms.TextBox()
        Me.lblEstado = New System.Windows.Forms.Label()
        Me.txtEstado = New System.Windows.Forms.TextBox()
        Me.lblCodigoPostal = New System.Windows.Forms.Label()
        Me.txtCodPostal = New System.Windows.Forms.TextBox()
        Me.lblPais = New System.Windows.Forms.Label()
        Me.txtPais = New System.Windows.Forms.TextBox()
        Me.lblTelefono1 = New System.Windows.Forms.Label()
        Me.txtTelefono1 = New System.Windows.Forms.TextBox()
        Me.lblTelefono2 = New System.Windows.Forms.Label()
        Me.txtTelefono2 = New System.Windows.Forms.TextBox()
        Me.lblNombreImpuesto = New System.Windows.Forms.Label()
        Me.txtNombreImpuesto = New System.Windows.Forms.TextBox()
        Me.lblPctjeImpuesto = New System.Windows.Forms.Label()
        Me.numPctjeImpuesto = New System.Windows.Forms.NumericUpDown()
        Me.chkActivarSeguimiento = New System.Windows.Forms.CheckBox()
        Me.lblTipoDeCuenta = New System.Windows.Forms.Label()
        Me.cboTipoDeCuenta = New System.Windows.Forms.ComboBox()
        Me.lblPuerto = New System.Windows.Forms.Label()
        Me.txtPuerto = New System.Windows.Forms.TextBox()
        Me.lblCorreo = New System.Windows.Forms.Label()
        Me.txtCorreo = New System.Windows.Forms.TextBox()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.cmdCorreoDePrueba = New System.Windows.Forms.Button()
        Me.lblRutaRespaldo = New System.Windows.Forms.Label()
        Me.txtRutaRespaldo = New System.Windows.Forms.TextBox()
        Me.cmdExaminarRuta = New System.Windows.Forms.Button()
        Me.Panel2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tbpEmpresa.SuspendLayout()
        Me.tbpImpuestos.SuspendLayout()
        Me.tbpCorreo.SuspendLayout()
        Me.tbpRespaldos.SuspendLayout()
        CType(Me.numPctjeImpuesto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmdAceptar)
        Me.Panel2.Controls.Add(Me.cmdCancelar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 336)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(560, 45)
        Me.Panel2.TabIndex = 1
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.Location = New System.Drawing.Point(366, 9)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(85, 27)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(459, 9)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(85, 27)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tbpEmpresa)
        Me.TabControl1.Controls.Add(Me.tbpImpuestos)
        Me.TabControl1.Controls.Add(Me.tbpCorreo)
        Me.TabControl1.Controls.Add(Me.tbpRespaldos)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(560, 336)
        Me.TabControl1.TabIndex = 0
        '
        'tbpEmpresa
        '
        Me.tbpEmpresa.Controls.Add(Me.lblNombre)
        Me.tbpEmpresa.Controls.Add(Me.txtNombre)
        Me.tbpEmpresa.Controls.Add(Me.lblIdContribuyente)
        Me.tbpEmpresa.Controls.Add(Me.txtIdContribuyente)
        Me.tbpEmpresa.Controls.Add(Me.lblContacto)
        Me.tbpEmpresa.Controls.Add(Me.txtContacto)
        Me.tbpEmpresa.Controls.Add(Me.lblEmail)
        Me.tbpEmpresa.Controls.Add(Me.txtEmail)
        Me.tbpEmpresa.Controls.Add(Me.lblDireccion1)
        Me.tbpEmpresa.Controls.Add(Me.txtDireccion1)
        Me.tbpEmpresa.Controls.Add(Me.lblDireccion2)
        Me.tbpEmpresa.Controls.Add(Me.txtDireccion2)
        Me.tbpEmpresa.Controls.Add(Me.lblCiudad)
        Me.tbpEmpresa.Controls.Add(Me.txtCiudad)
        Me.tbpEmpresa.Controls.Add(Me.lblEstado)
        Me.tbpEmpresa.Controls.Add(Me.txtEstado)
        Me.tbpEmpresa.Controls.Add(Me.lblCodigoPostal)
        Me.tbpEmpresa.Controls.Add(Me.txtCodPostal)
        Me.tbpEmpresa.Controls.Add(Me.lblPais)
        Me.tbpEmpresa.Controls.Add(Me.txtPais)
        Me.tbpEmpresa.Controls.Add(Me.lblTelefono1)
        Me.tbpEmpresa.Controls.Add(Me.txtTelefono1)
        Me.tbpEmpresa.Controls.Add(Me.lblTelefono2)
        Me.tbpEmpresa.Controls.Add(Me.txtTelefono2)
        Me.tbpEmpresa.Location = New System.Drawing.Point(4, 24)
        Me.tbpEmpresa.Name = "tbpEmpresa"
        Me.tbpEmpresa.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpEmpresa.Size = New System.Drawing.Size(552, 308)
        Me.tbpEmpresa.TabIndex = 0
        Me.tbpEmpresa.Text = "Datos de la Empresa"
        Me.tbpEmpresa.UseVisualStyleBackColor = True
        '
        'tbpImpuestos
        '
        Me.tbpImpuestos.Controls.Add(Me.lblNombreImpuesto)
        Me.tbpImpuestos.Controls.Add(Me.txtNombreImpuesto)
        Me.tbpImpuestos.Controls.Add(Me.lblPctjeImpuesto)
        Me.tbpImpuestos.Controls.Add(Me.numPctjeImpuesto)
        Me.tbpImpuestos.Location = New System.Drawing.Point(4, 24)
        Me.tbpImpuestos.Name = "tbpImpuestos"
        Me.tbpImpuestos.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpImpuestos.Size = New System.Drawing.Size(552, 308)
        Me.tbpImpuestos.TabIndex = 1
        Me.tbpImpuestos.Text = "Impuestos"
        Me.tbpImpuestos.UseVisualStyleBackColor = True
        '
        'tbpCorreo
        '
        Me.tbpCorreo.Controls.Add(Me.chkActivarSeguimiento)
        Me.tbpCorreo.Controls.Add(Me.lblTipoDeCuenta)
        Me.tbpCorreo.Controls.Add(Me.cboTipoDeCuenta)
        Me.tbpCorreo.Controls.Add(Me.lblPuerto)
        Me.tbpCorreo.Controls.Add(Me.txtPuerto)
        Me.tbpCorreo.Controls.Add(Me.lblCorreo)
        Me.tbpCorreo.Controls.Add(Me.txtCorreo)
        Me.tbpCorreo.Controls.Add(Me.lblPassword)
        Me.tbpCorreo.Controls.Add(Me.txtPassword)
        Me.tbpCorreo.Controls.Add(Me.cmdCorreoDePrueba)
        Me.tbpCorreo.Location = New System.Drawing.Point(4, 24)
        Me.tbpCorreo.Name = "tbpCorreo"
        Me.tbpCorreo.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpCorreo.Size = New System.Drawing.Size(552, 308)
        Me.tbpCorreo.TabIndex = 2
        Me.tbpCorreo.Text = "Seguimiento de Clientes"
        Me.tbpCorreo.UseVisualStyleBackColor = True
        '
        'tbpRespaldos
        '
        Me.tbpRespaldos.Controls.Add(Me.lblRutaRespaldo)
        Me.tbpRespaldos.Controls.Add(Me.txtRutaRespaldo)
        Me.tbpRespaldos.Controls.Add(Me.cmdExaminarRuta)
        Me.tbpRespaldos.Location = New System.Drawing.Point(4, 24)
        Me.tbpRespaldos.Name = "tbpRespaldos"
        Me.tbpRespaldos.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpRespaldos.Size = New System.Drawing.Size(552, 308)
        Me.tbpRespaldos.TabIndex = 3
        Me.tbpRespaldos.Text = "Respaldos de Bases de Datos"
        Me.tbpRespaldos.UseVisualStyleBackColor = True
        '
        'lblNombre
        '
        Me.lblNombre.AutoSize = True
        Me.lblNombre.Location = New System.Drawing.Point(15, 18)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(49, 15)
        Me.lblNombre.TabIndex = 0
        Me.lblNombre.Text = "Nombre:"
        '
        'txtNombre
        '
        Me.txtNombre.Location = New System.Drawing.Point(135, 15)
        Me.txtNombre.MaxLength = 100
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(380, 23)
        Me.txtNombre.TabIndex = 1
        '
        'lblIdContribuyente
        '
        Me.lblIdContribuyente.AutoSize = True
        Me.lblIdContribuyente.Location = New System.Drawing.Point(15, 47)
        Me.lblIdContribuyente.Name = "lblIdContribuyente"
        Me.lblIdContribuyente.Size = New System.Drawing.Size(119, 15)
        Me.lblIdContribuyente.TabIndex = 2
        Me.lblIdContribuyente.Text = "Id Contribuyente:"
        '
        'txtIdContribuyente
        '
        Me.txtIdContribuyente.Location = New System.Drawing.Point(135, 44)
        Me.txtIdContribuyente.MaxLength = 100
        Me.txtIdContribuyente.Name = "txtIdContribuyente"
        Me.txtIdContribuyente.Size = New System.Drawing.Size(180, 23)
        Me.txtIdContribuyente.TabIndex = 3
        '
        'lblContacto
        '
        Me.lblContacto.AutoSize = True
        Me.lblContacto.Location = New System.Drawing.Point(15, 76)
        Me.lblContacto.Name = "lblContacto"
        Me.lblContacto.Size = New System.Drawing.Size(63, 15)
        Me.lblContacto.TabIndex = 4
        Me.lblContacto.Text = "Contacto:"
        '
        'txtContacto
        '
        Me.txtContacto.Location = New System.Drawing.Point(135, 73)
        Me.txtContacto.MaxLength = 100
        Me.txtContacto.Name = "txtContacto"
        Me.txtContacto.Size = New System.Drawing.Size(380, 23)
        Me.txtContacto.TabIndex = 5
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(15, 105)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(133, 15)
        Me.lblEmail.TabIndex = 6
        Me.lblEmail.Text = "Correo Electrónico:"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(135, 102)
        Me.txtEmail.MaxLength = 100
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(380, 23)
        Me.txtEmail.TabIndex = 7
        '
        'lblDireccion1
        '
        Me.lblDireccion1.AutoSize = True
        Me.lblDireccion1.Location = New System.Drawing.Point(15, 134)
        Me.lblDireccion1.Name = "lblDireccion1"
        Me.lblDireccion1.Size = New System.Drawing.Size(84, 15)
        Me.lblDireccion1.TabIndex = 8
        Me.lblDireccion1.Text = "Dirección 1:"
        '
        'txtDireccion1
        '
        Me.txtDireccion1.Location = New System.Drawing.Point(135, 131)
        Me.txtDireccion1.MaxLength = 100
        Me.txtDireccion1.Name = "txtDireccion1"
        Me.txtDireccion1.Size = New System.Drawing.Size(380, 23)
        Me.txtDireccion1.TabIndex = 9
        '
        'lblDireccion2
        '
        Me.lblDireccion2.AutoSize = True
        Me.lblDireccion2.Location = New System.Drawing.Point(15, 163)
        Me.lblDireccion2.Name = "lblDireccion2"
        Me.lblDireccion2.Size = New System.Drawing.Size(84, 15)
        Me.lblDireccion2.TabIndex = 10
        Me.lblDireccion2.Text = "Dirección 2:"
        '
        'txtDireccion2
        '
        Me.txtDireccion2.Location = New System.Drawing.Point(135, 160)
        Me.txtDireccion2.MaxLength = 100
        Me.txtDireccion2.Name = "txtDireccion2"
        Me.txtDireccion2.Size = New System.Drawing.Size(380, 23)
        Me.txtDireccion2.TabIndex = 11
        '
        'lblCiudad
        '
        Me.lblCiudad.AutoSize = True
        Me.lblCiudad.Location = New System.Drawing.Point(15, 192)
        Me.lblCiudad.Name = "lblCiudad"
        Me.lblCiudad.Size = New System.Drawing.Size(49, 15)
        Me.lblCiudad.TabIndex = 12
        Me.lblCiudad.Text = "Ciudad:"
        '
        'txtCiudad
        '
        Me.txtCiudad.Location = New System.Drawing.Point(135, 189)
        Me.txtCiudad.MaxLength = 50
        Me.txtCiudad.Name = "txtCiudad"
        Me.txtCiudad.Size = New System.Drawing.Size(150, 23)
        Me.txtCiudad.TabIndex = 13
        '
        'lblEstado
        '
        Me.lblEstado.AutoSize = True
        Me.lblEstado.Location = New System.Drawing.Point(295, 192)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(49, 15)
        Me.lblEstado.TabIndex = 14
        Me.lblEstado.Text = "Estado:"
        '
        'txtEstado
        '
        Me.txtEstado.Location = New System.Drawing.Point(365, 189)
        Me.txtEstado.MaxLength = 50
        Me.txtEstado.Name = "txtEstado"
        Me.txtEstado.Size = New System.Drawing.Size(150, 23)
        Me.txtEstado.TabIndex = 15
        '
        'lblCodigoPostal
        '
        Me.lblCodigoPostal.AutoSize = True
        Me.lblCodigoPostal.Location = New System.Drawing.Point(15, 221)
        Me.lblCodigoPostal.Name = "lblCodigoPostal"
        Me.lblCodigoPostal.Size = New System.Drawing.Size(98, 15)
        Me.lblCodigoPostal.TabIndex = 16
        Me.lblCodigoPostal.Text = "Código Postal:"
        '
        'txtCodPostal
        '
        Me.txtCodPostal.Location = New System.Drawing.Point(135, 218)
        Me.txtCodPostal.MaxLength = 50
        Me.txtCodPostal.Name = "txtCodPostal"
        Me.txtCodPostal.Size = New System.Drawing.Size(150, 23)
        Me.txtCodPostal.TabIndex = 17
        '
        'lblPais
        '
        Me.lblPais.AutoSize = True
        Me.lblPais.Location = New System.Drawing.Point(295, 221)
        Me.lblPais.Name = "lblPais"
        Me.lblPais.Size = New System.Drawing.Size(35, 15)
        Me.lblPais.TabIndex = 18
        Me.lblPais.Text = "País:"
        '
        'txtPais
        '
        Me.txtPais.Location = New System.Drawing.Point(365, 218)
        Me.txtPais.MaxLength = 50
        Me.txtPais.Name = "txtPais"
        Me.txtPais.Size = New System.Drawing.Size(150, 23)
        Me.txtPais.TabIndex = 19
        '
        'lblTelefono1
        '
        Me.lblTelefono1.AutoSize = True
        Me.lblTelefono1.Location = New System.Drawing.Point(15, 250)
        Me.lblTelefono1.Name = "lblTelefono1"
        Me.lblTelefono1.Size = New System.Drawing.Size(77, 15)
        Me.lblTelefono1.TabIndex = 20
        Me.lblTelefono1.Text = "Teléfono 1:"
        '
        'txtTelefono1
        '
        Me.txtTelefono1.Location = New System.Drawing.Point(135, 247)
        Me.txtTelefono1.MaxLength = 50
        Me.txtTelefono1.Name = "txtTelefono1"
        Me.txtTelefono1.Size = New System.Drawing.Size(150, 23)
        Me.txtTelefono1.TabIndex = 21
        '
        'lblTelefono2
        '
        Me.lblTelefono2.AutoSize = True
        Me.lblTelefono2.Location = New System.Drawing.Point(295, 250)
        Me.lblTelefono2.Name = "lblTelefono2"
        Me.lblTelefono2.Size = New System.Drawing.Size(77, 15)
        Me.lblTelefono2.TabIndex = 22
        Me.lblTelefono2.Text = "Teléfono 2:"
        '
        'txtTelefono2
        '
        Me.txtTelefono2.Location = New System.Drawing.Point(365, 247)
        Me.txtTelefono2.MaxLength = 50
        Me.txtTelefono2.Name = "txtTelefono2"
        Me.txtTelefono2.Size = New System.Drawing.Size(150, 23)
        Me.txtTelefono2.TabIndex = 23
        '
        'lblNombreImpuesto
        '
        Me.lblNombreImpuesto.AutoSize = True
        Me.lblNombreImpuesto.Location = New System.Drawing.Point(15, 18)
        Me.lblNombreImpuesto.Name = "lblNombreImpuesto"
        Me.lblNombreImpuesto.Size = New System.Drawing.Size(125, 15)
        Me.lblNombreImpuesto.TabIndex = 0
        Me.lblNombreImpuesto.Text = "Nombre del Impuesto:"
        '
        'txtNombreImpuesto
        '
        Me.txtNombreImpuesto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombreImpuesto.Location = New System.Drawing.Point(165, 15)
        Me.txtNombreImpuesto.MaxLength = 20
        Me.txtNombreImpuesto.Name = "txtNombreImpuesto"
        Me.txtNombreImpuesto.Size = New System.Drawing.Size(150, 23)
        Me.txtNombreImpuesto.TabIndex = 1
        '
        'lblPctjeImpuesto
        '
        Me.lblPctjeImpuesto.AutoSize = True
        Me.lblPctjeImpuesto.Location = New System.Drawing.Point(15, 47)
        Me.lblPctjeImpuesto.Name = "lblPctjeImpuesto"
        Me.lblPctjeImpuesto.Size = New System.Drawing.Size(85, 15)
        Me.lblPctjeImpuesto.TabIndex = 2
        Me.lblPctjeImpuesto.Text = "% de Impuesto:"
        '
        'numPctjeImpuesto
        '
        Me.numPctjeImpuesto.DecimalPlaces = 2
        Me.numPctjeImpuesto.Location = New System.Drawing.Point(165, 44)
        Me.numPctjeImpuesto.Name = "numPctjeImpuesto"
        Me.numPctjeImpuesto.Size = New System.Drawing.Size(90, 23)
        Me.numPctjeImpuesto.TabIndex = 3
        Me.numPctjeImpuesto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkActivarSeguimiento
        '
        Me.chkActivarSeguimiento.AutoSize = True
        Me.chkActivarSeguimiento.Location = New System.Drawing.Point(18, 15)
        Me.chkActivarSeguimiento.Name = "chkActivarSeguimiento"
        Me.chkActivarSeguimiento.Size = New System.Drawing.Size(300, 19)
        Me.chkActivarSeguimiento.TabIndex = 0
        Me.chkActivarSeguimiento.Text = "Activar el envío de correos de seguimiento a clientes"
        Me.chkActivarSeguimiento.UseVisualStyleBackColor = True
        '
        'lblTipoDeCuenta
        '
        Me.lblTipoDeCuenta.AutoSize = True
        Me.lblTipoDeCuenta.Location = New System.Drawing.Point(15, 51)
        Me.lblTipoDeCuenta.Name = "lblTipoDeCuenta"
        Me.lblTipoDeCuenta.Size = New System.Drawing.Size(90, 15)
        Me.lblTipoDeCuenta.TabIndex = 1
        Me.lblTipoDeCuenta.Text = "Servidor SMTP:"
        '
        'cboTipoDeCuenta
        '
        Me.cboTipoDeCuenta.FormattingEnabled = True
        Me.cboTipoDeCuenta.Items.AddRange(New Object() {"smtp.gmail.com", "smtp-mail.outlook.com", "smtp.mail.yahoo.com"})
        Me.cboTipoDeCuenta.Location = New System.Drawing.Point(135, 48)
        Me.cboTipoDeCuenta.MaxLength = 100
        Me.cboTipoDeCuenta.Name = "cboTipoDeCuenta"
        Me.cboTipoDeCuenta.Size = New System.Drawing.Size(250, 23)
        Me.cboTipoDeCuenta.TabIndex = 2
        '
        'lblPuerto
        '
        Me.lblPuerto.AutoSize = True
        Me.lblPuerto.Location = New System.Drawing.Point(15, 80)
        Me.lblPuerto.Name = "lblPuerto"
        Me.lblPuerto.Size = New System.Drawing.Size(45, 15)
        Me.lblPuerto.TabIndex = 3
        Me.lblPuerto.Text = "Puerto:"
        '
        'txtPuerto
        '
        Me.txtPuerto.Location = New System.Drawing.Point(135, 77)
        Me.txtPuerto.MaxLength = 5
        Me.txtPuerto.Name = "txtPuerto"
        Me.txtPuerto.Size = New System.Drawing.Size(70, 23)
        Me.txtPuerto.TabIndex = 4
        '
        'lblCorreo
        '
        Me.lblCorreo.AutoSize = True
        Me.lblCorreo.Location = New System.Drawing.Point(15, 109)
        Me.lblCorreo.Name = "lblCorreo"
        Me.lblCorreo.Size = New System.Drawing.Size(105, 15)
        Me.lblCorreo.TabIndex = 5
        Me.lblCorreo.Text = "Cuenta de Correo:"
        '
        'txtCorreo
        '
        Me.txtCorreo.Location = New System.Drawing.Point(135, 106)
        Me.txtCorreo.MaxLength = 100
        Me.txtCorreo.Name = "txtCorreo"
        Me.txtCorreo.Size = New System.Drawing.Size(380, 23)
        Me.txtCorreo.TabIndex = 6
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(15, 138)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(70, 15)
        Me.lblPassword.TabIndex = 7
        Me.lblPassword.Text = "Contraseña:"
        '
        'txtPassword
        '
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Location = New System.Drawing.Point(135, 135)
        Me.txtPassword.MaxLength = 100
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(250, 23)
        Me.txtPassword.TabIndex = 8
        '
        'cmdCorreoDePrueba
        '
        Me.cmdCorreoDePrueba.Location = New System.Drawing.Point(135, 172)
        Me.cmdCorreoDePrueba.Name = "cmdCorreoDePrueba"
        Me.cmdCorreoDePrueba.Size = New System.Drawing.Size(180, 27)
        Me.cmdCorreoDePrueba.TabIndex = 9
        Me.cmdCorreoDePrueba.Text = "Enviar Correo de &Prueba"
        Me.cmdCorreoDePrueba.UseVisualStyleBackColor = True
        '
        'lblRutaRespaldo
        '
        Me.lblRutaRespaldo.AutoSize = True
        Me.lblRutaRespaldo.Location = New System.Drawing.Point(15, 18)
        Me.lblRutaRespaldo.Name = "lblRutaRespaldo"
        Me.lblRutaRespaldo.Size = New System.Drawing.Size(330, 15)
        Me.lblRutaRespaldo.TabIndex = 0
        Me.lblRutaRespaldo.Text = "Carpeta para los respaldos automáticos de la base de datos:"
        '
        'txtRutaRespaldo
        '
        Me.txtRutaRespaldo.Location = New System.Drawing.Point(18, 44)
        Me.txtRutaRespaldo.MaxLength = 255
        Me.txtRutaRespaldo.Name = "txtRutaRespaldo"
        Me.txtRutaRespaldo.Size = New System.Drawing.Size(450, 23)
        Me.txtRutaRespaldo.TabIndex = 1
        '
        'cmdExaminarRuta
        '
        Me.cmdExaminarRuta.Location = New System.Drawing.Point(474, 43)
        Me.cmdExaminarRuta.Name = "cmdExaminarRuta"
        Me.cmdExaminarRuta.Size = New System.Drawing.Size(40, 25)
        Me.cmdExaminarRuta.TabIndex = 2
        Me.cmdExaminarRuta.Text = "..."
        Me.cmdExaminarRuta.UseVisualStyleBackColor = True
        '
        'frmOpciones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(560, 381)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOpciones"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Opciones de Configuración"
        Me.Panel2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.tbpEmpresa.ResumeLayout(False)
        Me.tbpEmpresa.PerformLayout()
        Me.tbpImpuestos.ResumeLayout(False)
        Me.tbpImpuestos.PerformLayout()
        Me.tbpCorreo.ResumeLayout(False)
        Me.tbpCorreo.PerformLayout()
        Me.tbpRespaldos.ResumeLayout(False)
        Me.tbpRespaldos.PerformLayout()
        CType(Me.numPctjeImpuesto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tbpEmpresa As System.Windows.Forms.TabPage
    Friend WithEvents tbpImpuestos As System.Windows.Forms.TabPage
    Friend WithEvents tbpCorreo As System.Windows.Forms.TabPage
    Friend WithEvents tbpRespaldos As System.Windows.Forms.TabPage
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents lblNombre As System.Windows.Forms.Label
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents lblIdContribuyente As System.Windows.Forms.Label
    Friend WithEvents txtIdContribuyente As System.Windows.Forms.TextBox
    Friend WithEvents lblContacto As System.Windows.Forms.Label
    Friend WithEvents txtContacto As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblDireccion1 As System.Windows.Forms.Label
    Friend WithEvents txtDireccion1 As System.Windows.Forms.TextBox
    Friend WithEvents lblDireccion2 As System.Windows.Forms.Label
    Friend WithEvents txtDireccion2 As System.Windows.Forms.TextBox
    Friend WithEvents lblCiudad As System.Windows.Forms.Label
    Friend WithEvents txtCiudad As System.Windows.Forms.TextBox
    Friend WithEvents lblEstado As System.Windows.Forms.Label
    Friend WithEvents txtEstado As System.Windows.Forms.TextBox
    Friend WithEvents lblCodigoPostal As System.Windows.Forms.Label
    Friend WithEvents txtCodPostal As System.Windows.Forms.TextBox
    Friend WithEvents lblPais As System.Windows.Forms.Label
    Friend WithEvents txtPais As System.Windows.Forms.TextBox
    Friend WithEvents lblTelefono1 As System.Windows.Forms.Label
    Friend WithEvents txtTelefono1 As System.Windows.Forms.TextBox
    Friend WithEvents lblTelefono2 As System.Windows.Forms.Label
    Friend WithEvents txtTelefono2 As System.Windows.Forms.TextBox
    Friend WithEvents lblNombreImpuesto As System.Windows.Forms.Label
    Friend WithEvents txtNombreImpuesto As System.Windows.Forms.TextBox
    Friend WithEvents lblPctjeImpuesto As System.Windows.Forms.Label
    Friend WithEvents numPctjeImpuesto As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkActivarSeguimiento As System.Windows.Forms.CheckBox
    Friend WithEvents lblTipoDeCuenta As System.Windows.Forms.Label
    Friend WithEvents cboTipoDeCuenta As System.Windows.Forms.ComboBox
    Friend WithEvents lblPuerto As System.Windows.Forms.Label
    Friend WithEvents txtPuerto As System.Windows.Forms.TextBox
    Friend WithEvents lblCorreo As System.Windows.Forms.Label
    Friend WithEvents txtCorreo As System.Windows.Forms.TextBox
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents cmdCorreoDePrueba As System.Windows.Forms.Button
    Friend WithEvents lblRutaRespaldo As System.Windows.Forms.Label
    Friend WithEvents txtRutaRespaldo As System.Windows.Forms.TextBox
    Friend WithEvents cmdExaminarRuta As System.Windows.Forms.Button
End Class
