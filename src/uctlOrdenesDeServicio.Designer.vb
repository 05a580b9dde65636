<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uctlOrdenesDeServicio
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uctlOrdenesDeServicio))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.tlsFiltroOrdenesDeServicio = New System.Windows.Forms.ToolStrip()
        Me.lblVerOrdenesEnStatus = New System.Windows.Forms.ToolStripLabel()
        Me.cboStatusDeOrdenes = New System.Windows.Forms.ToolStripComboBox()
        Me.cboFiltrarPor = New System.Windows.Forms.ToolStripComboBox()
        Me.cmdDeFecha = New System.Windows.Forms.ToolStripButton()
        Me.txtDeFecha = New System.Windows.Forms.ToolStripTextBox()
        Me.cmdAFecha = New System.Windows.Forms.ToolStripButton()
        Me.txtAFecha = New System.Windows.Forms.ToolStripTextBox()
        Me.lblBuscarPor = New System.Windows.Forms.ToolStripLabel()
        Me.cboConceptoDeFiltro = New System.Windows.Forms.ToolStripComboBox()
        Me.lblValorABuscar = New System.Windows.Forms.ToolStripLabel()
        Me.txtValorABuscar = New System.Windows.Forms.ToolStripTextBox()
        Me.cmdVerORdenSeleccionada = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.tlsOrdenesDeServicio = New System.Windows.Forms.ToolStrip()
        Me.cmdNuevaOrdenDeServicio = New System.Windows.Forms.ToolStripButton()
        Me.cmdClientes = New System.Windows.Forms.ToolStripButton()
        Me.cmdMarcaModeloColor = New System.Windows.Forms.ToolStripButton()
        Me.cmdVehiculos = New System.Windows.Forms.ToolStripButton()
        Me.cmdMecanicos = New System.Windows.Forms.ToolStripButton()
        Me.cmdManoDeObra = New System.Windows.Forms.ToolStripButton()
        Me.cmdPlantillas = New System.Windows.Forms.ToolStripButton()
        Me.dgvOrdenesDeServicio = New System.Windows.Forms.DataGridView()
        Me.OrdenDeServicioID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaDeIngreso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Placas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Marca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Modelo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ano = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Color = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescripDeServicio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1.SuspendLayout()
        Me.tlsFiltroOrdenesDeServicio.SuspendLayout()
        Me.tlsOrdenesDeServicio.SuspendLayout()
        CType(Me.dgvOrdenesDeServicio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.tlsFiltroOrdenesDeServicio)
        Me.Panel1.Controls.Add(Me.tlsOrdenesDeServicio)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1359, 52)
        Me.Panel1.TabIndex = 0
        '
        'tlsFiltroOrdenesDeServicio
        '
        Me.tlsFiltroOrdenesDeServicio.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tlsFiltroOrdenesDeServicio.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblVerOrdenesEnStatus, Me.cboStatusDeOrdenes, Me.cboFiltrarPor, Me.cmdDeFecha, Me.txtDeFecha, Me.cmdAFecha, Me.txtAFecha, Me.lblBuscarPor, Me.cboConceptoDeFiltro, Me.lblValorABuscar, Me.txtValorABuscar, Me.cmdVerORdenSeleccionada, Me.ToolStripButton1})
        Me.tlsFiltroOrdenesDeServicio.Location = New System.Drawing.Point(0, 25)
        Me.tlsFiltroOrdenesDeServicio.Name = "tlsFiltroOrdenesDeServicio"
        Me.tlsFiltroOrdenesDeServicio.Size = New System.Drawing.Size(1359, 25)
        Me.tlsFiltroOrdenesDeServicio.TabIndex = 2
        Me.tlsFiltroOrdenesDeServicio.Text = "ToolStrip1"
        '
        'lblVerOrdenesEnStatus
        '
        Me.lblVerOrdenesEnStatus.Name = "lblVerOrdenesEnStatus"
        Me.lblVerOrdenesEnStatus.Size = New System.Drawing.Size(117, 22)
        Me.lblVerOrdenesEnStatus.Text = "Ver Ords. de &Servicio "
        '
        'cboStatusDeOrdenes
        '
        Me.cboStatusDeOrdenes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatusDeOrdenes.Items.AddRange(New Object() {"En Proceso", "Cerradas", "Facturadas", "Canceladas", "Todas"})
        Me.cboStatusDeOrdenes.Name = "cboStatusDeOrdenes"
        Me.cboStatusDeOrdenes.Size = New System.Drawing.Size(85, 25)
        '
        'cboFiltrarPor
        '
        Me.cboFiltrarPor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFiltrarPor.Items.AddRange(New Object() {"Todas", "Filtrar"})
        Me.cboFiltrarPor.Name = "cboFiltrarPor"
        Me.cboFiltrarPor.Size = New System.Drawing.Size(80, 25)
        '
        'cmdDeFecha
        '
        Me.cmdDeFecha.Enabled = False
        Me.cmdDeFecha.Image = CType(resources.GetObject("cmdDeFecha.Image"), System.Drawing.Image)
        Me.cmdDeFecha.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDeFecha.Name = "cmdDeFecha"
        Me.cmdDeFecha.Size = New System.Drawing.Size(75, 22)
        Me.cmdDeFecha.Text = "De Fecha"
        '
        'txtDeFecha
        '
        Me.txtDeFecha.TextBox.MinimumSize = New System.Drawing.Size(100, 0)
        Me.txtDeFecha.Enabled = False
        Me.txtDeFecha.Name = "txtDeFecha"
        Me.txtDeFecha.Size = New System.Drawing.Size(100, 25)
        '
        'cmdAFecha
        '
        Me.cmdAFecha.Enabled = False
        Me.cmdAFecha.Image = CType(resources.GetObject("cmdAFecha.Image"), System.Drawing.Image)
        Me.cmdAFecha.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAFecha.Name = "cmdAFecha"
        Me.cmdAFecha.Size = New System.Drawing.Size(69, 22)
        Me.cmdAFecha.Text = "A Fecha"
        '
        'txtAFecha
        '
        Me.txtAFecha.TextBox.MinimumSize = New System.Drawing.Size(100, 0)
        Me.txtAFecha.Enabled = False
        Me.txtAFecha.Name = "txtAFecha"
        Me.txtAFecha.Size = New System.Drawing.Size(100, 25)
        '
        'lblBuscarPor
        '
        Me.lblBuscarPor.Enabled = False
        Me.lblBuscarPor.Name = "lblBuscarPor"
        Me.lblBuscarPor.Size = New System.Drawing.Size(63, 22)
        Me.lblBuscarPor.Text = "Buscar por"
        '
        'cboConceptoDeFiltro
        '
        Me.cboConceptoDeFiltro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboConceptoDeFiltro.Enabled = False
        Me.cboConceptoDeFiltro.Items.AddRange(New Object() {"", "No. Orden", "Placas", "Nombre de Cliente", "Marca", "Modelo", "Color", "Año", "Trabajo realizado"})
        Me.cboConceptoDeFiltro.Name = "cboConceptoDeFiltro"
        Me.cboConceptoDeFiltro.Size = New System.Drawing.Size(121, 25)
        '
        'lblValorABuscar
        '
        Me.lblValorABuscar.Enabled = False
        Me.lblValorABuscar.Name = "lblValorABuscar"
        Me.lblValorABuscar.Size = New System.Drawing.Size(80, 22)
        Me.lblValorABuscar.Text = "Valor a buscar"
        '
        'txtValorABuscar
        '
        Me.txtValorABuscar.TextBox.MinimumSize = New System.Drawing.Size(100, 0)
        Me.txtValorABuscar.Enabled = False
        Me.txtValorABuscar.Name = "txtValorABuscar"
        Me.txtValorABuscar.Size = New System.Drawing.Size(100, 25)
        '
        'cmdVerORdenSeleccionada
        '
        Me.cmdVerORdenSeleccionada.Image = CType(resources.GetObject("cmdVerORdenSeleccionada.Image"), System.Drawing.Image)
        Me.cmdVerORdenSeleccionada.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdVerORdenSeleccionada.Name = "cmdVerORdenSeleccionada"
        Me.cmdVerORdenSeleccionada.Size = New System.Drawing.Size(151, 22)
        Me.cmdVerORdenSeleccionada.Text = "&Ver Orden Seleccionada"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.Visible = False
        '
        'tlsOrdenesDeServicio
        '
        Me.tlsOrdenesDeServicio.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdNuevaOrdenDeServicio, Me.cmdClientes, Me.cmdMarcaModeloColor, Me.cmdVehiculos, Me.cmdMecanicos, Me.cmdManoDeObra, Me.cmdPlantillas})
        Me.tlsOrdenesDeServicio.Location = New System.Drawing.Point(0, 0)
        Me.tlsOrdenesDeServicio.Name = "tlsOrdenesDeServicio"
        Me.tlsOrdenesDeServicio.Size = New System.Drawing.Size(1359, 25)
        Me.tlsOrdenesDeServicio.TabIndex = 1
        Me.tlsOrdenesDeServicio.Text = "ToolStrip2"
        '
        'cmdNuevaOrdenDeServicio
        '
        Me.cmdNuevaOrdenDeServicio.Image = CType(resources.GetObject("cmdNuevaOrdenDeServicio.Image"), System.Drawing.Image)
        Me.cmdNuevaOrdenDeServicio.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdNuevaOrdenDeServicio.Name = "cmdNuevaOrdenDeServicio"
        Me.cmdNuevaOrdenDeServicio.Size = New System.Drawing.Size(157, 22)
        Me.cmdNuevaOrdenDeServicio.Text = "Nueva &Orden de Servicio"
        '
        'cmdClientes
        '
        Me.cmdClientes.Image = CType(resources.GetObject("cmdClientes.Image"), System.Drawing.Image)
        Me.cmdClientes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdClientes.Name = "cmdClientes"
        Me.cmdClientes.Size = New System.Drawing.Size(69, 22)
        Me.cmdClientes.Text = "&Clientes"
        '
        'cmdMarcaModeloColor
        '
        Me.cmdMarcaModeloColor.Image = CType(resources.GetObject("cmdMarcaModeloColor.Image"), System.Drawing.Image)
        Me.cmdMarcaModeloColor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdMarcaModeloColor.Name = "cmdMarcaModeloColor"
        Me.cmdMarcaModeloColor.Size = New System.Drawing.Size(133, 22)
        Me.cmdMarcaModeloColor.Text = "Ma&rca/Modelo/Año"
        '
        'cmdVehiculos
        '
        Me.cmdVehiculos.Image = CType(resources.GetObject("cmdVehiculos.Image"), System.Drawing.Image)
        Me.cmdVehiculos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdVehiculos.Name = "cmdVehiculos"
        Me.cmdVehiculos.Size = New System.Drawing.Size(77, 22)
        Me.cmdVehiculos.Text = "Ve&hículos"
        '
        'cmdMecanicos
        '
        Me.cmdMecanicos.Image = CType(resources.GetObject("cmdMecanicos.Image"), System.Drawing.Image)
        Me.cmdMecanicos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdMecanicos.Name = "cmdMecanicos"
        Me.cmdMecanicos.Size = New System.Drawing.Size(84, 22)
        Me.cmdMecanicos.Text = "&Mecánicos"
        '
        'cmdManoDeObra
        '
        Me.cmdManoDeObra.Image = CType(resources.GetObject("cmdManoDeObra.Image"), System.Drawing.Image)
        Me.cmdManoDeObra.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdManoDeObra.Name = "cmdManoDeObra"
        Me.cmdManoDeObra.Size = New System.Drawing.Size(151, 22)
        Me.cmdManoDeObra.Text = "Tipos de Mano de O&bra"
        '
        'cmdPlantillas
        '
        Me.cmdPlantillas.Image = CType(resources.GetObject("cmdPlantillas.Image"), System.Drawing.Image)
        Me.cmdPlantillas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPlantillas.Name = "cmdPlantillas"
        Me.cmdPlantillas.Size = New System.Drawing.Size(197, 22)
        Me.cmdPlantillas.Text = "&Plantillas de Ordenes de Servicio"
        '
        'dgvOrdenesDeServicio
        '
        Me.dgvOrdenesDeServicio.AllowUserToAddRows = False
        Me.dgvOrdenesDeServicio.AllowUserToDeleteRows = False
        Me.dgvOrdenesDeServicio.AllowUserToOrderColumns = True
        Me.dgvOrdenesDeServicio.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.dgvOrdenesDeServicio.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvOrdenesDeServicio.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvOrdenesDeServicio.BackgroundColor = System.Drawing.Color.White
        Me.dgvOrdenesDeServicio.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvOrdenesDeServicio.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.InactiveCaption
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOrdenesDeServicio.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvOrdenesDeServicio.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOrdenesDeServicio.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.OrdenDeServicioID, Me.FechaDeIngreso, Me.Status, Me.Placas, Me.Marca, Me.Modelo, Me.Ano, Me.Color, Me.Nombre, Me.DescripDeServicio})
        Me.dgvOrdenesDeServicio.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvOrdenesDeServicio.GridColor = System.Drawing.Color.White
        Me.dgvOrdenesDeServicio.Location = New System.Drawing.Point(2, 53)
        Me.dgvOrdenesDeServicio.MultiSelect = False
        Me.dgvOrdenesDeServicio.Name = "dgvOrdenesDeServicio"
        Me.dgvOrdenesDeServicio.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOrdenesDeServicio.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvOrdenesDeServicio.RowHeadersVisible = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.dgvOrdenesDeServicio.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvOrdenesDeServicio.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvOrdenesDeServicio.ShowEditingIcon = False
        Me.dgvOrdenesDeServicio.Size = New System.Drawing.Size(1354, 424)
        Me.dgvOrdenesDeServicio.StandardTab = True
        Me.dgvOrdenesDeServicio.TabIndex = 4
        '
        'OrdenDeServicioID
        '
        Me.OrdenDeServicioID.HeaderText = "Orden de Servicio"
        Me.OrdenDeServicioID.Name = "OrdenDeServicioID"
        Me.OrdenDeServicioID.ReadOnly = True
        Me.OrdenDeServicioID.Width = 90
        '
        'FechaDeIngreso
        '
        Me.FechaDeIngreso.HeaderText = "Fecha Ingreso"
        Me.FechaDeIngreso.Name = "FechaDeIngreso"
        Me.FechaDeIngreso.ReadOnly = True
        Me.FechaDeIngreso.Width = 80
        '
        'Status
        '
        Me.Status.HeaderText = "Status"
        Me.Status.Name = "Status"
        Me.Status.ReadOnly = True
        Me.Status.Width = 80
        '
        'Placas
        '
        Me.Placas.HeaderText = "Placas"
        Me.Placas.Name = "Placas"
        Me.Placas.ReadOnly = True
        Me.Placas.Width = 90
        '
        'Marca
        '
        Me.Marca.HeaderText = "Marca"
        Me.Marca.Name = "Marca"
        Me.Marca.ReadOnly = True
        '
        'Modelo
        '
        Me.Modelo.HeaderText = "Modelo"
        Me.Modelo.Name = "Modelo"
        Me.Modelo.ReadOnly = True
        '
        'Ano
        '
        Me.Ano.HeaderText = "Año"
        Me.Ano.Name = "Ano"
        Me.Ano.ReadOnly = True
        Me.Ano.Width = 40
        '
        'Color
        '
        Me.Color.HeaderText = "Color"
        Me.Color.Name = "Color"
        Me.Color.ReadOnly = True
        Me.Color.Width = 120
        '
        'Nombre
        '
        Me.Nombre.HeaderText = "Nombre Cliente"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 300
        '
        'DescripDeServicio
        '
        Me.DescripDeServicio.HeaderText = "Servicio"
        Me.DescripDeServicio.Name = "DescripDeServicio"
        Me.DescripDeServicio.ReadOnly = True
        Me.DescripDeServicio.Width = 350
        '
        'uctlOrdenesDeServicio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.dgvOrdenesDeServicio)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "uctlOrdenesDeServicio"
        Me.Size = New System.Drawing.Size(1359, 480)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tlsFiltroOrdenesDeServicio.ResumeLayout(False)
        Me.tlsFiltroOrdenesDeServicio.PerformLayout()
        Me.tlsOrdenesDeServicio.ResumeLayout(False)
        Me.tlsOrdenesDeServicio.PerformLayout()
        CType(Me.dgvOrdenesDeServicio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tlsFiltroOrdenesDeServicio As System.Windows.Forms.ToolStrip
    Friend WithEvents lblVerOrdenesEnStatus As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cboStatusDeOrdenes As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents cboFiltrarPor As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents cmdDeFecha As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtDeFecha As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents cmdAFecha As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblValorABuscar As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cboConceptoDeFiltro As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents txtValorABuscar As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents tlsOrdenesDeServicio As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdNuevaOrdenDeServicio As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdPlantillas As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdClientes As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdVehiculos As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdMarcaModeloColor As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdMecanicos As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdManoDeObra As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblBuscarPor As System.Windows.Forms.ToolStripLabel
    Friend WithEvents dgvOrdenesDeServicio As System.Windows.Forms.DataGridView
    Friend WithEvents txtAFecha As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents cmdVerORdenSeleccionada As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents OrdenDeServicioID As DataGridViewTextBoxColumn
    Friend WithEvents FechaDeIngreso As DataGridViewTextBoxColumn
    Friend WithEvents Status As DataGridViewTextBoxColumn
    Friend WithEvents Placas As DataGridViewTextBoxColumn
    Friend WithEvents Marca As DataGridViewTextBoxColumn
    Friend WithEvents Modelo As DataGridViewTextBoxColumn
    Friend WithEvents Ano As DataGridViewTextBoxColumn
    Friend WithEvents Color As DataGridViewTextBoxColumn
    Friend WithEvents Nombre As DataGridViewTextBoxColumn
    Friend WithEvents DescripDeServicio As DataGridViewTextBoxColumn
End Class
