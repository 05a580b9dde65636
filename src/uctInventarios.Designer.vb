<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uctInventarios
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uctInventarios))
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.tlsOrdenesDeServicio = New System.Windows.Forms.ToolStrip()
        Me.cmdArticulos = New System.Windows.Forms.ToolStripButton()
        Me.cmdCategoriasDeArticulos = New System.Windows.Forms.ToolStripButton()
        Me.cmdUnidadesDeMedida = New System.Windows.Forms.ToolStripButton()
        Me.cmdAlmacenesDeArticulos = New System.Windows.Forms.ToolStripButton()
        Me.cmdEntradas = New System.Windows.Forms.ToolStripButton()
        Me.cmdSalidas = New System.Windows.Forms.ToolStripButton()
        Me.cmdTransferencias = New System.Windows.Forms.ToolStripButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlsOrdenesDeServicio.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView1.GridColor = System.Drawing.Color.White
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView1.RowHeadersVisible = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.ShowEditingIcon = False
        Me.DataGridView1.Size = New System.Drawing.Size(939, 522)
        Me.DataGridView1.StandardTab = True
        Me.DataGridView1.TabIndex = 14
        '
        'tlsOrdenesDeServicio
        '
        Me.tlsOrdenesDeServicio.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdArticulos, Me.cmdCategoriasDeArticulos, Me.cmdUnidadesDeMedida, Me.cmdAlmacenesDeArticulos, Me.cmdEntradas, Me.cmdSalidas, Me.cmdTransferencias})
        Me.tlsOrdenesDeServicio.Location = New System.Drawing.Point(0, 0)
        Me.tlsOrdenesDeServicio.Name = "tlsOrdenesDeServicio"
        Me.tlsOrdenesDeServicio.Size = New System.Drawing.Size(939, 25)
        Me.tlsOrdenesDeServicio.TabIndex = 1
        Me.tlsOrdenesDeServicio.Text = "ToolStrip2"
        '
        'cmdArticulos
        '
        Me.cmdArticulos.Image = CType(resources.GetObject("cmdArticulos.Image"), System.Drawing.Image)
        Me.cmdArticulos.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdArticulos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdArticulos.Name = "cmdArticulos"
        Me.cmdArticulos.Size = New System.Drawing.Size(74, 22)
        Me.cmdArticulos.Text = "Artículos"
        '
        'cmdCategoriasDeArticulos
        '
        Me.cmdCategoriasDeArticulos.Image = CType(resources.GetObject("cmdCategoriasDeArticulos.Image"), System.Drawing.Image)
        Me.cmdCategoriasDeArticulos.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdCategoriasDeArticulos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCategoriasDeArticulos.Name = "cmdCategoriasDeArticulos"
        Me.cmdCategoriasDeArticulos.Size = New System.Drawing.Size(149, 22)
        Me.cmdCategoriasDeArticulos.Text = "Categorias de Artículos"
        '
        'cmdUnidadesDeMedida
        '
        Me.cmdUnidadesDeMedida.Image = CType(resources.GetObject("cmdUnidadesDeMedida.Image"), System.Drawing.Image)
        Me.cmdUnidadesDeMedida.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdUnidadesDeMedida.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdUnidadesDeMedida.Name = "cmdUnidadesDeMedida"
        Me.cmdUnidadesDeMedida.Size = New System.Drawing.Size(135, 22)
        Me.cmdUnidadesDeMedida.Text = "Unidades de Medida"
        '
        'cmdAlmacenesDeArticulos
        '
        Me.cmdAlmacenesDeArticulos.Image = CType(resources.GetObject("cmdAlmacenesDeArticulos.Image"), System.Drawing.Image)
        Me.cmdAlmacenesDeArticulos.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdAlmacenesDeArticulos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAlmacenesDeArticulos.Name = "cmdAlmacenesDeArticulos"
        Me.cmdAlmacenesDeArticulos.Size = New System.Drawing.Size(166, 22)
        Me.cmdAlmacenesDeArticulos.Text = "Almacenes/Localizaciones"
        '
        'cmdEntradas
        '
        Me.cmdEntradas.Image = CType(resources.GetObject("cmdEntradas.Image"), System.Drawing.Image)
        Me.cmdEntradas.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdEntradas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdEntradas.Name = "cmdEntradas"
        Me.cmdEntradas.Size = New System.Drawing.Size(72, 22)
        Me.cmdEntradas.Text = "Entradas"
        '
        'cmdSalidas
        '
        Me.cmdSalidas.Image = CType(resources.GetObject("cmdSalidas.Image"), System.Drawing.Image)
        Me.cmdSalidas.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdSalidas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSalidas.Name = "cmdSalidas"
        Me.cmdSalidas.Size = New System.Drawing.Size(63, 22)
        Me.cmdSalidas.Text = "Salidas"
        '
        'cmdTransferencias
        '
        Me.cmdTransferencias.Image = CType(resources.GetObject("cmdTransferencias.Image"), System.Drawing.Image)
        Me.cmdTransferencias.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdTransferencias.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdTransferencias.Name = "cmdTransferencias"
        Me.cmdTransferencias.Size = New System.Drawing.Size(103, 22)
        Me.cmdTransferencias.Text = "Transferencias"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.DataGridView1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 27)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(939, 522)
        Me.Panel2.TabIndex = 3
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.tlsOrdenesDeServicio)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(939, 27)
        Me.Panel1.TabIndex = 2
        '
        'uctInventarios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "uctInventarios"
        Me.Size = New System.Drawing.Size(939, 549)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlsOrdenesDeServicio.ResumeLayout(False)
        Me.tlsOrdenesDeServicio.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents tlsOrdenesDeServicio As System.Windows.Forms.ToolStrip
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdArticulos As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdCategoriasDeArticulos As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdAlmacenesDeArticulos As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdEntradas As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdSalidas As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdTransferencias As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdUnidadesDeMedida As System.Windows.Forms.ToolStripButton

End Class
