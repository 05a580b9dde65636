Partial Class frmOrdenDeServicio
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOrdenDeServicio))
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
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Descripción de Imagen")
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.cmdNuevaOrden = New System.Windows.Forms.ToolStripButton
        Me.cmdGuardar = New System.Windows.Forms.ToolStripButton
        Me.cmdCancelar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.cmdCancelarOrden = New System.Windows.Forms.ToolStripButton
        Me.cmdImprimirOrden = New System.Windows.Forms.ToolStripButton
        Me.cmdCerrarOrden = New System.Windows.Forms.ToolStripButton
        Me.cmdFacturarOrden = New System.Windows.Forms.ToolStripButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.dgvRecursos = New System.Windows.Forms.DataGridView
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.cmdAgregarRefaccion = New System.Windows.Forms.ToolStripButton
        Me.cmdAgregarManoDeObra = New System.Windows.Forms.ToolStripButton
        Me.cmdAgregarOtrosGastos = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.cmdQuitarRecurso = New System.Windows.Forms.ToolStripButton
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.Panel20 = New System.Windows.Forms.Panel
        Me.Panel22 = New System.Windows.Forms.Panel
        Me.dgvRecursosInidcadosEnPlantilla = New System.Windows.Forms.DataGridView
        Me.tipoDeRecurso = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Codigo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnidadDeMedida = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel21 = New System.Windows.Forms.Panel
        Me.cmdImprimirListaDeRecursos = New System.Windows.Forms.ToolStrip
        Me.cmdImpListaDeRecursos = New System.Windows.Forms.ToolStripButton
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.Panel19 = New System.Windows.Forms.Panel
        Me.dgvImagenes = New System.Windows.Forms.DataGridView
        Me.ImagenID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreDeArchivo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lvImagenes = New System.Windows.Forms.ListView
        Me.Panel18 = New System.Windows.Forms.Panel
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip
        Me.cmdAgregarImagen = New System.Windows.Forms.ToolStripButton
        Me.cmdVerImagenTamanoReal = New System.Windows.Forms.ToolStripButton
        Me.cmdEliminarImagen = New System.Windows.Forms.ToolStripButton
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.picImagen = New System.Windows.Forms.PictureBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblPctjeGasolina = New System.Windows.Forms.Label
        Me.numKilometraje = New System.Windows.Forms.NumericUpDown
        Me.lblKilometraje = New System.Windows.Forms.Label
        Me.lblLleno = New System.Windows.Forms.Label
        Me.lblVacio = New System.Windows.Forms.Label
        Me.prgrsGasolina = New System.Windows.Forms.TrackBar
        Me.lblGasolina = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.txtObservaciones = New System.Windows.Forms.TextBox
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.tlsObservaciones = New System.Windows.Forms.ToolStrip
        Me.cmdAgregarUsuario = New System.Windows.Forms.ToolStripButton
        Me.cmdAgregarFecha = New System.Windows.Forms.ToolStripButton
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.Panel23 = New System.Windows.Forms.Panel
        Me.Panel24 = New System.Windows.Forms.Panel
        Me.dgvMecanicos = New System.Windows.Forms.DataGridView
        Me.MecanicoID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel25 = New System.Windows.Forms.Panel
        Me.ToolStrip6 = New System.Windows.Forms.ToolStrip
        Me.cmdAgregarMecanico = New System.Windows.Forms.ToolStripButton
        Me.cmdQuitarMecanico = New System.Windows.Forms.ToolStripButton
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.Panel26 = New System.Windows.Forms.Panel
        Me.Panel28 = New System.Windows.Forms.Panel
        Me.dgvCorreosDeSeguimiento = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ClienteID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EnviarNDias = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FechaDeReferencia = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StatusDeEnvio = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TituloDeCorreo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel27 = New System.Windows.Forms.Panel
        Me.ToolStrip5 = New System.Windows.Forms.ToolStrip
        Me.cmdVerCorreoSelecc = New System.Windows.Forms.ToolStripButton
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Panel17 = New System.Windows.Forms.Panel
        Me.dgvPagosAplicados = New System.Windows.Forms.DataGridView
        Me.LoteDePagoID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FechaAplicacion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoAplicacion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LoteAnticipo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotalAplicacdo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.txtFacturaID = New System.Windows.Forms.ToolStripTextBox
        Me.cmdVerFactura = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.cmdAplicarPagoAnticipo = New System.Windows.Forms.ToolStripButton
        Me.cmdVerLotePago = New System.Windows.Forms.ToolStripButton
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblSubTotCDescto = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.numPctjeDescto = New System.Windows.Forms.NumericUpDown
        Me.lblImpDeDscto = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmdCerrar = New System.Windows.Forms.Button
        Me.lblSaldoDeOrden = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.lblTotalDePagos = New System.Windows.Forms.Label
        Me.lblPagos = New System.Windows.Forms.Label
        Me.lblTotalDeImpuestos = New System.Windows.Forms.Label
        Me.lblImpuesto = New System.Windows.Forms.Label
        Me.lblSubtotalDeOrden = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.lblTotalDeOrden = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.lblTotalManoDeObra = New System.Windows.Forms.Label
        Me.lblManoDeObra = New System.Windows.Forms.Label
        Me.lblTotalDeOtrosGastos = New System.Windows.Forms.Label
        Me.lblOtrosGastos = New System.Windows.Forms.Label
        Me.lblTotalDeRefacciones = New System.Windows.Forms.Label
        Me.lblRefacciones = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmdVerInfoCliente = New System.Windows.Forms.Button
        Me.cmdVerInfoVehiculo = New System.Windows.Forms.Button
        Me.lblNumeroVIN = New System.Windows.Forms.Label
        Me.txtVIN = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblVehiculoID = New System.Windows.Forms.Label
        Me.txtVehiculoID = New System.Windows.Forms.Label
        Me.lblNombreDePlantilla = New System.Windows.Forms.Label
        Me.cmdPVOrdenesDeServicio = New System.Windows.Forms.Button
        Me.lblSecDeSeguimiento = New System.Windows.Forms.Label
        Me.cboSecDeSeguimiento = New System.Windows.Forms.ComboBox
        Me.txtColor = New System.Windows.Forms.TextBox
        Me.lblColor = New System.Windows.Forms.Label
        Me.cmdGuardarServComoPlantilla = New System.Windows.Forms.Button
        Me.txtNombrePlantilla = New System.Windows.Forms.TextBox
        Me.cmdPVPlantillas = New System.Windows.Forms.Button
        Me.cboMarca = New System.Windows.Forms.ComboBox
        Me.txtPlantillaID = New System.Windows.Forms.TextBox
        Me.lblPlantillaID = New System.Windows.Forms.Label
        Me.lblFechaCierre = New System.Windows.Forms.Label
        Me.dtpFechaDeCierre = New System.Windows.Forms.DateTimePicker
        Me.dtpFechaProxServicio = New System.Windows.Forms.DateTimePicker
        Me.lblFechaProxServicio = New System.Windows.Forms.Label
        Me.cboSigServicioEn = New System.Windows.Forms.ComboBox
        Me.lblSigServicioEn = New System.Windows.Forms.Label
        Me.chkSeguimientoCte = New System.Windows.Forms.CheckBox
        Me.cboVerClientes = New System.Windows.Forms.ComboBox
        Me.lblNombreDeCliente = New System.Windows.Forms.Label
        Me.lblFechaDeEntrega = New System.Windows.Forms.Label
        Me.dtpFechaDeEntrega = New System.Windows.Forms.DateTimePicker
        Me.lblFechaDeIngreso = New System.Windows.Forms.Label
        Me.dtpFechaDeIngreso = New System.Windows.Forms.DateTimePicker
        Me.lblDescripcionDelServicio = New System.Windows.Forms.Label
        Me.txtDescripcionDeServicio = New System.Windows.Forms.TextBox
        Me.cmdAgregarVehiculo = New System.Windows.Forms.Button
        Me.cmdPVPLacas = New System.Windows.Forms.Button
        Me.txtPlacas = New System.Windows.Forms.TextBox
        Me.lblPlacas = New System.Windows.Forms.Label
        Me.cmdAgregarCliente = New System.Windows.Forms.Button
        Me.cmdPVClientes = New System.Windows.Forms.Button
        Me.txtClienteID = New System.Windows.Forms.TextBox
        Me.lblClienteID = New System.Windows.Forms.Label
        Me.lblAno = New System.Windows.Forms.Label
        Me.cboModelo = New System.Windows.Forms.ComboBox
        Me.lblModelo = New System.Windows.Forms.Label
        Me.cboAno = New System.Windows.Forms.ComboBox
        Me.lblVehiculoMarca = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.cboStatus = New System.Windows.Forms.ComboBox
        Me.txtOrdenDeServicio = New System.Windows.Forms.TextBox
        Me.lblOrdenDeServicio = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.dgvRecursos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Panel22.SuspendLayout()
        CType(Me.dgvRecursosInidcadosEnPlantilla, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel21.SuspendLayout()
        Me.cmdImprimirListaDeRecursos.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel19.SuspendLayout()
        CType(Me.dgvImagenes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel18.SuspendLayout()
        Me.ToolStrip4.SuspendLayout()
        Me.Panel14.SuspendLayout()
        CType(Me.picImagen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.numKilometraje, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.prgrsGasolina, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.tlsObservaciones.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.Panel24.SuspendLayout()
        CType(Me.dgvMecanicos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel25.SuspendLayout()
        Me.ToolStrip6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.Panel26.SuspendLayout()
        Me.Panel28.SuspendLayout()
        CType(Me.dgvCorreosDeSeguimiento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel27.SuspendLayout()
        Me.ToolStrip5.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel17.SuspendLayout()
        CType(Me.dgvPagosAplicados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel16.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.numPctjeDescto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdNuevaOrden, Me.cmdGuardar, Me.cmdCancelar, Me.ToolStripSeparator1, Me.cmdCancelarOrden, Me.cmdImprimirOrden, Me.cmdCerrarOrden, Me.cmdFacturarOrden})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(915, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'cmdNuevaOrden
        '
        Me.cmdNuevaOrden.Image = CType(resources.GetObject("cmdNuevaOrden.Image"), System.Drawing.Image)
        Me.cmdNuevaOrden.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdNuevaOrden.Name = "cmdNuevaOrden"
        Me.cmdNuevaOrden.Size = New System.Drawing.Size(61, 22)
        Me.cmdNuevaOrden.Text = "&Nueva"
        Me.cmdNuevaOrden.Visible = False
        '
        'cmdGuardar
        '
        Me.cmdGuardar.Image = CType(resources.GetObject("cmdGuardar.Image"), System.Drawing.Image)
        Me.cmdGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdGuardar.Name = "cmdGuardar"
        Me.cmdGuardar.Size = New System.Drawing.Size(69, 22)
        Me.cmdGuardar.Text = "&Guardar"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Image = CType(resources.GetObject("cmdCancelar.Image"), System.Drawing.Image)
        Me.cmdCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(123, 22)
        Me.cmdCancelar.Text = "&Cancelar Cambios"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'cmdCancelarOrden
        '
        Me.cmdCancelarOrden.Enabled = False
        Me.cmdCancelarOrden.Image = CType(resources.GetObject("cmdCancelarOrden.Image"), System.Drawing.Image)
        Me.cmdCancelarOrden.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdCancelarOrden.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCancelarOrden.Name = "cmdCancelarOrden"
        Me.cmdCancelarOrden.Size = New System.Drawing.Size(106, 22)
        Me.cmdCancelarOrden.Text = "Ca&ncelar Orden"
        '
        'cmdImprimirOrden
        '
        Me.cmdImprimirOrden.Image = CType(resources.GetObject("cmdImprimirOrden.Image"), System.Drawing.Image)
        Me.cmdImprimirOrden.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdImprimirOrden.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdImprimirOrden.Name = "cmdImprimirOrden"
        Me.cmdImprimirOrden.Size = New System.Drawing.Size(73, 22)
        Me.cmdImprimirOrden.Text = "&Imprimir"
        '
        'cmdCerrarOrden
        '
        Me.cmdCerrarOrden.Enabled = False
        Me.cmdCerrarOrden.Image = CType(resources.GetObject("cmdCerrarOrden.Image"), System.Drawing.Image)
        Me.cmdCerrarOrden.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdCerrarOrden.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCerrarOrden.Name = "cmdCerrarOrden"
        Me.cmdCerrarOrden.Size = New System.Drawing.Size(59, 22)
        Me.cmdCerrarOrden.Text = "Ce&rrar"
        '
        'cmdFacturarOrden
        '
        Me.cmdFacturarOrden.Enabled = False
        Me.cmdFacturarOrden.Image = CType(resources.GetObject("cmdFacturarOrden.Image"), System.Drawing.Image)
        Me.cmdFacturarOrden.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdFacturarOrden.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdFacturarOrden.Name = "cmdFacturarOrden"
        Me.cmdFacturarOrden.Size = New System.Drawing.Size(68, 22)
        Me.cmdFacturarOrden.Text = "&Facturar"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ToolStrip1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(915, 29)
        Me.Panel1.TabIndex = 4
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 29)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(915, 612)
        Me.Panel2.TabIndex = 5
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 277)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(915, 335)
        Me.Panel4.TabIndex = 2
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Panel6)
        Me.Panel5.Controls.Add(Me.Panel12)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(915, 335)
        Me.Panel5.TabIndex = 2
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(686, 335)
        Me.Panel6.TabIndex = 1
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.TabControl1)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(686, 335)
        Me.Panel7.TabIndex = 2
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(686, 335)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.Panel8)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(678, 307)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Recursos Utilizados"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.dgvRecursos)
        Me.Panel8.Controls.Add(Me.Panel9)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(3, 3)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(672, 301)
        Me.Panel8.TabIndex = 1
        '
        'dgvRecursos
        '
        Me.dgvRecursos.AllowUserToAddRows = False
        Me.dgvRecursos.AllowUserToDeleteRows = False
        Me.dgvRecursos.AllowUserToOrderColumns = True
        Me.dgvRecursos.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.dgvRecursos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvRecursos.BackgroundColor = System.Drawing.Color.White
        Me.dgvRecursos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvRecursos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.InactiveCaption
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRecursos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvRecursos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRecursos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvRecursos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvRecursos.GridColor = System.Drawing.Color.White
        Me.dgvRecursos.Location = New System.Drawing.Point(0, 25)
        Me.dgvRecursos.MultiSelect = False
        Me.dgvRecursos.Name = "dgvRecursos"
        Me.dgvRecursos.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRecursos.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvRecursos.RowHeadersVisible = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.dgvRecursos.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvRecursos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRecursos.ShowEditingIcon = False
        Me.dgvRecursos.Size = New System.Drawing.Size(672, 276)
        Me.dgvRecursos.StandardTab = True
        Me.dgvRecursos.TabIndex = 0
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.ToolStrip2)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(672, 25)
        Me.Panel9.TabIndex = 1
        '
        'ToolStrip2
        '
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdAgregarRefaccion, Me.cmdAgregarManoDeObra, Me.cmdAgregarOtrosGastos, Me.ToolStripSeparator3, Me.cmdQuitarRecurso})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(672, 25)
        Me.ToolStrip2.TabIndex = 0
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'cmdAgregarRefaccion
        '
        Me.cmdAgregarRefaccion.Image = CType(resources.GetObject("cmdAgregarRefaccion.Image"), System.Drawing.Image)
        Me.cmdAgregarRefaccion.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAgregarRefaccion.Name = "cmdAgregarRefaccion"
        Me.cmdAgregarRefaccion.Size = New System.Drawing.Size(124, 22)
        Me.cmdAgregarRefaccion.Text = "Agregar Refacción"
        '
        'cmdAgregarManoDeObra
        '
        Me.cmdAgregarManoDeObra.Image = CType(resources.GetObject("cmdAgregarManoDeObra.Image"), System.Drawing.Image)
        Me.cmdAgregarManoDeObra.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAgregarManoDeObra.Name = "cmdAgregarManoDeObra"
        Me.cmdAgregarManoDeObra.Size = New System.Drawing.Size(148, 22)
        Me.cmdAgregarManoDeObra.Text = "Agregar Mano de Obra"
        '
        'cmdAgregarOtrosGastos
        '
        Me.cmdAgregarOtrosGastos.Image = CType(resources.GetObject("cmdAgregarOtrosGastos.Image"), System.Drawing.Image)
        Me.cmdAgregarOtrosGastos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAgregarOtrosGastos.Name = "cmdAgregarOtrosGastos"
        Me.cmdAgregarOtrosGastos.Size = New System.Drawing.Size(139, 22)
        Me.cmdAgregarOtrosGastos.Text = "Agregar Otros Gastos"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'cmdQuitarRecurso
        '
        Me.cmdQuitarRecurso.Image = CType(resources.GetObject("cmdQuitarRecurso.Image"), System.Drawing.Image)
        Me.cmdQuitarRecurso.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdQuitarRecurso.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdQuitarRecurso.Name = "cmdQuitarRecurso"
        Me.cmdQuitarRecurso.Size = New System.Drawing.Size(57, 22)
        Me.cmdQuitarRecurso.Text = "Quitar"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Panel20)
        Me.TabPage6.Location = New System.Drawing.Point(4, 24)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(678, 307)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Recursos Indicados en Plantilla"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Panel20
        '
        Me.Panel20.Controls.Add(Me.Panel22)
        Me.Panel20.Controls.Add(Me.Panel21)
        Me.Panel20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel20.Location = New System.Drawing.Point(0, 0)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(678, 307)
        Me.Panel20.TabIndex = 0
        '
        'Panel22
        '
        Me.Panel22.Controls.Add(Me.dgvRecursosInidcadosEnPlantilla)
        Me.Panel22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel22.Location = New System.Drawing.Point(0, 28)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(678, 279)
        Me.Panel22.TabIndex = 1
        '
        'dgvRecursosInidcadosEnPlantilla
        '
        Me.dgvRecursosInidcadosEnPlantilla.AllowUserToAddRows = False
        Me.dgvRecursosInidcadosEnPlantilla.AllowUserToDeleteRows = False
        Me.dgvRecursosInidcadosEnPlantilla.AllowUserToOrderColumns = True
        Me.dgvRecursosInidcadosEnPlantilla.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.dgvRecursosInidcadosEnPlantilla.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvRecursosInidcadosEnPlantilla.BackgroundColor = System.Drawing.Color.White
        Me.dgvRecursosInidcadosEnPlantilla.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvRecursosInidcadosEnPlantilla.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.InactiveCaption
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRecursosInidcadosEnPlantilla.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvRecursosInidcadosEnPlantilla.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRecursosInidcadosEnPlantilla.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.tipoDeRecurso, Me.Codigo, Me.Descripcion, Me.UnidadDeMedida, Me.Cantidad})
        Me.dgvRecursosInidcadosEnPlantilla.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvRecursosInidcadosEnPlantilla.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvRecursosInidcadosEnPlantilla.GridColor = System.Drawing.Color.White
        Me.dgvRecursosInidcadosEnPlantilla.Location = New System.Drawing.Point(0, 0)
        Me.dgvRecursosInidcadosEnPlantilla.MultiSelect = False
        Me.dgvRecursosInidcadosEnPlantilla.Name = "dgvRecursosInidcadosEnPlantilla"
        Me.dgvRecursosInidcadosEnPlantilla.ReadOnly = True
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRecursosInidcadosEnPlantilla.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvRecursosInidcadosEnPlantilla.RowHeadersVisible = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.dgvRecursosInidcadosEnPlantilla.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvRecursosInidcadosEnPlantilla.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRecursosInidcadosEnPlantilla.ShowEditingIcon = False
        Me.dgvRecursosInidcadosEnPlantilla.Size = New System.Drawing.Size(678, 279)
        Me.dgvRecursosInidcadosEnPlantilla.StandardTab = True
        Me.dgvRecursosInidcadosEnPlantilla.TabIndex = 1
        '
        'tipoDeRecurso
        '
        Me.tipoDeRecurso.HeaderText = "Recurso"
        Me.tipoDeRecurso.Name = "tipoDeRecurso"
        Me.tipoDeRecurso.ReadOnly = True
        '
        'Codigo
        '
        Me.Codigo.HeaderText = "Código"
        Me.Codigo.Name = "Codigo"
        Me.Codigo.ReadOnly = True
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
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = "0"
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle9
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        '
        'Panel21
        '
        Me.Panel21.Controls.Add(Me.cmdImprimirListaDeRecursos)
        Me.Panel21.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel21.Location = New System.Drawing.Point(0, 0)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(678, 28)
        Me.Panel21.TabIndex = 0
        '
        'cmdImprimirListaDeRecursos
        '
        Me.cmdImprimirListaDeRecursos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdImprimirListaDeRecursos.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.cmdImprimirListaDeRecursos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdImpListaDeRecursos})
        Me.cmdImprimirListaDeRecursos.Location = New System.Drawing.Point(0, 0)
        Me.cmdImprimirListaDeRecursos.Name = "cmdImprimirListaDeRecursos"
        Me.cmdImprimirListaDeRecursos.Size = New System.Drawing.Size(678, 28)
        Me.cmdImprimirListaDeRecursos.TabIndex = 1
        Me.cmdImprimirListaDeRecursos.Text = "ToolStrip5"
        '
        'cmdImpListaDeRecursos
        '
        Me.cmdImpListaDeRecursos.Image = CType(resources.GetObject("cmdImpListaDeRecursos.Image"), System.Drawing.Image)
        Me.cmdImpListaDeRecursos.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdImpListaDeRecursos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdImpListaDeRecursos.Name = "cmdImpListaDeRecursos"
        Me.cmdImpListaDeRecursos.Size = New System.Drawing.Size(166, 25)
        Me.cmdImpListaDeRecursos.Text = "Imprimir Lista de Recursos"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me.Panel13)
        Me.TabPage4.Controls.Add(Me.GroupBox2)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(678, 307)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Recepción "
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.GroupBox4)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel13.Location = New System.Drawing.Point(0, 66)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(678, 241)
        Me.Panel13.TabIndex = 1
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Panel15)
        Me.GroupBox4.Controls.Add(Me.Panel14)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(678, 241)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Pintura y Golpes"
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.Panel19)
        Me.Panel15.Controls.Add(Me.Panel18)
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel15.Location = New System.Drawing.Point(3, 19)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(440, 219)
        Me.Panel15.TabIndex = 1
        '
        'Panel19
        '
        Me.Panel19.Controls.Add(Me.dgvImagenes)
        Me.Panel19.Controls.Add(Me.lvImagenes)
        Me.Panel19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel19.Location = New System.Drawing.Point(0, 25)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(440, 194)
        Me.Panel19.TabIndex = 4
        '
        'dgvImagenes
        '
        Me.dgvImagenes.AllowUserToAddRows = False
        Me.dgvImagenes.AllowUserToDeleteRows = False
        Me.dgvImagenes.AllowUserToOrderColumns = True
        Me.dgvImagenes.AllowUserToResizeRows = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.dgvImagenes.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvImagenes.BackgroundColor = System.Drawing.Color.White
        Me.dgvImagenes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvImagenes.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.InactiveCaption
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvImagenes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvImagenes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvImagenes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ImagenID, Me.NombreDeArchivo, Me.DataGridViewTextBoxColumn2})
        Me.dgvImagenes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvImagenes.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvImagenes.GridColor = System.Drawing.Color.White
        Me.dgvImagenes.Location = New System.Drawing.Point(0, 0)
        Me.dgvImagenes.MultiSelect = False
        Me.dgvImagenes.Name = "dgvImagenes"
        Me.dgvImagenes.ReadOnly = True
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvImagenes.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvImagenes.RowHeadersVisible = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.dgvImagenes.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.dgvImagenes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvImagenes.ShowEditingIcon = False
        Me.dgvImagenes.Size = New System.Drawing.Size(440, 194)
        Me.dgvImagenes.StandardTab = True
        Me.dgvImagenes.TabIndex = 0
        '
        'ImagenID
        '
        Me.ImagenID.HeaderText = "Imagen ID"
        Me.ImagenID.Name = "ImagenID"
        Me.ImagenID.ReadOnly = True
        Me.ImagenID.Visible = False
        '
        'NombreDeArchivo
        '
        Me.NombreDeArchivo.HeaderText = "Archivo"
        Me.NombreDeArchivo.Name = "NombreDeArchivo"
        Me.NombreDeArchivo.ReadOnly = True
        Me.NombreDeArchivo.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn2.HeaderText = "Descripción de Imagen"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'lvImagenes
        '
        Me.lvImagenes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvImagenes.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1})
        Me.lvImagenes.Location = New System.Drawing.Point(0, 0)
        Me.lvImagenes.Name = "lvImagenes"
        Me.lvImagenes.Size = New System.Drawing.Size(440, 194)
        Me.lvImagenes.TabIndex = 0
        Me.lvImagenes.UseCompatibleStateImageBehavior = False
        Me.lvImagenes.View = System.Windows.Forms.View.Details
        '
        'Panel18
        '
        Me.Panel18.Controls.Add(Me.ToolStrip4)
        Me.Panel18.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel18.Location = New System.Drawing.Point(0, 0)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(440, 25)
        Me.Panel18.TabIndex = 3
        '
        'ToolStrip4
        '
        Me.ToolStrip4.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdAgregarImagen, Me.cmdVerImagenTamanoReal, Me.cmdEliminarImagen})
        Me.ToolStrip4.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip4.Name = "ToolStrip4"
        Me.ToolStrip4.Size = New System.Drawing.Size(440, 25)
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
        Me.cmdAgregarImagen.Text = "Agregar Imagen"
        '
        'cmdVerImagenTamanoReal
        '
        Me.cmdVerImagenTamanoReal.Image = CType(resources.GetObject("cmdVerImagenTamanoReal.Image"), System.Drawing.Image)
        Me.cmdVerImagenTamanoReal.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdVerImagenTamanoReal.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdVerImagenTamanoReal.Name = "cmdVerImagenTamanoReal"
        Me.cmdVerImagenTamanoReal.Size = New System.Drawing.Size(115, 22)
        Me.cmdVerImagenTamanoReal.Text = "Ampliar Imagen "
        '
        'cmdEliminarImagen
        '
        Me.cmdEliminarImagen.Image = CType(resources.GetObject("cmdEliminarImagen.Image"), System.Drawing.Image)
        Me.cmdEliminarImagen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdEliminarImagen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdEliminarImagen.Name = "cmdEliminarImagen"
        Me.cmdEliminarImagen.Size = New System.Drawing.Size(110, 22)
        Me.cmdEliminarImagen.Text = "Eliminar Imagen"
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.White
        Me.Panel14.Controls.Add(Me.picImagen)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel14.Location = New System.Drawing.Point(443, 19)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(232, 219)
        Me.Panel14.TabIndex = 0
        '
        'picImagen
        '
        Me.picImagen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picImagen.Image = CType(resources.GetObject("picImagen.Image"), System.Drawing.Image)
        Me.picImagen.Location = New System.Drawing.Point(4, 5)
        Me.picImagen.Name = "picImagen"
        Me.picImagen.Size = New System.Drawing.Size(228, 214)
        Me.picImagen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picImagen.TabIndex = 0
        Me.picImagen.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblPctjeGasolina)
        Me.GroupBox2.Controls.Add(Me.numKilometraje)
        Me.GroupBox2.Controls.Add(Me.lblKilometraje)
        Me.GroupBox2.Controls.Add(Me.lblLleno)
        Me.GroupBox2.Controls.Add(Me.lblVacio)
        Me.GroupBox2.Controls.Add(Me.prgrsGasolina)
        Me.GroupBox2.Controls.Add(Me.lblGasolina)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(678, 66)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Indicadores"
        '
        'lblPctjeGasolina
        '
        Me.lblPctjeGasolina.AutoSize = True
        Me.lblPctjeGasolina.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPctjeGasolina.Location = New System.Drawing.Point(69, 26)
        Me.lblPctjeGasolina.Name = "lblPctjeGasolina"
        Me.lblPctjeGasolina.Size = New System.Drawing.Size(26, 15)
        Me.lblPctjeGasolina.TabIndex = 1
        Me.lblPctjeGasolina.Text = "0 %"
        Me.lblPctjeGasolina.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'numKilometraje
        '
        Me.numKilometraje.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numKilometraje.Location = New System.Drawing.Point(549, 19)
        Me.numKilometraje.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.numKilometraje.Name = "numKilometraje"
        Me.numKilometraje.Size = New System.Drawing.Size(118, 23)
        Me.numKilometraje.TabIndex = 6
        Me.numKilometraje.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblKilometraje
        '
        Me.lblKilometraje.AutoSize = True
        Me.lblKilometraje.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKilometraje.Location = New System.Drawing.Point(462, 27)
        Me.lblKilometraje.Name = "lblKilometraje"
        Me.lblKilometraje.Size = New System.Drawing.Size(70, 15)
        Me.lblKilometraje.TabIndex = 5
        Me.lblKilometraje.Text = "Kilometraje:"
        '
        'lblLleno
        '
        Me.lblLleno.AutoSize = True
        Me.lblLleno.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLleno.Location = New System.Drawing.Point(355, 27)
        Me.lblLleno.Name = "lblLleno"
        Me.lblLleno.Size = New System.Drawing.Size(36, 15)
        Me.lblLleno.TabIndex = 4
        Me.lblLleno.Text = "Lleno"
        '
        'lblVacio
        '
        Me.lblVacio.AutoSize = True
        Me.lblVacio.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVacio.Location = New System.Drawing.Point(127, 27)
        Me.lblVacio.Name = "lblVacio"
        Me.lblVacio.Size = New System.Drawing.Size(36, 15)
        Me.lblVacio.TabIndex = 2
        Me.lblVacio.Text = "Vacio"
        '
        'prgrsGasolina
        '
        Me.prgrsGasolina.LargeChange = 1
        Me.prgrsGasolina.Location = New System.Drawing.Point(164, 15)
        Me.prgrsGasolina.Maximum = 20
        Me.prgrsGasolina.Name = "prgrsGasolina"
        Me.prgrsGasolina.Size = New System.Drawing.Size(185, 45)
        Me.prgrsGasolina.TabIndex = 3
        Me.prgrsGasolina.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        '
        'lblGasolina
        '
        Me.lblGasolina.AutoSize = True
        Me.lblGasolina.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGasolina.Location = New System.Drawing.Point(8, 27)
        Me.lblGasolina.Name = "lblGasolina"
        Me.lblGasolina.Size = New System.Drawing.Size(55, 15)
        Me.lblGasolina.TabIndex = 0
        Me.lblGasolina.Text = "Gasolina:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel10)
        Me.TabPage2.Controls.Add(Me.Panel11)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(678, 307)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Observaciones"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.txtObservaciones)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Location = New System.Drawing.Point(3, 32)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(672, 272)
        Me.Panel10.TabIndex = 3
        '
        'txtObservaciones
        '
        Me.txtObservaciones.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtObservaciones.Location = New System.Drawing.Point(0, 0)
        Me.txtObservaciones.Multiline = True
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(672, 272)
        Me.txtObservaciones.TabIndex = 60
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.tlsObservaciones)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel11.Location = New System.Drawing.Point(3, 3)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(672, 29)
        Me.Panel11.TabIndex = 1
        '
        'tlsObservaciones
        '
        Me.tlsObservaciones.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tlsObservaciones.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdAgregarUsuario, Me.cmdAgregarFecha})
        Me.tlsObservaciones.Location = New System.Drawing.Point(0, 0)
        Me.tlsObservaciones.Name = "tlsObservaciones"
        Me.tlsObservaciones.Size = New System.Drawing.Size(672, 25)
        Me.tlsObservaciones.TabIndex = 2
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
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Panel23)
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(678, 307)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Mecánicos"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Panel23
        '
        Me.Panel23.Controls.Add(Me.Panel24)
        Me.Panel23.Controls.Add(Me.Panel25)
        Me.Panel23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel23.Location = New System.Drawing.Point(0, 0)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(678, 307)
        Me.Panel23.TabIndex = 1
        '
        'Panel24
        '
        Me.Panel24.Controls.Add(Me.dgvMecanicos)
        Me.Panel24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel24.Location = New System.Drawing.Point(0, 28)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(678, 279)
        Me.Panel24.TabIndex = 1
        '
        'dgvMecanicos
        '
        Me.dgvMecanicos.AllowUserToAddRows = False
        Me.dgvMecanicos.AllowUserToDeleteRows = False
        Me.dgvMecanicos.AllowUserToOrderColumns = True
        Me.dgvMecanicos.AllowUserToResizeRows = False
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.dgvMecanicos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle14
        Me.dgvMecanicos.BackgroundColor = System.Drawing.Color.White
        Me.dgvMecanicos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvMecanicos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.InactiveCaption
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMecanicos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.dgvMecanicos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMecanicos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.MecanicoID, Me.Nombre})
        Me.dgvMecanicos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvMecanicos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvMecanicos.GridColor = System.Drawing.Color.White
        Me.dgvMecanicos.Location = New System.Drawing.Point(0, 0)
        Me.dgvMecanicos.MultiSelect = False
        Me.dgvMecanicos.Name = "dgvMecanicos"
        Me.dgvMecanicos.ReadOnly = True
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMecanicos.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dgvMecanicos.RowHeadersVisible = False
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.dgvMecanicos.RowsDefaultCellStyle = DataGridViewCellStyle17
        Me.dgvMecanicos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvMecanicos.ShowEditingIcon = False
        Me.dgvMecanicos.Size = New System.Drawing.Size(678, 279)
        Me.dgvMecanicos.StandardTab = True
        Me.dgvMecanicos.TabIndex = 1
        '
        'MecanicoID
        '
        Me.MecanicoID.HeaderText = "Mecánico ID"
        Me.MecanicoID.Name = "MecanicoID"
        Me.MecanicoID.ReadOnly = True
        '
        'Nombre
        '
        Me.Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        '
        'Panel25
        '
        Me.Panel25.Controls.Add(Me.ToolStrip6)
        Me.Panel25.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel25.Location = New System.Drawing.Point(0, 0)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(678, 28)
        Me.Panel25.TabIndex = 0
        '
        'ToolStrip6
        '
        Me.ToolStrip6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip6.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdAgregarMecanico, Me.cmdQuitarMecanico})
        Me.ToolStrip6.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip6.Name = "ToolStrip6"
        Me.ToolStrip6.Size = New System.Drawing.Size(678, 28)
        Me.ToolStrip6.TabIndex = 1
        Me.ToolStrip6.Text = "ToolStrip6"
        '
        'cmdAgregarMecanico
        '
        Me.cmdAgregarMecanico.Image = CType(resources.GetObject("cmdAgregarMecanico.Image"), System.Drawing.Image)
        Me.cmdAgregarMecanico.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdAgregarMecanico.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAgregarMecanico.Name = "cmdAgregarMecanico"
        Me.cmdAgregarMecanico.Size = New System.Drawing.Size(124, 25)
        Me.cmdAgregarMecanico.Text = "Agregar Mecánico"
        '
        'cmdQuitarMecanico
        '
        Me.cmdQuitarMecanico.Image = CType(resources.GetObject("cmdQuitarMecanico.Image"), System.Drawing.Image)
        Me.cmdQuitarMecanico.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdQuitarMecanico.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdQuitarMecanico.Name = "cmdQuitarMecanico"
        Me.cmdQuitarMecanico.Size = New System.Drawing.Size(112, 25)
        Me.cmdQuitarMecanico.Text = "Quitar Mecánico"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Panel26)
        Me.TabPage7.Location = New System.Drawing.Point(4, 24)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(678, 307)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Seguimiento"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Panel26
        '
        Me.Panel26.Controls.Add(Me.Panel28)
        Me.Panel26.Controls.Add(Me.Panel27)
        Me.Panel26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel26.Location = New System.Drawing.Point(0, 0)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(678, 307)
        Me.Panel26.TabIndex = 0
        '
        'Panel28
        '
        Me.Panel28.Controls.Add(Me.dgvCorreosDeSeguimiento)
        Me.Panel28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel28.Location = New System.Drawing.Point(0, 29)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(678, 278)
        Me.Panel28.TabIndex = 1
        '
        'dgvCorreosDeSeguimiento
        '
        Me.dgvCorreosDeSeguimiento.AllowUserToAddRows = False
        Me.dgvCorreosDeSeguimiento.AllowUserToDeleteRows = False
        Me.dgvCorreosDeSeguimiento.AllowUserToOrderColumns = True
        Me.dgvCorreosDeSeguimiento.AllowUserToResizeRows = False
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.dgvCorreosDeSeguimiento.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle18
        Me.dgvCorreosDeSeguimiento.BackgroundColor = System.Drawing.Color.White
        Me.dgvCorreosDeSeguimiento.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvCorreosDeSeguimiento.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.InactiveCaption
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCorreosDeSeguimiento.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.dgvCorreosDeSeguimiento.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCorreosDeSeguimiento.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.ClienteID, Me.EnviarNDias, Me.FechaDeReferencia, Me.DataGridViewTextBoxColumn3, Me.StatusDeEnvio, Me.TituloDeCorreo})
        Me.dgvCorreosDeSeguimiento.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvCorreosDeSeguimiento.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvCorreosDeSeguimiento.GridColor = System.Drawing.Color.White
        Me.dgvCorreosDeSeguimiento.Location = New System.Drawing.Point(0, 0)
        Me.dgvCorreosDeSeguimiento.MultiSelect = False
        Me.dgvCorreosDeSeguimiento.Name = "dgvCorreosDeSeguimiento"
        Me.dgvCorreosDeSeguimiento.ReadOnly = True
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCorreosDeSeguimiento.RowHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.dgvCorreosDeSeguimiento.RowHeadersVisible = False
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.dgvCorreosDeSeguimiento.RowsDefaultCellStyle = DataGridViewCellStyle21
        Me.dgvCorreosDeSeguimiento.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvCorreosDeSeguimiento.ShowEditingIcon = False
        Me.dgvCorreosDeSeguimiento.Size = New System.Drawing.Size(678, 278)
        Me.dgvCorreosDeSeguimiento.StandardTab = True
        Me.dgvCorreosDeSeguimiento.TabIndex = 2
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridViewTextBoxColumn1.HeaderText = "CorreoID"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 50
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 50
        '
        'ClienteID
        '
        Me.ClienteID.HeaderText = "ClienteID"
        Me.ClienteID.Name = "ClienteID"
        Me.ClienteID.ReadOnly = True
        Me.ClienteID.Visible = False
        '
        'EnviarNDias
        '
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.EnviarNDias.DefaultCellStyle = DataGridViewCellStyle23
        Me.EnviarNDias.HeaderText = "Enviar (n) días"
        Me.EnviarNDias.Name = "EnviarNDias"
        Me.EnviarNDias.ReadOnly = True
        Me.EnviarNDias.Width = 80
        '
        'FechaDeReferencia
        '
        Me.FechaDeReferencia.HeaderText = "Fecha de Referencia"
        Me.FechaDeReferencia.Name = "FechaDeReferencia"
        Me.FechaDeReferencia.ReadOnly = True
        Me.FechaDeReferencia.Width = 200
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn3.HeaderText = "Fecha de Envio"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 65
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 90
        '
        'StatusDeEnvio
        '
        Me.StatusDeEnvio.HeaderText = "Status de Envio"
        Me.StatusDeEnvio.Name = "StatusDeEnvio"
        Me.StatusDeEnvio.ReadOnly = True
        '
        'TituloDeCorreo
        '
        Me.TituloDeCorreo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TituloDeCorreo.HeaderText = "Título de Correo"
        Me.TituloDeCorreo.Name = "TituloDeCorreo"
        Me.TituloDeCorreo.ReadOnly = True
        Me.TituloDeCorreo.Width = 300
        '
        'Panel27
        '
        Me.Panel27.Controls.Add(Me.ToolStrip5)
        Me.Panel27.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel27.Location = New System.Drawing.Point(0, 0)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(678, 29)
        Me.Panel27.TabIndex = 0
        '
        'ToolStrip5
        '
        Me.ToolStrip5.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdVerCorreoSelecc})
        Me.ToolStrip5.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip5.Name = "ToolStrip5"
        Me.ToolStrip5.Size = New System.Drawing.Size(678, 25)
        Me.ToolStrip5.TabIndex = 1
        Me.ToolStrip5.Text = "ToolStrip5"
        '
        'cmdVerCorreoSelecc
        '
        Me.cmdVerCorreoSelecc.Image = CType(resources.GetObject("cmdVerCorreoSelecc.Image"), System.Drawing.Image)
        Me.cmdVerCorreoSelecc.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdVerCorreoSelecc.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdVerCorreoSelecc.Name = "cmdVerCorreoSelecc"
        Me.cmdVerCorreoSelecc.Size = New System.Drawing.Size(156, 22)
        Me.cmdVerCorreoSelecc.Text = "Ver Correo Seleccionado"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel17)
        Me.TabPage3.Controls.Add(Me.Panel16)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(678, 307)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Facturación"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.White
        Me.Panel17.Controls.Add(Me.dgvPagosAplicados)
        Me.Panel17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel17.Location = New System.Drawing.Point(0, 25)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(678, 282)
        Me.Panel17.TabIndex = 0
        '
        'dgvPagosAplicados
        '
        Me.dgvPagosAplicados.AllowUserToAddRows = False
        Me.dgvPagosAplicados.AllowUserToDeleteRows = False
        Me.dgvPagosAplicados.AllowUserToOrderColumns = True
        Me.dgvPagosAplicados.AllowUserToResizeRows = False
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.dgvPagosAplicados.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle24
        Me.dgvPagosAplicados.BackgroundColor = System.Drawing.Color.White
        Me.dgvPagosAplicados.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvPagosAplicados.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.SystemColors.InactiveCaption
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPagosAplicados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle25
        Me.dgvPagosAplicados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPagosAplicados.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LoteDePagoID, Me.FechaAplicacion, Me.TipoAplicacion, Me.LoteAnticipo, Me.TotalAplicacdo})
        Me.dgvPagosAplicados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvPagosAplicados.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvPagosAplicados.GridColor = System.Drawing.Color.White
        Me.dgvPagosAplicados.Location = New System.Drawing.Point(0, 0)
        Me.dgvPagosAplicados.MultiSelect = False
        Me.dgvPagosAplicados.Name = "dgvPagosAplicados"
        Me.dgvPagosAplicados.ReadOnly = True
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPagosAplicados.RowHeadersDefaultCellStyle = DataGridViewCellStyle26
        Me.dgvPagosAplicados.RowHeadersVisible = False
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.dgvPagosAplicados.RowsDefaultCellStyle = DataGridViewCellStyle27
        Me.dgvPagosAplicados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvPagosAplicados.ShowEditingIcon = False
        Me.dgvPagosAplicados.Size = New System.Drawing.Size(678, 282)
        Me.dgvPagosAplicados.StandardTab = True
        Me.dgvPagosAplicados.TabIndex = 3
        '
        'LoteDePagoID
        '
        Me.LoteDePagoID.HeaderText = "Lote de Pago"
        Me.LoteDePagoID.Name = "LoteDePagoID"
        Me.LoteDePagoID.ReadOnly = True
        Me.LoteDePagoID.Width = 120
        '
        'FechaAplicacion
        '
        Me.FechaAplicacion.HeaderText = "Fecha de Aplicación"
        Me.FechaAplicacion.Name = "FechaAplicacion"
        Me.FechaAplicacion.ReadOnly = True
        Me.FechaAplicacion.Width = 120
        '
        'TipoAplicacion
        '
        Me.TipoAplicacion.HeaderText = "Tipo de Aplicación"
        Me.TipoAplicacion.Name = "TipoAplicacion"
        Me.TipoAplicacion.ReadOnly = True
        Me.TipoAplicacion.Width = 120
        '
        'LoteAnticipo
        '
        Me.LoteAnticipo.HeaderText = "Lote de Anticipo"
        Me.LoteAnticipo.Name = "LoteAnticipo"
        Me.LoteAnticipo.ReadOnly = True
        Me.LoteAnticipo.Width = 120
        '
        'TotalAplicacdo
        '
        Me.TotalAplicacdo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.Format = "N2"
        DataGridViewCellStyle28.NullValue = Nothing
        Me.TotalAplicacdo.DefaultCellStyle = DataGridViewCellStyle28
        Me.TotalAplicacdo.HeaderText = "Total Aplicado"
        Me.TotalAplicacdo.Name = "TotalAplicacdo"
        Me.TotalAplicacdo.ReadOnly = True
        '
        'Panel16
        '
        Me.Panel16.Controls.Add(Me.ToolStrip3)
        Me.Panel16.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel16.Location = New System.Drawing.Point(0, 0)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(678, 25)
        Me.Panel16.TabIndex = 2
        '
        'ToolStrip3
        '
        Me.ToolStrip3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.txtFacturaID, Me.cmdVerFactura, Me.ToolStripSeparator2, Me.cmdAplicarPagoAnticipo, Me.cmdVerLotePago})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(678, 25)
        Me.ToolStrip3.TabIndex = 0
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(88, 22)
        Me.ToolStripLabel1.Text = "Lote de Factura"
        '
        'txtFacturaID
        '
        Me.txtFacturaID.Name = "txtFacturaID"
        Me.txtFacturaID.ReadOnly = True
        Me.txtFacturaID.Size = New System.Drawing.Size(100, 25)
        '
        'cmdVerFactura
        '
        Me.cmdVerFactura.Image = CType(resources.GetObject("cmdVerFactura.Image"), System.Drawing.Image)
        Me.cmdVerFactura.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdVerFactura.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdVerFactura.Name = "cmdVerFactura"
        Me.cmdVerFactura.Size = New System.Drawing.Size(128, 22)
        Me.cmdVerFactura.Text = "Ver Lote de Factura"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'cmdAplicarPagoAnticipo
        '
        Me.cmdAplicarPagoAnticipo.Image = CType(resources.GetObject("cmdAplicarPagoAnticipo.Image"), System.Drawing.Image)
        Me.cmdAplicarPagoAnticipo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdAplicarPagoAnticipo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAplicarPagoAnticipo.Name = "cmdAplicarPagoAnticipo"
        Me.cmdAplicarPagoAnticipo.Size = New System.Drawing.Size(198, 22)
        Me.cmdAplicarPagoAnticipo.Text = "Aplicar Pago/Anticipo  a Factura"
        '
        'cmdVerLotePago
        '
        Me.cmdVerLotePago.Image = CType(resources.GetObject("cmdVerLotePago.Image"), System.Drawing.Image)
        Me.cmdVerLotePago.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdVerLotePago.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdVerLotePago.Name = "cmdVerLotePago"
        Me.cmdVerLotePago.Size = New System.Drawing.Size(116, 22)
        Me.cmdVerLotePago.Text = "Ver Lote de Pago"
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.GroupBox3)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel12.Location = New System.Drawing.Point(686, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(229, 335)
        Me.Panel12.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblSubTotCDescto)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.numPctjeDescto)
        Me.GroupBox3.Controls.Add(Me.lblImpDeDscto)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.cmdCerrar)
        Me.GroupBox3.Controls.Add(Me.lblSaldoDeOrden)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.lblTotalDePagos)
        Me.GroupBox3.Controls.Add(Me.lblPagos)
        Me.GroupBox3.Controls.Add(Me.lblTotalDeImpuestos)
        Me.GroupBox3.Controls.Add(Me.lblImpuesto)
        Me.GroupBox3.Controls.Add(Me.lblSubtotalDeOrden)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.lblTotalDeOrden)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.lblTotalManoDeObra)
        Me.GroupBox3.Controls.Add(Me.lblManoDeObra)
        Me.GroupBox3.Controls.Add(Me.lblTotalDeOtrosGastos)
        Me.GroupBox3.Controls.Add(Me.lblOtrosGastos)
        Me.GroupBox3.Controls.Add(Me.lblTotalDeRefacciones)
        Me.GroupBox3.Controls.Add(Me.lblRefacciones)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(229, 335)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Estado de Cuenta"
        '
        'lblSubTotCDescto
        '
        Me.lblSubTotCDescto.BackColor = System.Drawing.Color.White
        Me.lblSubTotCDescto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubTotCDescto.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSubTotCDescto.Location = New System.Drawing.Point(126, 161)
        Me.lblSubTotCDescto.Name = "lblSubTotCDescto"
        Me.lblSubTotCDescto.Size = New System.Drawing.Size(92, 21)
        Me.lblSubTotCDescto.TabIndex = 13
        Me.lblSubTotCDescto.Text = "0.00"
        Me.lblSubTotCDescto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 168)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(102, 15)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Subtotal c/Desc. .."
        '
        'numPctjeDescto
        '
        Me.numPctjeDescto.DecimalPlaces = 2
        Me.numPctjeDescto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPctjeDescto.Location = New System.Drawing.Point(69, 134)
        Me.numPctjeDescto.Name = "numPctjeDescto"
        Me.numPctjeDescto.Size = New System.Drawing.Size(53, 23)
        Me.numPctjeDescto.TabIndex = 9
        Me.numPctjeDescto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblImpDeDscto
        '
        Me.lblImpDeDscto.BackColor = System.Drawing.Color.White
        Me.lblImpDeDscto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImpDeDscto.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblImpDeDscto.Location = New System.Drawing.Point(127, 133)
        Me.lblImpDeDscto.Name = "lblImpDeDscto"
        Me.lblImpDeDscto.Size = New System.Drawing.Size(92, 21)
        Me.lblImpDeDscto.TabIndex = 10
        Me.lblImpDeDscto.Text = "0.00"
        Me.lblImpDeDscto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(12, 140)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 15)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "% Descto."
        '
        'cmdCerrar
        '
        Me.cmdCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCerrar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCerrar.Location = New System.Drawing.Point(127, 302)
        Me.cmdCerrar.Name = "cmdCerrar"
        Me.cmdCerrar.Size = New System.Drawing.Size(95, 26)
        Me.cmdCerrar.TabIndex = 0
        Me.cmdCerrar.Text = "Cerrar"
        Me.cmdCerrar.UseVisualStyleBackColor = True
        '
        'lblSaldoDeOrden
        '
        Me.lblSaldoDeOrden.BackColor = System.Drawing.Color.White
        Me.lblSaldoDeOrden.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaldoDeOrden.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSaldoDeOrden.Location = New System.Drawing.Point(127, 270)
        Me.lblSaldoDeOrden.Name = "lblSaldoDeOrden"
        Me.lblSaldoDeOrden.Size = New System.Drawing.Size(92, 21)
        Me.lblSaldoDeOrden.TabIndex = 21
        Me.lblSaldoDeOrden.Text = "0.00"
        Me.lblSaldoDeOrden.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(13, 276)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(100, 15)
        Me.Label28.TabIndex = 20
        Me.Label28.Text = "Saldo  ..................."
        '
        'lblTotalDePagos
        '
        Me.lblTotalDePagos.BackColor = System.Drawing.Color.White
        Me.lblTotalDePagos.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalDePagos.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTotalDePagos.Location = New System.Drawing.Point(127, 243)
        Me.lblTotalDePagos.Name = "lblTotalDePagos"
        Me.lblTotalDePagos.Size = New System.Drawing.Size(92, 21)
        Me.lblTotalDePagos.TabIndex = 19
        Me.lblTotalDePagos.Text = "0.00"
        Me.lblTotalDePagos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPagos
        '
        Me.lblPagos.AutoSize = True
        Me.lblPagos.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPagos.Location = New System.Drawing.Point(13, 248)
        Me.lblPagos.Name = "lblPagos"
        Me.lblPagos.Size = New System.Drawing.Size(102, 15)
        Me.lblPagos.TabIndex = 18
        Me.lblPagos.Text = "Pagos  ..................."
        '
        'lblTotalDeImpuestos
        '
        Me.lblTotalDeImpuestos.BackColor = System.Drawing.Color.White
        Me.lblTotalDeImpuestos.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalDeImpuestos.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTotalDeImpuestos.Location = New System.Drawing.Point(127, 189)
        Me.lblTotalDeImpuestos.Name = "lblTotalDeImpuestos"
        Me.lblTotalDeImpuestos.Size = New System.Drawing.Size(92, 21)
        Me.lblTotalDeImpuestos.TabIndex = 15
        Me.lblTotalDeImpuestos.Text = "0.00"
        Me.lblTotalDeImpuestos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblImpuesto
        '
        Me.lblImpuesto.AutoSize = True
        Me.lblImpuesto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImpuesto.Location = New System.Drawing.Point(13, 198)
        Me.lblImpuesto.Name = "lblImpuesto"
        Me.lblImpuesto.Size = New System.Drawing.Size(104, 15)
        Me.lblImpuesto.TabIndex = 14
        Me.lblImpuesto.Text = "Impuestos  ............"
        '
        'lblSubtotalDeOrden
        '
        Me.lblSubtotalDeOrden.BackColor = System.Drawing.Color.White
        Me.lblSubtotalDeOrden.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubtotalDeOrden.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSubtotalDeOrden.Location = New System.Drawing.Point(127, 105)
        Me.lblSubtotalDeOrden.Name = "lblSubtotalDeOrden"
        Me.lblSubtotalDeOrden.Size = New System.Drawing.Size(92, 21)
        Me.lblSubtotalDeOrden.TabIndex = 7
        Me.lblSubtotalDeOrden.Text = "0.00"
        Me.lblSubtotalDeOrden.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(13, 112)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(102, 15)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "Subtotal ................"
        '
        'lblTotalDeOrden
        '
        Me.lblTotalDeOrden.BackColor = System.Drawing.Color.White
        Me.lblTotalDeOrden.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalDeOrden.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTotalDeOrden.Location = New System.Drawing.Point(127, 216)
        Me.lblTotalDeOrden.Name = "lblTotalDeOrden"
        Me.lblTotalDeOrden.Size = New System.Drawing.Size(92, 21)
        Me.lblTotalDeOrden.TabIndex = 17
        Me.lblTotalDeOrden.Text = "0.00"
        Me.lblTotalDeOrden.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(13, 222)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(103, 15)
        Me.Label15.TabIndex = 16
        Me.Label15.Text = "Total  ....................."
        '
        'lblTotalManoDeObra
        '
        Me.lblTotalManoDeObra.BackColor = System.Drawing.Color.White
        Me.lblTotalManoDeObra.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalManoDeObra.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTotalManoDeObra.Location = New System.Drawing.Point(127, 48)
        Me.lblTotalManoDeObra.Name = "lblTotalManoDeObra"
        Me.lblTotalManoDeObra.Size = New System.Drawing.Size(92, 21)
        Me.lblTotalManoDeObra.TabIndex = 3
        Me.lblTotalManoDeObra.Text = "0.00"
        Me.lblTotalManoDeObra.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblManoDeObra
        '
        Me.lblManoDeObra.AutoSize = True
        Me.lblManoDeObra.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblManoDeObra.Location = New System.Drawing.Point(13, 54)
        Me.lblManoDeObra.Name = "lblManoDeObra"
        Me.lblManoDeObra.Size = New System.Drawing.Size(101, 15)
        Me.lblManoDeObra.TabIndex = 2
        Me.lblManoDeObra.Text = "Mano de Obra ....."
        '
        'lblTotalDeOtrosGastos
        '
        Me.lblTotalDeOtrosGastos.BackColor = System.Drawing.Color.White
        Me.lblTotalDeOtrosGastos.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalDeOtrosGastos.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTotalDeOtrosGastos.Location = New System.Drawing.Point(127, 77)
        Me.lblTotalDeOtrosGastos.Name = "lblTotalDeOtrosGastos"
        Me.lblTotalDeOtrosGastos.Size = New System.Drawing.Size(92, 21)
        Me.lblTotalDeOtrosGastos.TabIndex = 5
        Me.lblTotalDeOtrosGastos.Text = "0.00"
        Me.lblTotalDeOtrosGastos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOtrosGastos
        '
        Me.lblOtrosGastos.AutoSize = True
        Me.lblOtrosGastos.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOtrosGastos.Location = New System.Drawing.Point(14, 83)
        Me.lblOtrosGastos.Name = "lblOtrosGastos"
        Me.lblOtrosGastos.Size = New System.Drawing.Size(101, 15)
        Me.lblOtrosGastos.TabIndex = 4
        Me.lblOtrosGastos.Text = "Otros Gastos ........"
        '
        'lblTotalDeRefacciones
        '
        Me.lblTotalDeRefacciones.BackColor = System.Drawing.Color.White
        Me.lblTotalDeRefacciones.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalDeRefacciones.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTotalDeRefacciones.Location = New System.Drawing.Point(127, 21)
        Me.lblTotalDeRefacciones.Name = "lblTotalDeRefacciones"
        Me.lblTotalDeRefacciones.Size = New System.Drawing.Size(92, 21)
        Me.lblTotalDeRefacciones.TabIndex = 1
        Me.lblTotalDeRefacciones.Text = "0.00"
        Me.lblTotalDeRefacciones.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRefacciones
        '
        Me.lblRefacciones.AutoSize = True
        Me.lblRefacciones.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRefacciones.Location = New System.Drawing.Point(14, 27)
        Me.lblRefacciones.Name = "lblRefacciones"
        Me.lblRefacciones.Size = New System.Drawing.Size(100, 15)
        Me.lblRefacciones.TabIndex = 0
        Me.lblRefacciones.Text = "Refacciones ........."
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.GroupBox1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(915, 277)
        Me.Panel3.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdVerInfoCliente)
        Me.GroupBox1.Controls.Add(Me.cmdVerInfoVehiculo)
        Me.GroupBox1.Controls.Add(Me.lblNumeroVIN)
        Me.GroupBox1.Controls.Add(Me.txtVIN)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lblVehiculoID)
        Me.GroupBox1.Controls.Add(Me.txtVehiculoID)
        Me.GroupBox1.Controls.Add(Me.lblNombreDePlantilla)
        Me.GroupBox1.Controls.Add(Me.cmdPVOrdenesDeServicio)
        Me.GroupBox1.Controls.Add(Me.lblSecDeSeguimiento)
        Me.GroupBox1.Controls.Add(Me.cboSecDeSeguimiento)
        Me.GroupBox1.Controls.Add(Me.txtColor)
        Me.GroupBox1.Controls.Add(Me.lblColor)
        Me.GroupBox1.Controls.Add(Me.cmdGuardarServComoPlantilla)
        Me.GroupBox1.Controls.Add(Me.txtNombrePlantilla)
        Me.GroupBox1.Controls.Add(Me.cmdPVPlantillas)
        Me.GroupBox1.Controls.Add(Me.cboMarca)
        Me.GroupBox1.Controls.Add(Me.txtPlantillaID)
        Me.GroupBox1.Controls.Add(Me.lblPlantillaID)
        Me.GroupBox1.Controls.Add(Me.lblFechaCierre)
        Me.GroupBox1.Controls.Add(Me.dtpFechaDeCierre)
        Me.GroupBox1.Controls.Add(Me.dtpFechaProxServicio)
        Me.GroupBox1.Controls.Add(Me.lblFechaProxServicio)
        Me.GroupBox1.Controls.Add(Me.cboSigServicioEn)
        Me.GroupBox1.Controls.Add(Me.lblSigServicioEn)
        Me.GroupBox1.Controls.Add(Me.chkSeguimientoCte)
        Me.GroupBox1.Controls.Add(Me.cboVerClientes)
        Me.GroupBox1.Controls.Add(Me.lblNombreDeCliente)
        Me.GroupBox1.Controls.Add(Me.lblFechaDeEntrega)
        Me.GroupBox1.Controls.Add(Me.dtpFechaDeEntrega)
        Me.GroupBox1.Controls.Add(Me.lblFechaDeIngreso)
        Me.GroupBox1.Controls.Add(Me.dtpFechaDeIngreso)
        Me.GroupBox1.Controls.Add(Me.lblDescripcionDelServicio)
        Me.GroupBox1.Controls.Add(Me.txtDescripcionDeServicio)
        Me.GroupBox1.Controls.Add(Me.cmdAgregarVehiculo)
        Me.GroupBox1.Controls.Add(Me.cmdPVPLacas)
        Me.GroupBox1.Controls.Add(Me.txtPlacas)
        Me.GroupBox1.Controls.Add(Me.lblPlacas)
        Me.GroupBox1.Controls.Add(Me.cmdAgregarCliente)
        Me.GroupBox1.Controls.Add(Me.cmdPVClientes)
        Me.GroupBox1.Controls.Add(Me.txtClienteID)
        Me.GroupBox1.Controls.Add(Me.lblClienteID)
        Me.GroupBox1.Controls.Add(Me.lblAno)
        Me.GroupBox1.Controls.Add(Me.cboModelo)
        Me.GroupBox1.Controls.Add(Me.lblModelo)
        Me.GroupBox1.Controls.Add(Me.cboAno)
        Me.GroupBox1.Controls.Add(Me.lblVehiculoMarca)
        Me.GroupBox1.Controls.Add(Me.lblStatus)
        Me.GroupBox1.Controls.Add(Me.cboStatus)
        Me.GroupBox1.Controls.Add(Me.txtOrdenDeServicio)
        Me.GroupBox1.Controls.Add(Me.lblOrdenDeServicio)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(915, 277)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Detalle de la Orden de Servicio"
        '
        'cmdVerInfoCliente
        '
        Me.cmdVerInfoCliente.Image = CType(resources.GetObject("cmdVerInfoCliente.Image"), System.Drawing.Image)
        Me.cmdVerInfoCliente.Location = New System.Drawing.Point(533, 106)
        Me.cmdVerInfoCliente.Name = "cmdVerInfoCliente"
        Me.cmdVerInfoCliente.Size = New System.Drawing.Size(23, 23)
        Me.cmdVerInfoCliente.TabIndex = 50
        Me.cmdVerInfoCliente.UseVisualStyleBackColor = True
        '
        'cmdVerInfoVehiculo
        '
        Me.cmdVerInfoVehiculo.Image = CType(resources.GetObject("cmdVerInfoVehiculo.Image"), System.Drawing.Image)
        Me.cmdVerInfoVehiculo.Location = New System.Drawing.Point(533, 48)
        Me.cmdVerInfoVehiculo.Name = "cmdVerInfoVehiculo"
        Me.cmdVerInfoVehiculo.Size = New System.Drawing.Size(23, 23)
        Me.cmdVerInfoVehiculo.TabIndex = 49
        Me.cmdVerInfoVehiculo.UseVisualStyleBackColor = True
        '
        'lblNumeroVIN
        '
        Me.lblNumeroVIN.AutoSize = True
        Me.lblNumeroVIN.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumeroVIN.ForeColor = System.Drawing.Color.Black
        Me.lblNumeroVIN.Location = New System.Drawing.Point(562, 54)
        Me.lblNumeroVIN.Name = "lblNumeroVIN"
        Me.lblNumeroVIN.Size = New System.Drawing.Size(73, 15)
        Me.lblNumeroVIN.TabIndex = 15
        Me.lblNumeroVIN.Text = "Número VIN"
        '
        'txtVIN
        '
        Me.txtVIN.BackColor = System.Drawing.Color.White
        Me.txtVIN.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVIN.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.txtVIN.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.txtVIN.Location = New System.Drawing.Point(635, 49)
        Me.txtVIN.Name = "txtVIN"
        Me.txtVIN.Size = New System.Drawing.Size(270, 21)
        Me.txtVIN.TabIndex = 16
        Me.txtVIN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 241)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 15)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "Seguimiento de Cliente"
        '
        'lblVehiculoID
        '
        Me.lblVehiculoID.AutoSize = True
        Me.lblVehiculoID.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVehiculoID.Location = New System.Drawing.Point(301, 54)
        Me.lblVehiculoID.Name = "lblVehiculoID"
        Me.lblVehiculoID.Size = New System.Drawing.Size(78, 15)
        Me.lblVehiculoID.TabIndex = 13
        Me.lblVehiculoID.Text = "No. Vehículo "
        '
        'txtVehiculoID
        '
        Me.txtVehiculoID.BackColor = System.Drawing.Color.White
        Me.txtVehiculoID.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVehiculoID.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.txtVehiculoID.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.txtVehiculoID.Location = New System.Drawing.Point(380, 48)
        Me.txtVehiculoID.Name = "txtVehiculoID"
        Me.txtVehiculoID.Size = New System.Drawing.Size(149, 21)
        Me.txtVehiculoID.TabIndex = 14
        Me.txtVehiculoID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNombreDePlantilla
        '
        Me.lblNombreDePlantilla.AutoSize = True
        Me.lblNombreDePlantilla.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombreDePlantilla.Location = New System.Drawing.Point(301, 144)
        Me.lblNombreDePlantilla.Name = "lblNombreDePlantilla"
        Me.lblNombreDePlantilla.Size = New System.Drawing.Size(51, 15)
        Me.lblNombreDePlantilla.TabIndex = 34
        Me.lblNombreDePlantilla.Text = "Nombre"
        '
        'cmdPVOrdenesDeServicio
        '
        Me.cmdPVOrdenesDeServicio.Image = CType(resources.GetObject("cmdPVOrdenesDeServicio.Image"), System.Drawing.Image)
        Me.cmdPVOrdenesDeServicio.Location = New System.Drawing.Point(245, 19)
        Me.cmdPVOrdenesDeServicio.Name = "cmdPVOrdenesDeServicio"
        Me.cmdPVOrdenesDeServicio.Size = New System.Drawing.Size(23, 25)
        Me.cmdPVOrdenesDeServicio.TabIndex = 2
        Me.cmdPVOrdenesDeServicio.UseVisualStyleBackColor = True
        Me.cmdPVOrdenesDeServicio.Visible = False
        '
        'lblSecDeSeguimiento
        '
        Me.lblSecDeSeguimiento.AutoSize = True
        Me.lblSecDeSeguimiento.Location = New System.Drawing.Point(393, 241)
        Me.lblSecDeSeguimiento.Name = "lblSecDeSeguimiento"
        Me.lblSecDeSeguimiento.Size = New System.Drawing.Size(114, 15)
        Me.lblSecDeSeguimiento.TabIndex = 45
        Me.lblSecDeSeguimiento.Text = "Sec. de Seguimiento"
        Me.lblSecDeSeguimiento.Visible = False
        '
        'cboSecDeSeguimiento
        '
        Me.cboSecDeSeguimiento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSecDeSeguimiento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboSecDeSeguimiento.FormattingEnabled = True
        Me.cboSecDeSeguimiento.Items.AddRange(New Object() {"Para Seguimiento de Ordenes de Servicio", "Para Envio directo a Todos los Clientes"})
        Me.cboSecDeSeguimiento.Location = New System.Drawing.Point(513, 237)
        Me.cboSecDeSeguimiento.Name = "cboSecDeSeguimiento"
        Me.cboSecDeSeguimiento.Size = New System.Drawing.Size(219, 23)
        Me.cboSecDeSeguimiento.TabIndex = 46
        Me.cboSecDeSeguimiento.Visible = False
        '
        'txtColor
        '
        Me.txtColor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtColor.Enabled = False
        Me.txtColor.Location = New System.Drawing.Point(773, 80)
        Me.txtColor.MaxLength = 50
        Me.txtColor.Name = "txtColor"
        Me.txtColor.Size = New System.Drawing.Size(131, 23)
        Me.txtColor.TabIndex = 24
        '
        'lblColor
        '
        Me.lblColor.AutoSize = True
        Me.lblColor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor.Location = New System.Drawing.Point(731, 85)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(36, 15)
        Me.lblColor.TabIndex = 23
        Me.lblColor.Text = "Color"
        '
        'cmdGuardarServComoPlantilla
        '
        Me.cmdGuardarServComoPlantilla.Location = New System.Drawing.Point(720, 134)
        Me.cmdGuardarServComoPlantilla.Name = "cmdGuardarServComoPlantilla"
        Me.cmdGuardarServComoPlantilla.Size = New System.Drawing.Size(183, 25)
        Me.cmdGuardarServComoPlantilla.TabIndex = 36
        Me.cmdGuardarServComoPlantilla.Text = "Guardar Servicio como Plantilla"
        Me.cmdGuardarServComoPlantilla.UseVisualStyleBackColor = True
        '
        'txtNombrePlantilla
        '
        Me.txtNombrePlantilla.Location = New System.Drawing.Point(380, 136)
        Me.txtNombrePlantilla.MaxLength = 100
        Me.txtNombrePlantilla.Name = "txtNombrePlantilla"
        Me.txtNombrePlantilla.Size = New System.Drawing.Size(334, 23)
        Me.txtNombrePlantilla.TabIndex = 35
        '
        'cmdPVPlantillas
        '
        Me.cmdPVPlantillas.Image = CType(resources.GetObject("cmdPVPlantillas.Image"), System.Drawing.Image)
        Me.cmdPVPlantillas.Location = New System.Drawing.Point(245, 135)
        Me.cmdPVPlantillas.Name = "cmdPVPlantillas"
        Me.cmdPVPlantillas.Size = New System.Drawing.Size(23, 23)
        Me.cmdPVPlantillas.TabIndex = 33
        Me.cmdPVPlantillas.UseVisualStyleBackColor = True
        '
        'cboMarca
        '
        Me.cboMarca.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMarca.Enabled = False
        Me.cboMarca.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboMarca.FormattingEnabled = True
        Me.cboMarca.Items.AddRange(New Object() {"Activo", "Inactivo"})
        Me.cboMarca.Location = New System.Drawing.Point(147, 77)
        Me.cboMarca.Name = "cboMarca"
        Me.cboMarca.Size = New System.Drawing.Size(121, 23)
        Me.cboMarca.TabIndex = 18
        '
        'txtPlantillaID
        '
        Me.txtPlantillaID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPlantillaID.Location = New System.Drawing.Point(146, 136)
        Me.txtPlantillaID.MaxLength = 10
        Me.txtPlantillaID.Name = "txtPlantillaID"
        Me.txtPlantillaID.Size = New System.Drawing.Size(92, 23)
        Me.txtPlantillaID.TabIndex = 32
        '
        'lblPlantillaID
        '
        Me.lblPlantillaID.AutoSize = True
        Me.lblPlantillaID.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlantillaID.Location = New System.Drawing.Point(11, 144)
        Me.lblPlantillaID.Name = "lblPlantillaID"
        Me.lblPlantillaID.Size = New System.Drawing.Size(109, 15)
        Me.lblPlantillaID.TabIndex = 31
        Me.lblPlantillaID.Text = "Plantilla de Servicio"
        '
        'lblFechaCierre
        '
        Me.lblFechaCierre.AutoSize = True
        Me.lblFechaCierre.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFechaCierre.Location = New System.Drawing.Point(535, 27)
        Me.lblFechaCierre.Name = "lblFechaCierre"
        Me.lblFechaCierre.Size = New System.Drawing.Size(88, 15)
        Me.lblFechaCierre.TabIndex = 5
        Me.lblFechaCierre.Text = "Fecha de Cierre"
        Me.lblFechaCierre.Visible = False
        '
        'dtpFechaDeCierre
        '
        Me.dtpFechaDeCierre.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaDeCierre.Location = New System.Drawing.Point(633, 20)
        Me.dtpFechaDeCierre.Name = "dtpFechaDeCierre"
        Me.dtpFechaDeCierre.Size = New System.Drawing.Size(81, 23)
        Me.dtpFechaDeCierre.TabIndex = 6
        Me.dtpFechaDeCierre.Visible = False
        '
        'dtpFechaProxServicio
        '
        Me.dtpFechaProxServicio.Enabled = False
        Me.dtpFechaProxServicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaProxServicio.Location = New System.Drawing.Point(826, 236)
        Me.dtpFechaProxServicio.Name = "dtpFechaProxServicio"
        Me.dtpFechaProxServicio.Size = New System.Drawing.Size(79, 23)
        Me.dtpFechaProxServicio.TabIndex = 48
        Me.dtpFechaProxServicio.Visible = False
        '
        'lblFechaProxServicio
        '
        Me.lblFechaProxServicio.AutoSize = True
        Me.lblFechaProxServicio.Enabled = False
        Me.lblFechaProxServicio.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFechaProxServicio.Location = New System.Drawing.Point(743, 240)
        Me.lblFechaProxServicio.Name = "lblFechaProxServicio"
        Me.lblFechaProxServicio.Size = New System.Drawing.Size(77, 15)
        Me.lblFechaProxServicio.TabIndex = 47
        Me.lblFechaProxServicio.Text = "Próx. Servicio"
        Me.lblFechaProxServicio.Visible = False
        '
        'cboSigServicioEn
        '
        Me.cboSigServicioEn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSigServicioEn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboSigServicioEn.FormattingEnabled = True
        Me.cboSigServicioEn.Items.AddRange(New Object() {"Activo", "Inactivo"})
        Me.cboSigServicioEn.Location = New System.Drawing.Point(257, 237)
        Me.cboSigServicioEn.Name = "cboSigServicioEn"
        Me.cboSigServicioEn.Size = New System.Drawing.Size(124, 23)
        Me.cboSigServicioEn.TabIndex = 44
        Me.cboSigServicioEn.Visible = False
        '
        'lblSigServicioEn
        '
        Me.lblSigServicioEn.AutoSize = True
        Me.lblSigServicioEn.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSigServicioEn.Location = New System.Drawing.Point(165, 241)
        Me.lblSigServicioEn.Name = "lblSigServicioEn"
        Me.lblSigServicioEn.Size = New System.Drawing.Size(86, 15)
        Me.lblSigServicioEn.TabIndex = 43
        Me.lblSigServicioEn.Text = "Sig. Servicio en"
        Me.lblSigServicioEn.Visible = False
        '
        'chkSeguimientoCte
        '
        Me.chkSeguimientoCte.AutoSize = True
        Me.chkSeguimientoCte.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSeguimientoCte.Location = New System.Drawing.Point(147, 242)
        Me.chkSeguimientoCte.Name = "chkSeguimientoCte"
        Me.chkSeguimientoCte.Size = New System.Drawing.Size(15, 14)
        Me.chkSeguimientoCte.TabIndex = 42
        Me.chkSeguimientoCte.UseVisualStyleBackColor = True
        '
        'cboVerClientes
        '
        Me.cboVerClientes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVerClientes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboVerClientes.FormattingEnabled = True
        Me.cboVerClientes.Items.AddRange(New Object() {"Cliente(s) relacionado(s) a vehículo", "Ver todos los Clientes"})
        Me.cboVerClientes.Location = New System.Drawing.Point(301, 107)
        Me.cboVerClientes.Name = "cboVerClientes"
        Me.cboVerClientes.Size = New System.Drawing.Size(228, 23)
        Me.cboVerClientes.TabIndex = 29
        '
        'lblNombreDeCliente
        '
        Me.lblNombreDeCliente.BackColor = System.Drawing.Color.White
        Me.lblNombreDeCliente.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombreDeCliente.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblNombreDeCliente.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNombreDeCliente.Location = New System.Drawing.Point(562, 108)
        Me.lblNombreDeCliente.Name = "lblNombreDeCliente"
        Me.lblNombreDeCliente.Size = New System.Drawing.Size(341, 21)
        Me.lblNombreDeCliente.TabIndex = 30
        Me.lblNombreDeCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFechaDeEntrega
        '
        Me.lblFechaDeEntrega.AutoSize = True
        Me.lblFechaDeEntrega.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFechaDeEntrega.Location = New System.Drawing.Point(11, 188)
        Me.lblFechaDeEntrega.Name = "lblFechaDeEntrega"
        Me.lblFechaDeEntrega.Size = New System.Drawing.Size(63, 15)
        Me.lblFechaDeEntrega.TabIndex = 39
        Me.lblFechaDeEntrega.Text = "Se Entregó"
        Me.lblFechaDeEntrega.Visible = False
        '
        'dtpFechaDeEntrega
        '
        Me.dtpFechaDeEntrega.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaDeEntrega.Location = New System.Drawing.Point(14, 203)
        Me.dtpFechaDeEntrega.Name = "dtpFechaDeEntrega"
        Me.dtpFechaDeEntrega.Size = New System.Drawing.Size(95, 23)
        Me.dtpFechaDeEntrega.TabIndex = 40
        Me.dtpFechaDeEntrega.Visible = False
        '
        'lblFechaDeIngreso
        '
        Me.lblFechaDeIngreso.AutoSize = True
        Me.lblFechaDeIngreso.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFechaDeIngreso.Location = New System.Drawing.Point(301, 26)
        Me.lblFechaDeIngreso.Name = "lblFechaDeIngreso"
        Me.lblFechaDeIngreso.Size = New System.Drawing.Size(96, 15)
        Me.lblFechaDeIngreso.TabIndex = 3
        Me.lblFechaDeIngreso.Text = "Fecha de Ingreso"
        '
        'dtpFechaDeIngreso
        '
        Me.dtpFechaDeIngreso.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaDeIngreso.Location = New System.Drawing.Point(432, 19)
        Me.dtpFechaDeIngreso.Name = "dtpFechaDeIngreso"
        Me.dtpFechaDeIngreso.Size = New System.Drawing.Size(97, 23)
        Me.dtpFechaDeIngreso.TabIndex = 4
        '
        'lblDescripcionDelServicio
        '
        Me.lblDescripcionDelServicio.AutoSize = True
        Me.lblDescripcionDelServicio.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescripcionDelServicio.Location = New System.Drawing.Point(12, 173)
        Me.lblDescripcionDelServicio.Name = "lblDescripcionDelServicio"
        Me.lblDescripcionDelServicio.Size = New System.Drawing.Size(129, 15)
        Me.lblDescripcionDelServicio.TabIndex = 37
        Me.lblDescripcionDelServicio.Text = "Descripción de Servicio"
        '
        'txtDescripcionDeServicio
        '
        Me.txtDescripcionDeServicio.Location = New System.Drawing.Point(146, 165)
        Me.txtDescripcionDeServicio.Multiline = True
        Me.txtDescripcionDeServicio.Name = "txtDescripcionDeServicio"
        Me.txtDescripcionDeServicio.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescripcionDeServicio.Size = New System.Drawing.Size(757, 61)
        Me.txtDescripcionDeServicio.TabIndex = 38
        '
        'cmdAgregarVehiculo
        '
        Me.cmdAgregarVehiculo.Image = CType(resources.GetObject("cmdAgregarVehiculo.Image"), System.Drawing.Image)
        Me.cmdAgregarVehiculo.Location = New System.Drawing.Point(272, 48)
        Me.cmdAgregarVehiculo.Name = "cmdAgregarVehiculo"
        Me.cmdAgregarVehiculo.Size = New System.Drawing.Size(23, 23)
        Me.cmdAgregarVehiculo.TabIndex = 12
        Me.cmdAgregarVehiculo.UseVisualStyleBackColor = True
        '
        'cmdPVPLacas
        '
        Me.cmdPVPLacas.Image = CType(resources.GetObject("cmdPVPLacas.Image"), System.Drawing.Image)
        Me.cmdPVPLacas.Location = New System.Drawing.Point(245, 48)
        Me.cmdPVPLacas.Name = "cmdPVPLacas"
        Me.cmdPVPLacas.Size = New System.Drawing.Size(23, 23)
        Me.cmdPVPLacas.TabIndex = 11
        Me.cmdPVPLacas.UseVisualStyleBackColor = True
        '
        'txtPlacas
        '
        Me.txtPlacas.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPlacas.Location = New System.Drawing.Point(147, 48)
        Me.txtPlacas.MaxLength = 10
        Me.txtPlacas.Name = "txtPlacas"
        Me.txtPlacas.Size = New System.Drawing.Size(92, 23)
        Me.txtPlacas.TabIndex = 10
        '
        'lblPlacas
        '
        Me.lblPlacas.AutoSize = True
        Me.lblPlacas.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlacas.Location = New System.Drawing.Point(12, 56)
        Me.lblPlacas.Name = "lblPlacas"
        Me.lblPlacas.Size = New System.Drawing.Size(40, 15)
        Me.lblPlacas.TabIndex = 9
        Me.lblPlacas.Text = "Placas"
        '
        'cmdAgregarCliente
        '
        Me.cmdAgregarCliente.Image = CType(resources.GetObject("cmdAgregarCliente.Image"), System.Drawing.Image)
        Me.cmdAgregarCliente.Location = New System.Drawing.Point(272, 106)
        Me.cmdAgregarCliente.Name = "cmdAgregarCliente"
        Me.cmdAgregarCliente.Size = New System.Drawing.Size(23, 25)
        Me.cmdAgregarCliente.TabIndex = 28
        Me.cmdAgregarCliente.UseVisualStyleBackColor = True
        '
        'cmdPVClientes
        '
        Me.cmdPVClientes.Image = CType(resources.GetObject("cmdPVClientes.Image"), System.Drawing.Image)
        Me.cmdPVClientes.Location = New System.Drawing.Point(245, 106)
        Me.cmdPVClientes.Name = "cmdPVClientes"
        Me.cmdPVClientes.Size = New System.Drawing.Size(23, 25)
        Me.cmdPVClientes.TabIndex = 27
        Me.cmdPVClientes.UseVisualStyleBackColor = True
        '
        'txtClienteID
        '
        Me.txtClienteID.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.txtClienteID.Location = New System.Drawing.Point(147, 107)
        Me.txtClienteID.MaxLength = 10
        Me.txtClienteID.Name = "txtClienteID"
        Me.txtClienteID.Size = New System.Drawing.Size(92, 23)
        Me.txtClienteID.TabIndex = 26
        '
        'lblClienteID
        '
        Me.lblClienteID.AutoSize = True
        Me.lblClienteID.Location = New System.Drawing.Point(12, 116)
        Me.lblClienteID.Name = "lblClienteID"
        Me.lblClienteID.Size = New System.Drawing.Size(92, 15)
        Me.lblClienteID.TabIndex = 25
        Me.lblClienteID.Text = "Cla&ve de Cliente"
        '
        'lblAno
        '
        Me.lblAno.AutoSize = True
        Me.lblAno.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno.Location = New System.Drawing.Point(562, 85)
        Me.lblAno.Name = "lblAno"
        Me.lblAno.Size = New System.Drawing.Size(29, 15)
        Me.lblAno.TabIndex = 21
        Me.lblAno.Text = "Año"
        '
        'cboModelo
        '
        Me.cboModelo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboModelo.Enabled = False
        Me.cboModelo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboModelo.FormattingEnabled = True
        Me.cboModelo.Items.AddRange(New Object() {"Activo", "Inactivo"})
        Me.cboModelo.Location = New System.Drawing.Point(380, 77)
        Me.cboModelo.Name = "cboModelo"
        Me.cboModelo.Size = New System.Drawing.Size(149, 23)
        Me.cboModelo.TabIndex = 20
        '
        'lblModelo
        '
        Me.lblModelo.AutoSize = True
        Me.lblModelo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModelo.Location = New System.Drawing.Point(301, 84)
        Me.lblModelo.Name = "lblModelo"
        Me.lblModelo.Size = New System.Drawing.Size(48, 15)
        Me.lblModelo.TabIndex = 19
        Me.lblModelo.Text = "Modelo"
        '
        'cboAno
        '
        Me.cboAno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAno.Enabled = False
        Me.cboAno.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboAno.FormattingEnabled = True
        Me.cboAno.Items.AddRange(New Object() {"Activo", "Inactivo"})
        Me.cboAno.Location = New System.Drawing.Point(638, 77)
        Me.cboAno.Name = "cboAno"
        Me.cboAno.Size = New System.Drawing.Size(80, 23)
        Me.cboAno.TabIndex = 22
        '
        'lblVehiculoMarca
        '
        Me.lblVehiculoMarca.AutoSize = True
        Me.lblVehiculoMarca.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVehiculoMarca.Location = New System.Drawing.Point(12, 85)
        Me.lblVehiculoMarca.Name = "lblVehiculoMarca"
        Me.lblVehiculoMarca.Size = New System.Drawing.Size(89, 15)
        Me.lblVehiculoMarca.TabIndex = 17
        Me.lblVehiculoMarca.Text = "Vehículo Marca"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(730, 24)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(39, 15)
        Me.lblStatus.TabIndex = 7
        Me.lblStatus.Text = "Status"
        '
        'cboStatus
        '
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.Enabled = False
        Me.cboStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Items.AddRange(New Object() {"En Proceso", "Cerrada", "Facturada", "Cancelada"})
        Me.cboStatus.Location = New System.Drawing.Point(774, 19)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(131, 23)
        Me.cboStatus.TabIndex = 8
        '
        'txtOrdenDeServicio
        '
        Me.txtOrdenDeServicio.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOrdenDeServicio.Location = New System.Drawing.Point(147, 20)
        Me.txtOrdenDeServicio.MaxLength = 10
        Me.txtOrdenDeServicio.Name = "txtOrdenDeServicio"
        Me.txtOrdenDeServicio.Size = New System.Drawing.Size(92, 23)
        Me.txtOrdenDeServicio.TabIndex = 1
        '
        'lblOrdenDeServicio
        '
        Me.lblOrdenDeServicio.AutoSize = True
        Me.lblOrdenDeServicio.Location = New System.Drawing.Point(12, 26)
        Me.lblOrdenDeServicio.Name = "lblOrdenDeServicio"
        Me.lblOrdenDeServicio.Size = New System.Drawing.Size(100, 15)
        Me.lblOrdenDeServicio.TabIndex = 0
        Me.lblOrdenDeServicio.Text = "Orden de Servicio"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Hand.png")
        Me.ImageList1.Images.SetKeyName(1, "Box02.png")
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frmOrdenDeServicio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCerrar
        Me.ClientSize = New System.Drawing.Size(915, 641)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOrdenDeServicio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Orden de Servicio      "
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        CType(Me.dgvRecursos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.Panel20.ResumeLayout(False)
        Me.Panel22.ResumeLayout(False)
        CType(Me.dgvRecursosInidcadosEnPlantilla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.cmdImprimirListaDeRecursos.ResumeLayout(False)
        Me.cmdImprimirListaDeRecursos.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.Panel19.ResumeLayout(False)
        CType(Me.dgvImagenes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.ToolStrip4.ResumeLayout(False)
        Me.ToolStrip4.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        CType(Me.picImagen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.numKilometraje, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.prgrsGasolina, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.tlsObservaciones.ResumeLayout(False)
        Me.tlsObservaciones.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.Panel23.ResumeLayout(False)
        Me.Panel24.ResumeLayout(False)
        CType(Me.dgvMecanicos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel25.ResumeLayout(False)
        Me.Panel25.PerformLayout()
        Me.ToolStrip6.ResumeLayout(False)
        Me.ToolStrip6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.Panel26.ResumeLayout(False)
        Me.Panel28.ResumeLayout(False)
        CType(Me.dgvCorreosDeSeguimiento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel27.ResumeLayout(False)
        Me.Panel27.PerformLayout()
        Me.ToolStrip5.ResumeLayout(False)
        Me.ToolStrip5.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.Panel17.ResumeLayout(False)
        CType(Me.dgvPagosAplicados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.numPctjeDescto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
