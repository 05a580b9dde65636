<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAlmacenes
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAlmacenes))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.tlsToolBar = New System.Windows.Forms.ToolStrip()
        Me.cmdNuevo = New System.Windows.Forms.ToolStripButton()
        Me.cmdCancelar = New System.Windows.Forms.ToolStripButton()
        Me.cmdGuardar = New System.Windows.Forms.ToolStripButton()
        Me.cmdBorrar = New System.Windows.Forms.ToolStripButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.lblAlmacen = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.cmdPVAlmacenes = New System.Windows.Forms.Button()
        Me.txtAlmacenID = New System.Windows.Forms.TextBox()
        Me.lblAlmacenID = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.cmdCerrar = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.dgvLocalizaciones = New System.Windows.Forms.DataGridView()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.cmdAgregarLoc = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdEditarRecurso = New System.Windows.Forms.ToolStripButton()
        Me.cmdBorrarRecurso = New System.Windows.Forms.ToolStripButton()
        Me.CveLoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1.SuspendLayout()
        Me.tlsToolBar.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.dgvLocalizaciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.tlsToolBar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(567, 31)
        Me.Panel1.TabIndex = 0
        '
        'tlsToolBar
        '
        Me.tlsToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdNuevo, Me.cmdCancelar, Me.cmdGuardar, Me.cmdBorrar})
        Me.tlsToolBar.Location = New System.Drawing.Point(0, 0)
        Me.tlsToolBar.Name = "tlsToolBar"
        Me.tlsToolBar.Size = New System.Drawing.Size(567, 25)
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
        Me.Panel2.Controls.Add(Me.txtNombre)
        Me.Panel2.Controls.Add(Me.lblAlmacen)
        Me.Panel2.Controls.Add(Me.lblStatus)
        Me.Panel2.Controls.Add(Me.cboStatus)
        Me.Panel2.Controls.Add(Me.cmdPVAlmacenes)
        Me.Panel2.Controls.Add(Me.txtAlmacenID)
        Me.Panel2.Controls.Add(Me.lblAlmacenID)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 31)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(567, 96)
        Me.Panel2.TabIndex = 0
        '
        'txtNombre
        '
        Me.txtNombre.Location = New System.Drawing.Point(137, 52)
        Me.txtNombre.MaxLength = 100
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(415, 23)
        Me.txtNombre.TabIndex = 6
        '
        'lblAlmacen
        '
        Me.lblAlmacen.AutoSize = True
        Me.lblAlmacen.Location = New System.Drawing.Point(12, 60)
        Me.lblAlmacen.Name = "lblAlmacen"
        Me.lblAlmacen.Size = New System.Drawing.Size(104, 15)
        Me.lblAlmacen.TabIndex = 5
        Me.lblAlmacen.Text = "Nombre Almacen:"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(390, 30)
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
        Me.cboStatus.Location = New System.Drawing.Point(435, 22)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(117, 23)
        Me.cboStatus.TabIndex = 4
        '
        'cmdPVAlmacenes
        '
        Me.cmdPVAlmacenes.Image = CType(resources.GetObject("cmdPVAlmacenes.Image"), System.Drawing.Image)
        Me.cmdPVAlmacenes.Location = New System.Drawing.Point(242, 22)
        Me.cmdPVAlmacenes.Name = "cmdPVAlmacenes"
        Me.cmdPVAlmacenes.Size = New System.Drawing.Size(24, 25)
        Me.cmdPVAlmacenes.TabIndex = 2
        Me.cmdPVAlmacenes.UseVisualStyleBackColor = True
        '
        'txtAlmacenID
        '
        Me.txtAlmacenID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAlmacenID.Location = New System.Drawing.Point(138, 23)
        Me.txtAlmacenID.MaxLength = 10
        Me.txtAlmacenID.Name = "txtAlmacenID"
        Me.txtAlmacenID.Size = New System.Drawing.Size(100, 23)
        Me.txtAlmacenID.TabIndex = 1
        '
        'lblAlmacenID
        '
        Me.lblAlmacenID.AutoSize = True
        Me.lblAlmacenID.Location = New System.Drawing.Point(12, 30)
        Me.lblAlmacenID.Name = "lblAlmacenID"
        Me.lblAlmacenID.Size = New System.Drawing.Size(105, 15)
        Me.lblAlmacenID.TabIndex = 0
        Me.lblAlmacenID.Text = "Cla&ve de Almacen:"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.cmdCerrar)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 393)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(567, 47)
        Me.Panel3.TabIndex = 2
        '
        'cmdCerrar
        '
        Me.cmdCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCerrar.Location = New System.Drawing.Point(485, 11)
        Me.cmdCerrar.Name = "cmdCerrar"
        Me.cmdCerrar.Size = New System.Drawing.Size(71, 26)
        Me.cmdCerrar.TabIndex = 0
        Me.cmdCerrar.Text = "Cerrar"
        Me.cmdCerrar.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.dgvLocalizaciones)
        Me.Panel4.Controls.Add(Me.ToolStrip2)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 127)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(567, 266)
        Me.Panel4.TabIndex = 3
        '
        'dgvLocalizaciones
        '
        Me.dgvLocalizaciones.AllowUserToAddRows = False
        Me.dgvLocalizaciones.AllowUserToDeleteRows = False
        Me.dgvLocalizaciones.AllowUserToOrderColumns = True
        Me.dgvLocalizaciones.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.dgvLocalizaciones.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvLocalizaciones.BackgroundColor = System.Drawing.Color.White
        Me.dgvLocalizaciones.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvLocalizaciones.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvLocalizaciones.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CveLoc, Me.Nombre})
        Me.dgvLocalizaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvLocalizaciones.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvLocalizaciones.GridColor = System.Drawing.Color.White
        Me.dgvLocalizaciones.Location = New System.Drawing.Point(0, 25)
        Me.dgvLocalizaciones.MultiSelect = False
        Me.dgvLocalizaciones.Name = "dgvLocalizaciones"
        Me.dgvLocalizaciones.ReadOnly = True
        Me.dgvLocalizaciones.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.dgvLocalizaciones.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvLocalizaciones.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvLocalizaciones.ShowEditingIcon = False
        Me.dgvLocalizaciones.Size = New System.Drawing.Size(567, 241)
        Me.dgvLocalizaciones.StandardTab = True
        Me.dgvLocalizaciones.TabIndex = 1
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdAgregarLoc, Me.ToolStripSeparator3, Me.cmdEditarRecurso, Me.cmdBorrarRecurso})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(567, 25)
        Me.ToolStrip2.TabIndex = 0
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'cmdAgregarLoc
        '
        Me.cmdAgregarLoc.Image = CType(resources.GetObject("cmdAgregarLoc.Image"), System.Drawing.Image)
        Me.cmdAgregarLoc.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAgregarLoc.Name = "cmdAgregarLoc"
        Me.cmdAgregarLoc.Size = New System.Drawing.Size(137, 22)
        Me.cmdAgregarLoc.Text = "Agregar &Localizacion"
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
        Me.cmdBorrarRecurso.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdBorrarRecurso.Name = "cmdBorrarRecurso"
        Me.cmdBorrarRecurso.Size = New System.Drawing.Size(59, 22)
        Me.cmdBorrarRecurso.Text = "Borrar"
        '
        'CveLoc
        '
        Me.CveLoc.HeaderText = "Clave de Loc."
        Me.CveLoc.Name = "CveLoc"
        Me.CveLoc.ReadOnly = True
        '
        'Nombre
        '
        Me.Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        '
        'frmAlmacenes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCerrar
        Me.ClientSize = New System.Drawing.Size(567, 440)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAlmacenes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Almacenes"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tlsToolBar.ResumeLayout(False)
        Me.tlsToolBar.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.dgvLocalizaciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tlsToolBar As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdBorrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents lblAlmacen As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents cmdPVAlmacenes As System.Windows.Forms.Button
    Friend WithEvents txtAlmacenID As System.Windows.Forms.TextBox
    Friend WithEvents lblAlmacenID As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents cmdCerrar As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents dgvLocalizaciones As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdAgregarLoc As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdEditarRecurso As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdBorrarRecurso As System.Windows.Forms.ToolStripButton
    Friend WithEvents CveLoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
