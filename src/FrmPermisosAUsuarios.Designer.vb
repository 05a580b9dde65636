<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPermisosAUsuarios
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPermisosAUsuarios))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.dgvPermisos = New System.Windows.Forms.DataGridView()
        Me.ImagenID = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Modulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtNombreDeUsario = New System.Windows.Forms.Label()
        Me.lblNombre = New System.Windows.Forms.Label()
        Me.cmdPVUsuarioID = New System.Windows.Forms.Button()
        Me.txtUsuarioID = New System.Windows.Forms.TextBox()
        Me.lblUsuarioID = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.tlsToolBar = New System.Windows.Forms.ToolStrip()
        Me.cmdGuardar = New System.Windows.Forms.ToolStripButton()
        Me.cmdLimpiar = New System.Windows.Forms.ToolStripButton()
        Me.cmdCancelar = New System.Windows.Forms.ToolStripButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.cmdDeseleccionarTodo = New System.Windows.Forms.Button()
        Me.cmdSeleccionarTodo = New System.Windows.Forms.Button()
        Me.cmdCerrar = New System.Windows.Forms.Button()
        Me.Panel3.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.dgvPermisos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tlsToolBar.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel6)
        Me.Panel3.Controls.Add(Me.Panel2)
        Me.Panel3.Controls.Add(Me.Panel1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(686, 339)
        Me.Panel3.TabIndex = 64
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.dgvPermisos)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 84)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(686, 255)
        Me.Panel6.TabIndex = 66
        '
        'dgvPermisos
        '
        Me.dgvPermisos.AllowUserToAddRows = False
        Me.dgvPermisos.AllowUserToDeleteRows = False
        Me.dgvPermisos.AllowUserToOrderColumns = True
        Me.dgvPermisos.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.dgvPermisos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvPermisos.BackgroundColor = System.Drawing.Color.White
        Me.dgvPermisos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvPermisos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.InactiveCaption
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPermisos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvPermisos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPermisos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ImagenID, Me.Modulo, Me.Tipo, Me.Codigo, Me.Nombre})
        Me.dgvPermisos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvPermisos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvPermisos.GridColor = System.Drawing.Color.White
        Me.dgvPermisos.Location = New System.Drawing.Point(0, 0)
        Me.dgvPermisos.MultiSelect = False
        Me.dgvPermisos.Name = "dgvPermisos"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPermisos.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvPermisos.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.dgvPermisos.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvPermisos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvPermisos.ShowEditingIcon = False
        Me.dgvPermisos.Size = New System.Drawing.Size(686, 255)
        Me.dgvPermisos.StandardTab = True
        Me.dgvPermisos.TabIndex = 0
        '
        'ImagenID
        '
        Me.ImagenID.HeaderText = "Selec."
        Me.ImagenID.Name = "ImagenID"
        Me.ImagenID.ReadOnly = True
        Me.ImagenID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ImagenID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ImagenID.Width = 70
        '
        'Modulo
        '
        Me.Modulo.HeaderText = "Módulo"
        Me.Modulo.Name = "Modulo"
        Me.Modulo.ReadOnly = True
        Me.Modulo.Width = 175
        '
        'Tipo
        '
        Me.Tipo.HeaderText = "Tipo"
        Me.Tipo.Name = "Tipo"
        Me.Tipo.ReadOnly = True
        '
        'Codigo
        '
        Me.Codigo.HeaderText = "Codigo"
        Me.Codigo.Name = "Codigo"
        Me.Codigo.Visible = False
        '
        'Nombre
        '
        Me.Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.txtNombreDeUsario)
        Me.Panel2.Controls.Add(Me.lblNombre)
        Me.Panel2.Controls.Add(Me.cmdPVUsuarioID)
        Me.Panel2.Controls.Add(Me.txtUsuarioID)
        Me.Panel2.Controls.Add(Me.lblUsuarioID)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 27)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(686, 57)
        Me.Panel2.TabIndex = 0
        '
        'txtNombreDeUsario
        '
        Me.txtNombreDeUsario.BackColor = System.Drawing.Color.White
        Me.txtNombreDeUsario.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombreDeUsario.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.txtNombreDeUsario.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.txtNombreDeUsario.Location = New System.Drawing.Point(276, 17)
        Me.txtNombreDeUsario.Name = "txtNombreDeUsario"
        Me.txtNombreDeUsario.Size = New System.Drawing.Size(396, 21)
        Me.txtNombreDeUsario.TabIndex = 4
        Me.txtNombreDeUsario.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNombre
        '
        Me.lblNombre.AutoSize = True
        Me.lblNombre.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombre.Location = New System.Drawing.Point(210, 22)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(51, 15)
        Me.lblNombre.TabIndex = 3
        Me.lblNombre.Text = "Nombre"
        '
        'cmdPVUsuarioID
        '
        Me.cmdPVUsuarioID.Image = CType(resources.GetObject("cmdPVUsuarioID.Image"), System.Drawing.Image)
        Me.cmdPVUsuarioID.Location = New System.Drawing.Point(175, 15)
        Me.cmdPVUsuarioID.Name = "cmdPVUsuarioID"
        Me.cmdPVUsuarioID.Size = New System.Drawing.Size(22, 22)
        Me.cmdPVUsuarioID.TabIndex = 2
        Me.cmdPVUsuarioID.UseVisualStyleBackColor = True
        '
        'txtUsuarioID
        '
        Me.txtUsuarioID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUsuarioID.Location = New System.Drawing.Point(81, 16)
        Me.txtUsuarioID.MaxLength = 10
        Me.txtUsuarioID.Name = "txtUsuarioID"
        Me.txtUsuarioID.Size = New System.Drawing.Size(88, 20)
        Me.txtUsuarioID.TabIndex = 1
        '
        'lblUsuarioID
        '
        Me.lblUsuarioID.AutoSize = True
        Me.lblUsuarioID.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUsuarioID.Location = New System.Drawing.Point(15, 22)
        Me.lblUsuarioID.Name = "lblUsuarioID"
        Me.lblUsuarioID.Size = New System.Drawing.Size(47, 15)
        Me.lblUsuarioID.TabIndex = 0
        Me.lblUsuarioID.Text = "Usuario"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.tlsToolBar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(686, 27)
        Me.Panel1.TabIndex = 64
        '
        'tlsToolBar
        '
        Me.tlsToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdGuardar, Me.cmdLimpiar, Me.cmdCancelar})
        Me.tlsToolBar.Location = New System.Drawing.Point(0, 0)
        Me.tlsToolBar.Name = "tlsToolBar"
        Me.tlsToolBar.Size = New System.Drawing.Size(686, 25)
        Me.tlsToolBar.TabIndex = 0
        Me.tlsToolBar.Text = "ToolStrip1"
        '
        'cmdGuardar
        '
        Me.cmdGuardar.Image = CType(resources.GetObject("cmdGuardar.Image"), System.Drawing.Image)
        Me.cmdGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdGuardar.Name = "cmdGuardar"
        Me.cmdGuardar.Size = New System.Drawing.Size(69, 22)
        Me.cmdGuardar.Text = "&Guardar"
        '
        'cmdLimpiar
        '
        Me.cmdLimpiar.Image = CType(resources.GetObject("cmdLimpiar.Image"), System.Drawing.Image)
        Me.cmdLimpiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdLimpiar.Name = "cmdLimpiar"
        Me.cmdLimpiar.Size = New System.Drawing.Size(67, 22)
        Me.cmdLimpiar.Text = "&Limpiar"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Image = CType(resources.GetObject("cmdCancelar.Image"), System.Drawing.Image)
        Me.cmdCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(73, 22)
        Me.cmdCancelar.Text = "&Cancelar"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.cmdDeseleccionarTodo)
        Me.Panel4.Controls.Add(Me.cmdSeleccionarTodo)
        Me.Panel4.Controls.Add(Me.cmdCerrar)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 339)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(686, 52)
        Me.Panel4.TabIndex = 0
        '
        'cmdDeseleccionarTodo
        '
        Me.cmdDeseleccionarTodo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDeseleccionarTodo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeseleccionarTodo.Location = New System.Drawing.Point(128, 12)
        Me.cmdDeseleccionarTodo.Name = "cmdDeseleccionarTodo"
        Me.cmdDeseleccionarTodo.Size = New System.Drawing.Size(133, 27)
        Me.cmdDeseleccionarTodo.TabIndex = 1
        Me.cmdDeseleccionarTodo.Text = "Deseleccionar Todos"
        Me.cmdDeseleccionarTodo.UseVisualStyleBackColor = True
        '
        'cmdSeleccionarTodo
        '
        Me.cmdSeleccionarTodo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSeleccionarTodo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSeleccionarTodo.Location = New System.Drawing.Point(12, 12)
        Me.cmdSeleccionarTodo.Name = "cmdSeleccionarTodo"
        Me.cmdSeleccionarTodo.Size = New System.Drawing.Size(110, 27)
        Me.cmdSeleccionarTodo.TabIndex = 0
        Me.cmdSeleccionarTodo.Text = "Seleccionar Todos"
        Me.cmdSeleccionarTodo.UseVisualStyleBackColor = True
        '
        'cmdCerrar
        '
        Me.cmdCerrar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCerrar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCerrar.Location = New System.Drawing.Point(603, 12)
        Me.cmdCerrar.Name = "cmdCerrar"
        Me.cmdCerrar.Size = New System.Drawing.Size(69, 27)
        Me.cmdCerrar.TabIndex = 2
        Me.cmdCerrar.Text = "Cerrar"
        Me.cmdCerrar.UseVisualStyleBackColor = True
        '
        'frmPermisosAUsuarios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCerrar
        Me.ClientSize = New System.Drawing.Size(686, 391)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPermisosAUsuarios"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Permisos a Usuarios"
        Me.Panel3.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        CType(Me.dgvPermisos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tlsToolBar.ResumeLayout(False)
        Me.tlsToolBar.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents cmdDeseleccionarTodo As Button
    Friend WithEvents cmdSeleccionarTodo As Button
    Friend WithEvents cmdCerrar As Button
    Friend WithEvents Panel2 As Panel
    Friend WithEvents lblNombre As Label
    Friend WithEvents cmdPVUsuarioID As Button
    Friend WithEvents txtUsuarioID As TextBox
    Friend WithEvents lblUsuarioID As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents dgvPermisos As DataGridView
    Friend WithEvents ImagenID As DataGridViewCheckBoxColumn
    Friend WithEvents Modulo As DataGridViewTextBoxColumn
    Friend WithEvents Tipo As DataGridViewTextBoxColumn
    Friend WithEvents Codigo As DataGridViewTextBoxColumn
    Friend WithEvents Nombre As DataGridViewTextBoxColumn
    Friend WithEvents tlsToolBar As ToolStrip
    Friend WithEvents cmdCancelar As ToolStripButton
    Friend WithEvents cmdGuardar As ToolStripButton
    Friend WithEvents cmdLimpiar As ToolStripButton
    Friend WithEvents txtNombreDeUsario As Label
End Class
