<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVerCorreosProgramados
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVerCorreosProgramados))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdCerrar = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.tlsOrdenesDeServicio = New System.Windows.Forms.ToolStrip()
        Me.cmdVerCorreoSeleccionado = New System.Windows.Forms.ToolStripButton()
        Me.cmdEliminarCorreoSeleccionado = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdVerDatosDelCliente = New System.Windows.Forms.ToolStripButton()
        Me.cmdVerOrdenDeServicio = New System.Windows.Forms.ToolStripButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.tlsFiltroOrdenesDeServicio = New System.Windows.Forms.ToolStrip()
        Me.lblVerCorreosEnStatus = New System.Windows.Forms.ToolStripLabel()
        Me.cboStatusDeCorreos = New System.Windows.Forms.ToolStripComboBox()
        Me.cboFiltrarPor = New System.Windows.Forms.ToolStripComboBox()
        Me.cmdDeFecha = New System.Windows.Forms.ToolStripButton()
        Me.txtDeFecha = New System.Windows.Forms.ToolStripTextBox()
        Me.cmdAFecha = New System.Windows.Forms.ToolStripButton()
        Me.txtAFecha = New System.Windows.Forms.ToolStripTextBox()
        Me.lblBuscarPor = New System.Windows.Forms.ToolStripLabel()
        Me.cboConceptoDeFiltro = New System.Windows.Forms.ToolStripComboBox()
        Me.lblValorABuscar = New System.Windows.Forms.ToolStripLabel()
        Me.txtValorABuscar = New System.Windows.Forms.ToolStripTextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.dgvCorreosDeSeguimiento = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusDeEnvio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoDeCorreo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EnviarNDias = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescripDeReferencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OrdenDeServicio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescripcionDeSecuencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TituloDeCorreo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CuentaDeCorreo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AsuntoDeCorreo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CuerpoDeCorreo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.tlsOrdenesDeServicio.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tlsFiltroOrdenesDeServicio.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.dgvCorreosDeSeguimiento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmdCerrar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 509)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1108, 49)
        Me.Panel2.TabIndex = 14
        '
        'cmdCerrar
        '
        Me.cmdCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCerrar.Location = New System.Drawing.Point(997, 14)
        Me.cmdCerrar.Name = "cmdCerrar"
        Me.cmdCerrar.Size = New System.Drawing.Size(99, 26)
        Me.cmdCerrar.TabIndex = 29
        Me.cmdCerrar.Text = "Cerrar"
        Me.cmdCerrar.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.tlsOrdenesDeServicio)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1108, 29)
        Me.Panel4.TabIndex = 17
        '
        'tlsOrdenesDeServicio
        '
        Me.tlsOrdenesDeServicio.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdVerCorreoSeleccionado, Me.cmdEliminarCorreoSeleccionado, Me.ToolStripSeparator1, Me.cmdVerDatosDelCliente, Me.cmdVerOrdenDeServicio})
        Me.tlsOrdenesDeServicio.Location = New System.Drawing.Point(0, 0)
        Me.tlsOrdenesDeServicio.Name = "tlsOrdenesDeServicio"
        Me.tlsOrdenesDeServicio.Size = New System.Drawing.Size(1108, 25)
        Me.tlsOrdenesDeServicio.TabIndex = 0
        Me.tlsOrdenesDeServicio.Text = "ToolStrip2"
        '
        'cmdVerCorreoSeleccionado
        '
        Me.cmdVerCorreoSeleccionado.Image = CType(resources.GetObject("cmdVerCorreoSeleccionado.Image"), System.Drawing.Image)
        Me.cmdVerCorreoSeleccionado.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdVerCorreoSeleccionado.Name = "cmdVerCorreoSeleccionado"
        Me.cmdVerCorreoSeleccionado.Size = New System.Drawing.Size(155, 22)
        Me.cmdVerCorreoSeleccionado.Text = "&Ver Correo Seleccionado"
        '
        'cmdEliminarCorreoSeleccionado
        '
        Me.cmdEliminarCorreoSeleccionado.Image = CType(resources.GetObject("cmdEliminarCorreoSeleccionado.Image"), System.Drawing.Image)
        Me.cmdEliminarCorreoSeleccionado.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdEliminarCorreoSeleccionado.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdEliminarCorreoSeleccionado.Name = "cmdEliminarCorreoSeleccionado"
        Me.cmdEliminarCorreoSeleccionado.Size = New System.Drawing.Size(179, 22)
        Me.cmdEliminarCorreoSeleccionado.Text = "&Eliminar Correo Seleccionado"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'cmdVerDatosDelCliente
        '
        Me.cmdVerDatosDelCliente.Image = CType(resources.GetObject("cmdVerDatosDelCliente.Image"), System.Drawing.Image)
        Me.cmdVerDatosDelCliente.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdVerDatosDelCliente.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdVerDatosDelCliente.Name = "cmdVerDatosDelCliente"
        Me.cmdVerDatosDelCliente.Size = New System.Drawing.Size(132, 22)
        Me.cmdVerDatosDelCliente.Text = "Ver datos del &Cliente"
        '
        'cmdVerOrdenDeServicio
        '
        Me.cmdVerOrdenDeServicio.Enabled = False
        Me.cmdVerOrdenDeServicio.Image = CType(resources.GetObject("cmdVerOrdenDeServicio.Image"), System.Drawing.Image)
        Me.cmdVerOrdenDeServicio.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdVerOrdenDeServicio.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdVerOrdenDeServicio.Name = "cmdVerOrdenDeServicio"
        Me.cmdVerOrdenDeServicio.Size = New System.Drawing.Size(139, 22)
        Me.cmdVerOrdenDeServicio.Text = "Ver Orden de Servicio"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.tlsFiltroOrdenesDeServicio)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 29)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1108, 26)
        Me.Panel1.TabIndex = 18
        '
        'tlsFiltroOrdenesDeServicio
        '
        Me.tlsFiltroOrdenesDeServicio.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tlsFiltroOrdenesDeServicio.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblVerCorreosEnStatus, Me.cboStatusDeCorreos, Me.cboFiltrarPor, Me.cmdDeFecha, Me.txtDeFecha, Me.cmdAFecha, Me.txtAFecha, Me.lblBuscarPor, Me.cboConceptoDeFiltro, Me.lblValorABuscar, Me.txtValorABuscar})
        Me.tlsFiltroOrdenesDeServicio.Location = New System.Drawing.Point(0, 0)
        Me.tlsFiltroOrdenesDeServicio.Name = "tlsFiltroOrdenesDeServicio"
        Me.tlsFiltroOrdenesDeServicio.Size = New System.Drawing.Size(1108, 25)
        Me.tlsFiltroOrdenesDeServicio.TabIndex = 0
        Me.tlsFiltroOrdenesDeServicio.Text = "ToolStrip1"
        '
        'lblVerCorreosEnStatus
        '
        Me.lblVerCorreosEnStatus.Name = "lblVerCorreosEnStatus"
        Me.lblVerCorreosEnStatus.Size = New System.Drawing.Size(118, 22)
        Me.lblVerCorreosEnStatus.Text = "Ver Correos en &Status"
        '
        'cboStatusDeCorreos
        '
        Me.cboStatusDeCorreos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatusDeCorreos.Items.AddRange(New Object() {"Pendientes", "Enviados", "Todos"})
        Me.cboStatusDeCorreos.Name = "cboStatusDeCorreos"
        Me.cboStatusDeCorreos.Size = New System.Drawing.Size(85, 25)
        '
        'cboFiltrarPor
        '
        Me.cboFiltrarPor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFiltrarPor.Items.AddRange(New Object() {"Todos", "Filtrar"})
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
        Me.cboConceptoDeFiltro.Items.AddRange(New Object() {"", "Lote de Origen", "Clave de Cliente", "Nombre de Cliente", "Titulo de Correo", "Asunto", "Cuerpo de Correo"})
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
        Me.txtValorABuscar.MaxLength = 200
        Me.txtValorABuscar.Name = "txtValorABuscar"
        Me.txtValorABuscar.Size = New System.Drawing.Size(100, 25)
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.dgvCorreosDeSeguimiento)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 55)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1108, 454)
        Me.Panel3.TabIndex = 19
        '
        'dgvCorreosDeSeguimiento
        '
        Me.dgvCorreosDeSeguimiento.AllowUserToAddRows = False
        Me.dgvCorreosDeSeguimiento.AllowUserToDeleteRows = False
        Me.dgvCorreosDeSeguimiento.AllowUserToOrderColumns = True
        Me.dgvCorreosDeSeguimiento.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.dgvCorreosDeSeguimiento.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvCorreosDeSeguimiento.BackgroundColor = System.Drawing.Color.White
        Me.dgvCorreosDeSeguimiento.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvCorreosDeSeguimiento.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.InactiveCaption
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCorreosDeSeguimiento.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvCorreosDeSeguimiento.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCorreosDeSeguimiento.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn3, Me.StatusDeEnvio, Me.Cliente, Me.Nombre, Me.TipoDeCorreo, Me.EnviarNDias, Me.DescripDeReferencia, Me.OrdenDeServicio, Me.DescripcionDeSecuencia, Me.TituloDeCorreo, Me.CuentaDeCorreo, Me.AsuntoDeCorreo, Me.CuerpoDeCorreo})
        Me.dgvCorreosDeSeguimiento.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvCorreosDeSeguimiento.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvCorreosDeSeguimiento.GridColor = System.Drawing.Color.White
        Me.dgvCorreosDeSeguimiento.Location = New System.Drawing.Point(0, 0)
        Me.dgvCorreosDeSeguimiento.MultiSelect = False
        Me.dgvCorreosDeSeguimiento.Name = "dgvCorreosDeSeguimiento"
        Me.dgvCorreosDeSeguimiento.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCorreosDeSeguimiento.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvCorreosDeSeguimiento.RowHeadersVisible = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.dgvCorreosDeSeguimiento.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvCorreosDeSeguimiento.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvCorreosDeSeguimiento.ShowEditingIcon = False
        Me.dgvCorreosDeSeguimiento.Size = New System.Drawing.Size(1108, 454)
        Me.dgvCorreosDeSeguimiento.StandardTab = True
        Me.dgvCorreosDeSeguimiento.TabIndex = 0
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn1.HeaderText = "CorreoID"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 50
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 50
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Format = "d"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle6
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
        'Cliente
        '
        Me.Cliente.HeaderText = "Cliente"
        Me.Cliente.Name = "Cliente"
        Me.Cliente.ReadOnly = True
        '
        'Nombre
        '
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 250
        '
        'TipoDeCorreo
        '
        Me.TipoDeCorreo.HeaderText = "Tipo de Correo"
        Me.TipoDeCorreo.Name = "TipoDeCorreo"
        Me.TipoDeCorreo.ReadOnly = True
        Me.TipoDeCorreo.Width = 250
        '
        'EnviarNDias
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.EnviarNDias.DefaultCellStyle = DataGridViewCellStyle7
        Me.EnviarNDias.HeaderText = "Enviar (n) días"
        Me.EnviarNDias.Name = "EnviarNDias"
        Me.EnviarNDias.ReadOnly = True
        Me.EnviarNDias.Width = 80
        '
        'DescripDeReferencia
        '
        Me.DescripDeReferencia.HeaderText = "Descripción de Referencia"
        Me.DescripDeReferencia.Name = "DescripDeReferencia"
        Me.DescripDeReferencia.ReadOnly = True
        Me.DescripDeReferencia.Width = 250
        '
        'OrdenDeServicio
        '
        Me.OrdenDeServicio.HeaderText = "Lote de Origen"
        Me.OrdenDeServicio.Name = "OrdenDeServicio"
        Me.OrdenDeServicio.ReadOnly = True
        '
        'DescripcionDeSecuencia
        '
        Me.DescripcionDeSecuencia.HeaderText = "Descripción de Secuencia"
        Me.DescripcionDeSecuencia.Name = "DescripcionDeSecuencia"
        Me.DescripcionDeSecuencia.ReadOnly = True
        Me.DescripcionDeSecuencia.Width = 220
        '
        'TituloDeCorreo
        '
        Me.TituloDeCorreo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TituloDeCorreo.HeaderText = "Título de Correo"
        Me.TituloDeCorreo.Name = "TituloDeCorreo"
        Me.TituloDeCorreo.ReadOnly = True
        Me.TituloDeCorreo.Width = 300
        '
        'CuentaDeCorreo
        '
        Me.CuentaDeCorreo.HeaderText = "Cuenta de Correo"
        Me.CuentaDeCorreo.Name = "CuentaDeCorreo"
        Me.CuentaDeCorreo.ReadOnly = True
        Me.CuentaDeCorreo.Width = 200
        '
        'AsuntoDeCorreo
        '
        Me.AsuntoDeCorreo.HeaderText = "Asunto de Correo"
        Me.AsuntoDeCorreo.Name = "AsuntoDeCorreo"
        Me.AsuntoDeCorreo.ReadOnly = True
        Me.AsuntoDeCorreo.Width = 300
        '
        'CuerpoDeCorreo
        '
        Me.CuerpoDeCorreo.HeaderText = "Cuerpo de Correo"
        Me.CuerpoDeCorreo.Name = "CuerpoDeCorreo"
        Me.CuerpoDeCorreo.ReadOnly = True
        Me.CuerpoDeCorreo.Width = 300
        '
        'frmVerCorreosProgramados
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCerrar
        Me.ClientSize = New System.Drawing.Size(1108, 558)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmVerCorreosProgramados"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Correos programados para envio"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.tlsOrdenesDeServicio.ResumeLayout(False)
        Me.tlsOrdenesDeServicio.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tlsFiltroOrdenesDeServicio.ResumeLayout(False)
        Me.tlsFiltroOrdenesDeServicio.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        CType(Me.dgvCorreosDeSeguimiento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdCerrar As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tlsFiltroOrdenesDeServicio As System.Windows.Forms.ToolStrip
    Friend WithEvents lblVerCorreosEnStatus As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cboStatusDeCorreos As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents cboFiltrarPor As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents cmdDeFecha As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtDeFecha As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents cmdAFecha As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtAFecha As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents lblBuscarPor As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cboConceptoDeFiltro As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents lblValorABuscar As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtValorABuscar As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents tlsOrdenesDeServicio As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdVerCorreoSeleccionado As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdEliminarCorreoSeleccionado As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents dgvCorreosDeSeguimiento As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatusDeEnvio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoDeCorreo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EnviarNDias As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescripDeReferencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OrdenDeServicio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescripcionDeSecuencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TituloDeCorreo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CuentaDeCorreo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AsuntoDeCorreo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CuerpoDeCorreo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdVerDatosDelCliente As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdVerOrdenDeServicio As System.Windows.Forms.ToolStripButton
End Class
