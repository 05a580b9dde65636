<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMarcoDeTrabajo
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMarcoDeTrabajo))
        Me.pnlMenuPpal = New System.Windows.Forms.Panel()
        Me.mnuMenuPpal = New System.Windows.Forms.MenuStrip()
        Me.mnuopArchivo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrdenesDeServicioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CLientesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MarcaModeloAñoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VehículosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MecánicosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManoDeObraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlantillasDeORdenesDeServicioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.NuevaOrdenDeServicioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InventariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArtículosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CategoriasDeArtículosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlmacenesLocalizacionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.EntradasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalidasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransferenciasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeguimientoDeClientesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PeriodosDeSeguimientoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ProgramarEnvioDeCorreoAClientesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CorreosProgramadosParaEnvioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CuentasPorCobrarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClientesToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacturasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistrarAnticiposToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistrarOtrosIngresosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.AplicarPagosAnticiposToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CuentasPorPagarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProveedoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacturasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistroDeAnticiposToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistrarOtrosEgresosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.AplicarPagosAnticiposAProveedoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrdenesDeServicioToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClientesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CatalogoDeVehículosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrdenDeServicioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UtilidadesPorPeriodoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InventariosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CatálogoDeArtículosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntradasAInventarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalidasDeInventarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransferenciasDeInventarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExistenciasDeInventariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConsumoDeRefaccionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CirculaciónDeRefaccionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RentabilidadPorRefacciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CuentasXCobrarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AntiguedadDeSaldosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstadoDeCuentaDeClientesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RentabilidadPorClienteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CuentasPorPagarToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AntiguedadDeSaldosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstadoDeCuentaDeProveedoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovimientoDeDineroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IngreosVsEgresosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuopHerramientas = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalculadoraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuopImportarExportar = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsuariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PermisosAUsuariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuopOpciones = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CapacitaciónEnVideoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContactanosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.AcercaDeCarServiceManagerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.pnlToolBar = New System.Windows.Forms.Panel()
        Me.tlsMainToolBar = New System.Windows.Forms.ToolStrip()
        Me.cmdOrdenesDeServicio = New System.Windows.Forms.ToolStripButton()
        Me.cmdInventarios = New System.Windows.Forms.ToolStripButton()
        Me.cmdSeguimientoDeCtes = New System.Windows.Forms.ToolStripButton()
        Me.cmdCuentasPorCobrar = New System.Windows.Forms.ToolStripButton()
        Me.cmdCompras = New System.Windows.Forms.ToolStripButton()
        Me.cmdCuentasPorPagar = New System.Windows.Forms.ToolStripButton()
        Me.pnlPrincipal = New System.Windows.Forms.Panel()
        Me.pnlModuloActivo = New System.Windows.Forms.Panel()
        Me.lblEncabezadoModuloActivo = New System.Windows.Forms.Label()
        Me.lblModuloActivo = New System.Windows.Forms.Label()
        Me.picBackToMainMnu = New System.Windows.Forms.PictureBox()
        Me.pnlStatusBar = New System.Windows.Forms.Panel()
        Me.stsStatusBar = New System.Windows.Forms.StatusStrip()
        Me.lblVersion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblSep2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblUsuario = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblSep1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblSegDeClientes = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblsep0 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblSegCliEstatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tm_Seguimiento = New System.Windows.Forms.Timer(Me.components)
        Me.RenovarLicenciaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlMenuPpal.SuspendLayout()
        Me.mnuMenuPpal.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.pnlToolBar.SuspendLayout()
        Me.tlsMainToolBar.SuspendLayout()
        Me.pnlModuloActivo.SuspendLayout()
        CType(Me.picBackToMainMnu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlStatusBar.SuspendLayout()
        Me.stsStatusBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMenuPpal
        '
        Me.pnlMenuPpal.Controls.Add(Me.mnuMenuPpal)
        Me.pnlMenuPpal.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMenuPpal.Location = New System.Drawing.Point(0, 0)
        Me.pnlMenuPpal.Name = "pnlMenuPpal"
        Me.pnlMenuPpal.Size = New System.Drawing.Size(1215, 24)
        Me.pnlMenuPpal.TabIndex = 1
        '
        'mnuMenuPpal
        '
        Me.mnuMenuPpal.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.mnuMenuPpal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuopArchivo, Me.OrdenesDeServicioToolStripMenuItem, Me.InventariosToolStripMenuItem, Me.SeguimientoDeClientesToolStripMenuItem, Me.CuentasPorCobrarToolStripMenuItem, Me.CuentasPorPagarToolStripMenuItem, Me.ReportesToolStripMenuItem, Me.mnuopHerramientas, Me.AyudaToolStripMenuItem})
        Me.mnuMenuPpal.Location = New System.Drawing.Point(0, 0)
        Me.mnuMenuPpal.Name = "mnuMenuPpal"
        Me.mnuMenuPpal.Size = New System.Drawing.Size(1215, 24)
        Me.mnuMenuPpal.TabIndex = 0
        Me.mnuMenuPpal.Text = "MenuStrip1"
        '
        'mnuopArchivo
        '
        Me.mnuopArchivo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator2, Me.SalirToolStripMenuItem})
        Me.mnuopArchivo.Name = "mnuopArchivo"
        Me.mnuopArchivo.Size = New System.Drawing.Size(60, 20)
        Me.mnuopArchivo.Text = "Archivo"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(93, 6)
        '
        'SalirToolStripMenuItem
        '
        Me.SalirToolStripMenuItem.Name = "SalirToolStripMenuItem"
        Me.SalirToolStripMenuItem.Size = New System.Drawing.Size(96, 22)
        Me.SalirToolStripMenuItem.Text = "Salir"
        '
        'OrdenesDeServicioToolStripMenuItem
        '
        Me.OrdenesDeServicioToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CLientesToolStripMenuItem, Me.MarcaModeloAñoToolStripMenuItem, Me.VehículosToolStripMenuItem, Me.MecánicosToolStripMenuItem, Me.ManoDeObraToolStripMenuItem, Me.PlantillasDeORdenesDeServicioToolStripMenuItem, Me.ToolStripSeparator3, Me.NuevaOrdenDeServicioToolStripMenuItem})
        Me.OrdenesDeServicioToolStripMenuItem.Name = "OrdenesDeServicioToolStripMenuItem"
        Me.OrdenesDeServicioToolStripMenuItem.Size = New System.Drawing.Size(123, 20)
        Me.OrdenesDeServicioToolStripMenuItem.Text = "Ordenes de Servicio"
        '
        'CLientesToolStripMenuItem
        '
        Me.CLientesToolStripMenuItem.Image = CType(resources.GetObject("CLientesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CLientesToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CLientesToolStripMenuItem.Name = "CLientesToolStripMenuItem"
        Me.CLientesToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.CLientesToolStripMenuItem.Text = "Clientes"
        '
        'MarcaModeloAñoToolStripMenuItem
        '
        Me.MarcaModeloAñoToolStripMenuItem.Image = CType(resources.GetObject("MarcaModeloAñoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MarcaModeloAñoToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MarcaModeloAñoToolStripMenuItem.Name = "MarcaModeloAñoToolStripMenuItem"
        Me.MarcaModeloAñoToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.MarcaModeloAñoToolStripMenuItem.Text = "Marca/Modelo/Año"
        '
        'VehículosToolStripMenuItem
        '
        Me.VehículosToolStripMenuItem.Image = CType(resources.GetObject("VehículosToolStripMenuItem.Image"), System.Drawing.Image)
        Me.VehículosToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.VehículosToolStripMenuItem.Name = "VehículosToolStripMenuItem"
        Me.VehículosToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.VehículosToolStripMenuItem.Text = "Vehículos"
        '
        'MecánicosToolStripMenuItem
        '
        Me.MecánicosToolStripMenuItem.Image = CType(resources.GetObject("MecánicosToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MecánicosToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MecánicosToolStripMenuItem.Name = "MecánicosToolStripMenuItem"
        Me.MecánicosToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.MecánicosToolStripMenuItem.Text = "Mecánicos"
        '
        'ManoDeObraToolStripMenuItem
        '
        Me.ManoDeObraToolStripMenuItem.Image = CType(resources.GetObject("ManoDeObraToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ManoDeObraToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ManoDeObraToolStripMenuItem.Name = "ManoDeObraToolStripMenuItem"
        Me.ManoDeObraToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.ManoDeObraToolStripMenuItem.Text = "Mano de Obra"
        '
        'PlantillasDeORdenesDeServicioToolStripMenuItem
        '
        Me.PlantillasDeORdenesDeServicioToolStripMenuItem.Image = CType(resources.GetObject("PlantillasDeORdenesDeServicioToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PlantillasDeORdenesDeServicioToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PlantillasDeORdenesDeServicioToolStripMenuItem.Name = "PlantillasDeORdenesDeServicioToolStripMenuItem"
        Me.PlantillasDeORdenesDeServicioToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.PlantillasDeORdenesDeServicioToolStripMenuItem.Text = "Plantillas de Ordenes de Servicio"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(241, 6)
        '
        'NuevaOrdenDeServicioToolStripMenuItem
        '
        Me.NuevaOrdenDeServicioToolStripMenuItem.Image = CType(resources.GetObject("NuevaOrdenDeServicioToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NuevaOrdenDeServicioToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.NuevaOrdenDeServicioToolStripMenuItem.Name = "NuevaOrdenDeServicioToolStripMenuItem"
        Me.NuevaOrdenDeServicioToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.NuevaOrdenDeServicioToolStripMenuItem.Text = "Nueva Orden de Servicio"
        '
        'InventariosToolStripMenuItem
        '
        Me.InventariosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArtículosToolStripMenuItem, Me.CategoriasDeArtículosToolStripMenuItem, Me.AlmacenesLocalizacionesToolStripMenuItem, Me.ToolStripSeparator1, Me.EntradasToolStripMenuItem, Me.SalidasToolStripMenuItem, Me.TransferenciasToolStripMenuItem})
        Me.InventariosToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.InventariosToolStripMenuItem.Name = "InventariosToolStripMenuItem"
        Me.InventariosToolStripMenuItem.Size = New System.Drawing.Size(77, 20)
        Me.InventariosToolStripMenuItem.Text = "Inventarios"
        '
        'ArtículosToolStripMenuItem
        '
        Me.ArtículosToolStripMenuItem.Image = CType(resources.GetObject("ArtículosToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ArtículosToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ArtículosToolStripMenuItem.Name = "ArtículosToolStripMenuItem"
        Me.ArtículosToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.ArtículosToolStripMenuItem.Text = "Artículos"
        '
        'CategoriasDeArtículosToolStripMenuItem
        '
        Me.CategoriasDeArtículosToolStripMenuItem.Image = CType(resources.GetObject("CategoriasDeArtículosToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CategoriasDeArtículosToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CategoriasDeArtículosToolStripMenuItem.Name = "CategoriasDeArtículosToolStripMenuItem"
        Me.CategoriasDeArtículosToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.CategoriasDeArtículosToolStripMenuItem.Text = "Categorias de Artículos"
        '
        'AlmacenesLocalizacionesToolStripMenuItem
        '
        Me.AlmacenesLocalizacionesToolStripMenuItem.Image = CType(resources.GetObject("AlmacenesLocalizacionesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AlmacenesLocalizacionesToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AlmacenesLocalizacionesToolStripMenuItem.Name = "AlmacenesLocalizacionesToolStripMenuItem"
        Me.AlmacenesLocalizacionesToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.AlmacenesLocalizacionesToolStripMenuItem.Text = "Almacenes/Localizaciones"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(210, 6)
        '
        'EntradasToolStripMenuItem
        '
        Me.EntradasToolStripMenuItem.Image = CType(resources.GetObject("EntradasToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EntradasToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.EntradasToolStripMenuItem.Name = "EntradasToolStripMenuItem"
        Me.EntradasToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.EntradasToolStripMenuItem.Text = "Entradas"
        '
        'SalidasToolStripMenuItem
        '
        Me.SalidasToolStripMenuItem.Image = CType(resources.GetObject("SalidasToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SalidasToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SalidasToolStripMenuItem.Name = "SalidasToolStripMenuItem"
        Me.SalidasToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.SalidasToolStripMenuItem.Text = "Salidas"
        '
        'TransferenciasToolStripMenuItem
        '
        Me.TransferenciasToolStripMenuItem.Image = CType(resources.GetObject("TransferenciasToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TransferenciasToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TransferenciasToolStripMenuItem.Name = "TransferenciasToolStripMenuItem"
        Me.TransferenciasToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.TransferenciasToolStripMenuItem.Text = "Transferencias "
        '
        'SeguimientoDeClientesToolStripMenuItem
        '
        Me.SeguimientoDeClientesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PeriodosDeSeguimientoToolStripMenuItem, Me.ToolStripSeparator7, Me.ProgramarEnvioDeCorreoAClientesToolStripMenuItem, Me.CorreosProgramadosParaEnvioToolStripMenuItem})
        Me.SeguimientoDeClientesToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SeguimientoDeClientesToolStripMenuItem.Name = "SeguimientoDeClientesToolStripMenuItem"
        Me.SeguimientoDeClientesToolStripMenuItem.Size = New System.Drawing.Size(147, 20)
        Me.SeguimientoDeClientesToolStripMenuItem.Text = "Seguimiento de Clientes"
        '
        'PeriodosDeSeguimientoToolStripMenuItem
        '
        Me.PeriodosDeSeguimientoToolStripMenuItem.Image = CType(resources.GetObject("PeriodosDeSeguimientoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PeriodosDeSeguimientoToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PeriodosDeSeguimientoToolStripMenuItem.Name = "PeriodosDeSeguimientoToolStripMenuItem"
        Me.PeriodosDeSeguimientoToolStripMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.PeriodosDeSeguimientoToolStripMenuItem.Text = "Periodos de Seguimiento"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(268, 6)
        '
        'ProgramarEnvioDeCorreoAClientesToolStripMenuItem
        '
        Me.ProgramarEnvioDeCorreoAClientesToolStripMenuItem.Image = CType(resources.GetObject("ProgramarEnvioDeCorreoAClientesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ProgramarEnvioDeCorreoAClientesToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ProgramarEnvioDeCorreoAClientesToolStripMenuItem.Name = "ProgramarEnvioDeCorreoAClientesToolStripMenuItem"
        Me.ProgramarEnvioDeCorreoAClientesToolStripMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.ProgramarEnvioDeCorreoAClientesToolStripMenuItem.Text = "Programar Envio de Correo a Clientes"
        '
        'CorreosProgramadosParaEnvioToolStripMenuItem
        '
        Me.CorreosProgramadosParaEnvioToolStripMenuItem.Image = CType(resources.GetObject("CorreosProgramadosParaEnvioToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CorreosProgramadosParaEnvioToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CorreosProgramadosParaEnvioToolStripMenuItem.Name = "CorreosProgramadosParaEnvioToolStripMenuItem"
        Me.CorreosProgramadosParaEnvioToolStripMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.CorreosProgramadosParaEnvioToolStripMenuItem.Text = "Correos Programados para Envio"
        '
        'CuentasPorCobrarToolStripMenuItem
        '
        Me.CuentasPorCobrarToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClientesToolStripMenuItem2, Me.FacturasToolStripMenuItem, Me.RegistrarAnticiposToolStripMenuItem, Me.RegistrarOtrosIngresosToolStripMenuItem, Me.ToolStripSeparator6, Me.AplicarPagosAnticiposToolStripMenuItem})
        Me.CuentasPorCobrarToolStripMenuItem.Name = "CuentasPorCobrarToolStripMenuItem"
        Me.CuentasPorCobrarToolStripMenuItem.Size = New System.Drawing.Size(122, 20)
        Me.CuentasPorCobrarToolStripMenuItem.Text = "Cuentas por Cobrar"
        '
        'ClientesToolStripMenuItem2
        '
        Me.ClientesToolStripMenuItem2.Image = CType(resources.GetObject("ClientesToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.ClientesToolStripMenuItem2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ClientesToolStripMenuItem2.Name = "ClientesToolStripMenuItem2"
        Me.ClientesToolStripMenuItem2.Size = New System.Drawing.Size(255, 22)
        Me.ClientesToolStripMenuItem2.Text = "Clientes"
        '
        'FacturasToolStripMenuItem
        '
        Me.FacturasToolStripMenuItem.Image = CType(resources.GetObject("FacturasToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FacturasToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.FacturasToolStripMenuItem.Name = "FacturasToolStripMenuItem"
        Me.FacturasToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.FacturasToolStripMenuItem.Text = "Facturas"
        '
        'RegistrarAnticiposToolStripMenuItem
        '
        Me.RegistrarAnticiposToolStripMenuItem.Image = CType(resources.GetObject("RegistrarAnticiposToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RegistrarAnticiposToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RegistrarAnticiposToolStripMenuItem.Name = "RegistrarAnticiposToolStripMenuItem"
        Me.RegistrarAnticiposToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.RegistrarAnticiposToolStripMenuItem.Text = "Registrar Anticipos de Clientes"
        '
        'RegistrarOtrosIngresosToolStripMenuItem
        '
        Me.RegistrarOtrosIngresosToolStripMenuItem.Image = CType(resources.GetObject("RegistrarOtrosIngresosToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RegistrarOtrosIngresosToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RegistrarOtrosIngresosToolStripMenuItem.Name = "RegistrarOtrosIngresosToolStripMenuItem"
        Me.RegistrarOtrosIngresosToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.RegistrarOtrosIngresosToolStripMenuItem.Text = "Registrar Otros Ingresos"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(252, 6)
        '
        'AplicarPagosAnticiposToolStripMenuItem
        '
        Me.AplicarPagosAnticiposToolStripMenuItem.Image = CType(resources.GetObject("AplicarPagosAnticiposToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AplicarPagosAnticiposToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AplicarPagosAnticiposToolStripMenuItem.Name = "AplicarPagosAnticiposToolStripMenuItem"
        Me.AplicarPagosAnticiposToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.AplicarPagosAnticiposToolStripMenuItem.Text = "Aplicar Pagos/Anticipos a Clientes"
        '
        'CuentasPorPagarToolStripMenuItem
        '
        Me.CuentasPorPagarToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProveedoresToolStripMenuItem, Me.FacturasToolStripMenuItem1, Me.RegistroDeAnticiposToolStripMenuItem, Me.RegistrarOtrosEgresosToolStripMenuItem, Me.ToolStripSeparator9, Me.AplicarPagosAnticiposAProveedoresToolStripMenuItem})
        Me.CuentasPorPagarToolStripMenuItem.Name = "CuentasPorPagarToolStripMenuItem"
        Me.CuentasPorPagarToolStripMenuItem.Size = New System.Drawing.Size(116, 20)
        Me.CuentasPorPagarToolStripMenuItem.Text = "Cuentas por Pagar"
        '
        'ProveedoresToolStripMenuItem
        '
        Me.ProveedoresToolStripMenuItem.Image = CType(resources.GetObject("ProveedoresToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ProveedoresToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ProveedoresToolStripMenuItem.Name = "ProveedoresToolStripMenuItem"
        Me.ProveedoresToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.ProveedoresToolStripMenuItem.Text = "Proveedores"
        '
        'FacturasToolStripMenuItem1
        '
        Me.FacturasToolStripMenuItem1.Image = CType(resources.GetObject("FacturasToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.FacturasToolStripMenuItem1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.FacturasToolStripMenuItem1.Name = "FacturasToolStripMenuItem1"
        Me.FacturasToolStripMenuItem1.Size = New System.Drawing.Size(278, 22)
        Me.FacturasToolStripMenuItem1.Text = "Facturas"
        '
        'RegistroDeAnticiposToolStripMenuItem
        '
        Me.RegistroDeAnticiposToolStripMenuItem.Image = CType(resources.GetObject("RegistroDeAnticiposToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RegistroDeAnticiposToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RegistroDeAnticiposToolStripMenuItem.Name = "RegistroDeAnticiposToolStripMenuItem"
        Me.RegistroDeAnticiposToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.RegistroDeAnticiposToolStripMenuItem.Text = "Registro de Anticipos a Proveedores"
        '
        'RegistrarOtrosEgresosToolStripMenuItem
        '
        Me.RegistrarOtrosEgresosToolStripMenuItem.Image = CType(resources.GetObject("RegistrarOtrosEgresosToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RegistrarOtrosEgresosToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RegistrarOtrosEgresosToolStripMenuItem.Name = "RegistrarOtrosEgresosToolStripMenuItem"
        Me.RegistrarOtrosEgresosToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.RegistrarOtrosEgresosToolStripMenuItem.Text = "Registrar Otros Egresos"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(275, 6)
        '
        'AplicarPagosAnticiposAProveedoresToolStripMenuItem
        '
        Me.AplicarPagosAnticiposAProveedoresToolStripMenuItem.Image = CType(resources.GetObject("AplicarPagosAnticiposAProveedoresToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AplicarPagosAnticiposAProveedoresToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AplicarPagosAnticiposAProveedoresToolStripMenuItem.Name = "AplicarPagosAnticiposAProveedoresToolStripMenuItem"
        Me.AplicarPagosAnticiposAProveedoresToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.AplicarPagosAnticiposAProveedoresToolStripMenuItem.Text = "Aplicar Pagos/Anticipos a Proveedores"
        '
        'ReportesToolStripMenuItem
        '
        Me.ReportesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OrdenesDeServicioToolStripMenuItem1, Me.InventariosToolStripMenuItem1, Me.CuentasXCobrarToolStripMenuItem, Me.CuentasPorPagarToolStripMenuItem1, Me.MovimientoDeDineroToolStripMenuItem})
        Me.ReportesToolStripMenuItem.Name = "ReportesToolStripMenuItem"
        Me.ReportesToolStripMenuItem.Size = New System.Drawing.Size(65, 20)
        Me.ReportesToolStripMenuItem.Text = "Reportes"
        '
        'OrdenesDeServicioToolStripMenuItem1
        '
        Me.OrdenesDeServicioToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClientesToolStripMenuItem1, Me.CatalogoDeVehículosToolStripMenuItem, Me.OrdenDeServicioToolStripMenuItem, Me.UtilidadesPorPeriodoToolStripMenuItem})
        Me.OrdenesDeServicioToolStripMenuItem1.Name = "OrdenesDeServicioToolStripMenuItem1"
        Me.OrdenesDeServicioToolStripMenuItem1.Size = New System.Drawing.Size(193, 22)
        Me.OrdenesDeServicioToolStripMenuItem1.Text = "Ordenes de Servicio"
        '
        'ClientesToolStripMenuItem1
        '
        Me.ClientesToolStripMenuItem1.Name = "ClientesToolStripMenuItem1"
        Me.ClientesToolStripMenuItem1.Size = New System.Drawing.Size(191, 22)
        Me.ClientesToolStripMenuItem1.Text = "Catálogo de Clientes"
        '
        'CatalogoDeVehículosToolStripMenuItem
        '
        Me.CatalogoDeVehículosToolStripMenuItem.Name = "CatalogoDeVehículosToolStripMenuItem"
        Me.CatalogoDeVehículosToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.CatalogoDeVehículosToolStripMenuItem.Text = "Catálogo de Vehículos"
        '
        'OrdenDeServicioToolStripMenuItem
        '
        Me.OrdenDeServicioToolStripMenuItem.Name = "OrdenDeServicioToolStripMenuItem"
        Me.OrdenDeServicioToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.OrdenDeServicioToolStripMenuItem.Text = "Ordenes de Servicio"
        '
        'UtilidadesPorPeriodoToolStripMenuItem
        '
        Me.UtilidadesPorPeriodoToolStripMenuItem.Name = "UtilidadesPorPeriodoToolStripMenuItem"
        Me.UtilidadesPorPeriodoToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.UtilidadesPorPeriodoToolStripMenuItem.Text = "Utilidades por Periodo"
        '
        'InventariosToolStripMenuItem1
        '
        Me.InventariosToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CatálogoDeArtículosToolStripMenuItem, Me.EntradasAInventarioToolStripMenuItem, Me.SalidasDeInventarioToolStripMenuItem, Me.TransferenciasDeInventarioToolStripMenuItem, Me.ExistenciasDeInventariosToolStripMenuItem, Me.ConsumoDeRefaccionesToolStripMenuItem, Me.CirculaciónDeRefaccionesToolStripMenuItem, Me.RentabilidadPorRefacciónToolStripMenuItem})
        Me.InventariosToolStripMenuItem1.Name = "InventariosToolStripMenuItem1"
        Me.InventariosToolStripMenuItem1.Size = New System.Drawing.Size(193, 22)
        Me.InventariosToolStripMenuItem1.Text = "Inventarios"
        '
        'CatálogoDeArtículosToolStripMenuItem
        '
        Me.CatálogoDeArtículosToolStripMenuItem.Name = "CatálogoDeArtículosToolStripMenuItem"
        Me.CatálogoDeArtículosToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.CatálogoDeArtículosToolStripMenuItem.Text = "Catálogo de Artículos"
        '
        'EntradasAInventarioToolStripMenuItem
        '
        Me.EntradasAInventarioToolStripMenuItem.Name = "EntradasAInventarioToolStripMenuItem"
        Me.EntradasAInventarioToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.EntradasAInventarioToolStripMenuItem.Text = "Entradas a Inventario"
        '
        'SalidasDeInventarioToolStripMenuItem
        '
        Me.SalidasDeInventarioToolStripMenuItem.Name = "SalidasDeInventarioToolStripMenuItem"
        Me.SalidasDeInventarioToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.SalidasDeInventarioToolStripMenuItem.Text = "Salidas de Inventario"
        '
        'TransferenciasDeInventarioToolStripMenuItem
        '
        Me.TransferenciasDeInventarioToolStripMenuItem.Name = "TransferenciasDeInventarioToolStripMenuItem"
        Me.TransferenciasDeInventarioToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.TransferenciasDeInventarioToolStripMenuItem.Text = "Transferencias de Inventario"
        '
        'ExistenciasDeInventariosToolStripMenuItem
        '
        Me.ExistenciasDeInventariosToolStripMenuItem.Name = "ExistenciasDeInventariosToolStripMenuItem"
        Me.ExistenciasDeInventariosToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.ExistenciasDeInventariosToolStripMenuItem.Text = "Existencias de Inventarios"
        '
        'ConsumoDeRefaccionesToolStripMenuItem
        '
        Me.ConsumoDeRefaccionesToolStripMenuItem.Name = "ConsumoDeRefaccionesToolStripMenuItem"
        Me.ConsumoDeRefaccionesToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.ConsumoDeRefaccionesToolStripMenuItem.Text = "Consumo de Refacciones"
        '
        'CirculaciónDeRefaccionesToolStripMenuItem
        '
        Me.CirculaciónDeRefaccionesToolStripMenuItem.Name = "CirculaciónDeRefaccionesToolStripMenuItem"
        Me.CirculaciónDeRefaccionesToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.CirculaciónDeRefaccionesToolStripMenuItem.Text = "Circulación de Refacciones"
        '
        'RentabilidadPorRefacciónToolStripMenuItem
        '
        Me.RentabilidadPorRefacciónToolStripMenuItem.Name = "RentabilidadPorRefacciónToolStripMenuItem"
        Me.RentabilidadPorRefacciónToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.RentabilidadPorRefacciónToolStripMenuItem.Text = "Rentabilidad por Refacción"
        '
        'CuentasXCobrarToolStripMenuItem
        '
        Me.CuentasXCobrarToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AntiguedadDeSaldosToolStripMenuItem, Me.EstadoDeCuentaDeClientesToolStripMenuItem, Me.RentabilidadPorClienteToolStripMenuItem})
        Me.CuentasXCobrarToolStripMenuItem.Name = "CuentasXCobrarToolStripMenuItem"
        Me.CuentasXCobrarToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.CuentasXCobrarToolStripMenuItem.Text = "Cuentas X Cobrar"
        '
        'AntiguedadDeSaldosToolStripMenuItem
        '
        Me.AntiguedadDeSaldosToolStripMenuItem.Name = "AntiguedadDeSaldosToolStripMenuItem"
        Me.AntiguedadDeSaldosToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.AntiguedadDeSaldosToolStripMenuItem.Text = "Antiguedad de Saldos de Clientes"
        '
        'EstadoDeCuentaDeClientesToolStripMenuItem
        '
        Me.EstadoDeCuentaDeClientesToolStripMenuItem.Name = "EstadoDeCuentaDeClientesToolStripMenuItem"
        Me.EstadoDeCuentaDeClientesToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.EstadoDeCuentaDeClientesToolStripMenuItem.Text = "Estado de Cuenta de Clientes"
        '
        'RentabilidadPorClienteToolStripMenuItem
        '
        Me.RentabilidadPorClienteToolStripMenuItem.Name = "RentabilidadPorClienteToolStripMenuItem"
        Me.RentabilidadPorClienteToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.RentabilidadPorClienteToolStripMenuItem.Text = "Rentabilidad por Cliente"
        '
        'CuentasPorPagarToolStripMenuItem1
        '
        Me.CuentasPorPagarToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AntiguedadDeSaldosToolStripMenuItem1, Me.EstadoDeCuentaDeProveedoresToolStripMenuItem})
        Me.CuentasPorPagarToolStripMenuItem1.Name = "CuentasPorPagarToolStripMenuItem1"
        Me.CuentasPorPagarToolStripMenuItem1.Size = New System.Drawing.Size(193, 22)
        Me.CuentasPorPagarToolStripMenuItem1.Text = "Cuentas por Pagar"
        '
        'AntiguedadDeSaldosToolStripMenuItem1
        '
        Me.AntiguedadDeSaldosToolStripMenuItem1.Name = "AntiguedadDeSaldosToolStripMenuItem1"
        Me.AntiguedadDeSaldosToolStripMenuItem1.Size = New System.Drawing.Size(280, 22)
        Me.AntiguedadDeSaldosToolStripMenuItem1.Text = "Antiguedad de Saldos con Proveedores"
        '
        'EstadoDeCuentaDeProveedoresToolStripMenuItem
        '
        Me.EstadoDeCuentaDeProveedoresToolStripMenuItem.Name = "EstadoDeCuentaDeProveedoresToolStripMenuItem"
        Me.EstadoDeCuentaDeProveedoresToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.EstadoDeCuentaDeProveedoresToolStripMenuItem.Text = "Estado de Cuenta de Proveedores"
        '
        'MovimientoDeDineroToolStripMenuItem
        '
        Me.MovimientoDeDineroToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IngreosVsEgresosToolStripMenuItem})
        Me.MovimientoDeDineroToolStripMenuItem.Name = "MovimientoDeDineroToolStripMenuItem"
        Me.MovimientoDeDineroToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.MovimientoDeDineroToolStripMenuItem.Text = "Movimiento de Dinero"
        '
        'IngreosVsEgresosToolStripMenuItem
        '
        Me.IngreosVsEgresosToolStripMenuItem.Name = "IngreosVsEgresosToolStripMenuItem"
        Me.IngreosVsEgresosToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.IngreosVsEgresosToolStripMenuItem.Text = "Ingreos vs Egresos"
        '
        'mnuopHerramientas
        '
        Me.mnuopHerramientas.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CalculadoraToolStripMenuItem, Me.ToolStripSeparator8, Me.mnuopImportarExportar, Me.UsuariosToolStripMenuItem, Me.PermisosAUsuariosToolStripMenuItem, Me.ToolStripSeparator4, Me.mnuopOpciones})
        Me.mnuopHerramientas.Name = "mnuopHerramientas"
        Me.mnuopHerramientas.Size = New System.Drawing.Size(90, 20)
        Me.mnuopHerramientas.Text = "Herramientas"
        '
        'CalculadoraToolStripMenuItem
        '
        Me.CalculadoraToolStripMenuItem.Name = "CalculadoraToolStripMenuItem"
        Me.CalculadoraToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.CalculadoraToolStripMenuItem.Text = "Calculadora"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(235, 6)
        '
        'mnuopImportarExportar
        '
        Me.mnuopImportarExportar.Name = "mnuopImportarExportar"
        Me.mnuopImportarExportar.Size = New System.Drawing.Size(238, 22)
        Me.mnuopImportarExportar.Text = "Recuperación de Base de Datos"
        '
        'UsuariosToolStripMenuItem
        '
        Me.UsuariosToolStripMenuItem.Name = "UsuariosToolStripMenuItem"
        Me.UsuariosToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.UsuariosToolStripMenuItem.Text = "Usuarios"
        '
        'PermisosAUsuariosToolStripMenuItem
        '
        Me.PermisosAUsuariosToolStripMenuItem.Name = "PermisosAUsuariosToolStripMenuItem"
        Me.PermisosAUsuariosToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.PermisosAUsuariosToolStripMenuItem.Text = "Permisos a Usuarios"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(235, 6)
        '
        'mnuopOpciones
        '
        Me.mnuopOpciones.Name = "mnuopOpciones"
        Me.mnuopOpciones.Size = New System.Drawing.Size(238, 22)
        Me.mnuopOpciones.Text = "Opciones de Configuración"
        '
        'AyudaToolStripMenuItem
        '
        Me.AyudaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CapacitaciónEnVideoToolStripMenuItem, Me.ContactanosToolStripMenuItem, Me.ToolStripSeparator5, Me.RenovarLicenciaToolStripMenuItem, Me.AcercaDeCarServiceManagerToolStripMenuItem})
        Me.AyudaToolStripMenuItem.Name = "AyudaToolStripMenuItem"
        Me.AyudaToolStripMenuItem.Size = New System.Drawing.Size(53, 20)
        Me.AyudaToolStripMenuItem.Text = "Ayuda"
        '
        'CapacitaciónEnVideoToolStripMenuItem
        '
        Me.CapacitaciónEnVideoToolStripMenuItem.Name = "CapacitaciónEnVideoToolStripMenuItem"
        Me.CapacitaciónEnVideoToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.CapacitaciónEnVideoToolStripMenuItem.Text = "Capacitación en Video"
        '
        'ContactanosToolStripMenuItem
        '
        Me.ContactanosToolStripMenuItem.Name = "ContactanosToolStripMenuItem"
        Me.ContactanosToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.ContactanosToolStripMenuItem.Text = "Contactanos"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(231, 6)
        '
        'AcercaDeCarServiceManagerToolStripMenuItem
        '
        Me.AcercaDeCarServiceManagerToolStripMenuItem.Name = "AcercaDeCarServiceManagerToolStripMenuItem"
        Me.AcercaDeCarServiceManagerToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.AcercaDeCarServiceManagerToolStripMenuItem.Text = "Acerca de CarService Manager"
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.Panel5)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Location = New System.Drawing.Point(0, 24)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(1215, 566)
        Me.Panel10.TabIndex = 2
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.pnlToolBar)
        Me.Panel5.Controls.Add(Me.pnlPrincipal)
        Me.Panel5.Controls.Add(Me.pnlModuloActivo)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1215, 566)
        Me.Panel5.TabIndex = 2
        '
        'pnlToolBar
        '
        Me.pnlToolBar.Controls.Add(Me.tlsMainToolBar)
        Me.pnlToolBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlToolBar.Location = New System.Drawing.Point(0, 26)
        Me.pnlToolBar.Name = "pnlToolBar"
        Me.pnlToolBar.Size = New System.Drawing.Size(1215, 28)
        Me.pnlToolBar.TabIndex = 4
        '
        'tlsMainToolBar
        '
        Me.tlsMainToolBar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlsMainToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdOrdenesDeServicio, Me.cmdInventarios, Me.cmdSeguimientoDeCtes, Me.cmdCuentasPorCobrar, Me.cmdCompras, Me.cmdCuentasPorPagar})
        Me.tlsMainToolBar.Location = New System.Drawing.Point(0, 0)
        Me.tlsMainToolBar.Name = "tlsMainToolBar"
        Me.tlsMainToolBar.Size = New System.Drawing.Size(1215, 28)
        Me.tlsMainToolBar.Stretch = True
        Me.tlsMainToolBar.TabIndex = 0
        Me.tlsMainToolBar.Text = "ToolStrip2"
        '
        'cmdOrdenesDeServicio
        '
        Me.cmdOrdenesDeServicio.Image = CType(resources.GetObject("cmdOrdenesDeServicio.Image"), System.Drawing.Image)
        Me.cmdOrdenesDeServicio.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdOrdenesDeServicio.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdOrdenesDeServicio.Name = "cmdOrdenesDeServicio"
        Me.cmdOrdenesDeServicio.Size = New System.Drawing.Size(133, 25)
        Me.cmdOrdenesDeServicio.Text = "&Ordenes de Servicio"
        '
        'cmdInventarios
        '
        Me.cmdInventarios.Image = CType(resources.GetObject("cmdInventarios.Image"), System.Drawing.Image)
        Me.cmdInventarios.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdInventarios.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdInventarios.Name = "cmdInventarios"
        Me.cmdInventarios.Size = New System.Drawing.Size(85, 25)
        Me.cmdInventarios.Text = "&Inventarios"
        '
        'cmdSeguimientoDeCtes
        '
        Me.cmdSeguimientoDeCtes.Image = CType(resources.GetObject("cmdSeguimientoDeCtes.Image"), System.Drawing.Image)
        Me.cmdSeguimientoDeCtes.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdSeguimientoDeCtes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSeguimientoDeCtes.Name = "cmdSeguimientoDeCtes"
        Me.cmdSeguimientoDeCtes.Size = New System.Drawing.Size(155, 25)
        Me.cmdSeguimientoDeCtes.Text = "Seguimiento de Clientes"
        '
        'cmdCuentasPorCobrar
        '
        Me.cmdCuentasPorCobrar.Image = CType(resources.GetObject("cmdCuentasPorCobrar.Image"), System.Drawing.Image)
        Me.cmdCuentasPorCobrar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdCuentasPorCobrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCuentasPorCobrar.Name = "cmdCuentasPorCobrar"
        Me.cmdCuentasPorCobrar.Size = New System.Drawing.Size(130, 25)
        Me.cmdCuentasPorCobrar.Text = "Cuentas Por Cobrar"
        '
        'cmdCompras
        '
        Me.cmdCompras.Image = CType(resources.GetObject("cmdCompras.Image"), System.Drawing.Image)
        Me.cmdCompras.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdCompras.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCompras.Name = "cmdCompras"
        Me.cmdCompras.Size = New System.Drawing.Size(75, 25)
        Me.cmdCompras.Text = "Compras"
        Me.cmdCompras.Visible = False
        '
        'cmdCuentasPorPagar
        '
        Me.cmdCuentasPorPagar.Image = CType(resources.GetObject("cmdCuentasPorPagar.Image"), System.Drawing.Image)
        Me.cmdCuentasPorPagar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdCuentasPorPagar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCuentasPorPagar.Name = "cmdCuentasPorPagar"
        Me.cmdCuentasPorPagar.Size = New System.Drawing.Size(124, 25)
        Me.cmdCuentasPorPagar.Text = "Cuentas Por Pagar"
        '
        'pnlPrincipal
        '
        Me.pnlPrincipal.BackColor = System.Drawing.Color.White
        Me.pnlPrincipal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPrincipal.Location = New System.Drawing.Point(0, 26)
        Me.pnlPrincipal.Name = "pnlPrincipal"
        Me.pnlPrincipal.Size = New System.Drawing.Size(1215, 540)
        Me.pnlPrincipal.TabIndex = 2
        '
        'pnlModuloActivo
        '
        Me.pnlModuloActivo.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.pnlModuloActivo.Controls.Add(Me.lblEncabezadoModuloActivo)
        Me.pnlModuloActivo.Controls.Add(Me.lblModuloActivo)
        Me.pnlModuloActivo.Controls.Add(Me.picBackToMainMnu)
        Me.pnlModuloActivo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlModuloActivo.Location = New System.Drawing.Point(0, 0)
        Me.pnlModuloActivo.Name = "pnlModuloActivo"
        Me.pnlModuloActivo.Size = New System.Drawing.Size(1215, 26)
        Me.pnlModuloActivo.TabIndex = 0
        '
        'lblEncabezadoModuloActivo
        '
        Me.lblEncabezadoModuloActivo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblEncabezadoModuloActivo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEncabezadoModuloActivo.ForeColor = System.Drawing.Color.White
        Me.lblEncabezadoModuloActivo.Location = New System.Drawing.Point(30, 0)
        Me.lblEncabezadoModuloActivo.Name = "lblEncabezadoModuloActivo"
        Me.lblEncabezadoModuloActivo.Size = New System.Drawing.Size(1185, 26)
        Me.lblEncabezadoModuloActivo.TabIndex = 0
        Me.lblEncabezadoModuloActivo.Text = "Principal"
        Me.lblEncabezadoModuloActivo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblModuloActivo
        '
        Me.lblModuloActivo.AutoSize = True
        Me.lblModuloActivo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblModuloActivo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModuloActivo.ForeColor = System.Drawing.Color.White
        Me.lblModuloActivo.Location = New System.Drawing.Point(36, 5)
        Me.lblModuloActivo.Name = "lblModuloActivo"
        Me.lblModuloActivo.Size = New System.Drawing.Size(10, 15)
        Me.lblModuloActivo.TabIndex = 1
        Me.lblModuloActivo.Text = " "
        '
        'picBackToMainMnu
        '
        Me.picBackToMainMnu.Dock = System.Windows.Forms.DockStyle.Left
        Me.picBackToMainMnu.Image = CType(resources.GetObject("picBackToMainMnu.Image"), System.Drawing.Image)
        Me.picBackToMainMnu.Location = New System.Drawing.Point(0, 0)
        Me.picBackToMainMnu.Name = "picBackToMainMnu"
        Me.picBackToMainMnu.Size = New System.Drawing.Size(30, 26)
        Me.picBackToMainMnu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picBackToMainMnu.TabIndex = 1
        Me.picBackToMainMnu.TabStop = False
        Me.picBackToMainMnu.Visible = False
        '
        'pnlStatusBar
        '
        Me.pnlStatusBar.Controls.Add(Me.stsStatusBar)
        Me.pnlStatusBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlStatusBar.Location = New System.Drawing.Point(0, 567)
        Me.pnlStatusBar.Name = "pnlStatusBar"
        Me.pnlStatusBar.Size = New System.Drawing.Size(1215, 23)
        Me.pnlStatusBar.TabIndex = 3
        '
        'stsStatusBar
        '
        Me.stsStatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblVersion, Me.lblSep2, Me.lblUsuario, Me.lblSep1, Me.lblSegDeClientes, Me.lblsep0, Me.lblSegCliEstatus})
        Me.stsStatusBar.Location = New System.Drawing.Point(0, 1)
        Me.stsStatusBar.Name = "stsStatusBar"
        Me.stsStatusBar.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.stsStatusBar.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.stsStatusBar.Size = New System.Drawing.Size(1215, 22)
        Me.stsStatusBar.TabIndex = 0
        Me.stsStatusBar.Text = "StatusStrip1"
        '
        'lblVersion
        '
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(58, 17)
        Me.lblVersion.Text = "lblVersion"
        '
        'lblSep2
        '
        Me.lblSep2.Name = "lblSep2"
        Me.lblSep2.Size = New System.Drawing.Size(24, 17)
        Me.lblSep2.Text = "  -  "
        '
        'lblUsuario
        '
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(60, 17)
        Me.lblUsuario.Text = "lblUsuario"
        '
        'lblSep1
        '
        Me.lblSep1.Name = "lblSep1"
        Me.lblSep1.Size = New System.Drawing.Size(24, 17)
        Me.lblSep1.Text = "  -  "
        '
        'lblSegDeClientes
        '
        Me.lblSegDeClientes.Name = "lblSegDeClientes"
        Me.lblSegDeClientes.Size = New System.Drawing.Size(95, 17)
        Me.lblSegDeClientes.Text = "lblSegDeClientes"
        '
        'lblsep0
        '
        Me.lblsep0.Name = "lblsep0"
        Me.lblsep0.Size = New System.Drawing.Size(12, 17)
        Me.lblsep0.Text = "-"
        '
        'lblSegCliEstatus
        '
        Me.lblSegCliEstatus.Name = "lblSegCliEstatus"
        Me.lblSegCliEstatus.Size = New System.Drawing.Size(927, 17)
        Me.lblSegCliEstatus.Spring = True
        Me.lblSegCliEstatus.Text = "Envío de correo: En espera"
        Me.lblSegCliEstatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tm_Seguimiento
        '
        Me.tm_Seguimiento.Enabled = True
        Me.tm_Seguimiento.Interval = 300000
        '
        'RenovarLicenciaToolStripMenuItem
        '
        Me.RenovarLicenciaToolStripMenuItem.Name = "RenovarLicenciaToolStripMenuItem"
        Me.RenovarLicenciaToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.RenovarLicenciaToolStripMenuItem.Text = "Renovar Licencia"
        '
        'frmMarcoDeTrabajo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1215, 590)
        Me.Controls.Add(Me.pnlStatusBar)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.pnlMenuPpal)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "frmMarcoDeTrabajo"
        Me.Text = "CarService Manager"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlMenuPpal.ResumeLayout(False)
        Me.pnlMenuPpal.PerformLayout()
        Me.mnuMenuPpal.ResumeLayout(False)
        Me.mnuMenuPpal.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.pnlToolBar.ResumeLayout(False)
        Me.pnlToolBar.PerformLayout()
        Me.tlsMainToolBar.ResumeLayout(False)
        Me.tlsMainToolBar.PerformLayout()
        Me.pnlModuloActivo.ResumeLayout(False)
        Me.pnlModuloActivo.PerformLayout()
        CType(Me.picBackToMainMnu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlStatusBar.ResumeLayout(False)
        Me.pnlStatusBar.PerformLayout()
        Me.stsStatusBar.ResumeLayout(False)
        Me.stsStatusBar.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMenuPpal As System.Windows.Forms.Panel
    Friend WithEvents mnuMenuPpal As System.Windows.Forms.MenuStrip
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents pnlStatusBar As System.Windows.Forms.Panel
    Friend WithEvents stsStatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents mnuopArchivo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents pnlPrincipal As System.Windows.Forms.Panel
    Friend WithEvents pnlModuloActivo As System.Windows.Forms.Panel
    Friend WithEvents picBackToMainMnu As System.Windows.Forms.PictureBox
    Friend WithEvents lblModuloActivo As System.Windows.Forms.Label
    Friend WithEvents mnuopHerramientas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuopOpciones As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuopImportarExportar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblEncabezadoModuloActivo As System.Windows.Forms.Label
    Friend WithEvents OrdenesDeServicioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InventariosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AyudaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeguimientoDeClientesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CLientesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarcaModeloAñoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VehículosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MecánicosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManoDeObraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PlantillasDeORdenesDeServicioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CuentasPorCobrarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrdenesDeServicioToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InventariosToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CuentasXCobrarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NuevaOrdenDeServicioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArtículosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CategoriasDeArtículosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlmacenesLocalizacionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EntradasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalidasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransferenciasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClientesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents pnlToolBar As System.Windows.Forms.Panel
    Friend WithEvents lblUsuario As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tlsMainToolBar As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdOrdenesDeServicio As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdInventarios As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdSeguimientoDeCtes As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdCuentasPorCobrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents CatálogoDeArtículosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CatalogoDeVehículosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrdenDeServicioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntradasAInventarioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalidasDeInventarioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransferenciasDeInventarioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExistenciasDeInventariosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConsumoDeRefaccionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UtilidadesPorPeriodoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CirculaciónDeRefaccionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UsuariosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RentabilidadPorRefacciónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AntiguedadDeSaldosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RentabilidadPorClienteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PermisosAUsuariosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CapacitaciónEnVideoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AcercaDeCarServiceManagerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FacturasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClientesToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegistrarAnticiposToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AplicarPagosAnticiposToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PeriodosDeSeguimientoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ProgramarEnvioDeCorreoAClientesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CorreosProgramadosParaEnvioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalculadoraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblVersion As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblSep2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblSep1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblSegDeClientes As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tm_Seguimiento As System.Windows.Forms.Timer
    Friend WithEvents lblSegCliEstatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblsep0 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ContactanosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdCuentasPorPagar As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdCompras As System.Windows.Forms.ToolStripButton
    Friend WithEvents CuentasPorPagarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProveedoresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FacturasToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegistroDeAnticiposToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AplicarPagosAnticiposAProveedoresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RegistrarOtrosIngresosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegistrarOtrosEgresosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MovimientoDeDineroToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IngreosVsEgresosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CuentasPorPagarToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AntiguedadDeSaldosToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EstadoDeCuentaDeClientesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EstadoDeCuentaDeProveedoresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RenovarLicenciaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
