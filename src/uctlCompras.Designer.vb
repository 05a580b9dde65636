<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uctlCompras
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uctlCompras))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.tlsOrdenesDeServicio = New System.Windows.Forms.ToolStrip
        Me.cmdProveedores = New System.Windows.Forms.ToolStripButton
        Me.cmdNuevaFactura = New System.Windows.Forms.ToolStripButton
        Me.cmdRegistrarAnticipo = New System.Windows.Forms.ToolStripButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel1.SuspendLayout()
        Me.tlsOrdenesDeServicio.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.tlsOrdenesDeServicio)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(994, 27)
        Me.Panel1.TabIndex = 7
        '
        'tlsOrdenesDeServicio
        '
        Me.tlsOrdenesDeServicio.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdProveedores, Me.cmdNuevaFactura, Me.cmdRegistrarAnticipo})
        Me.tlsOrdenesDeServicio.Location = New System.Drawing.Point(0, 0)
        Me.tlsOrdenesDeServicio.Name = "tlsOrdenesDeServicio"
        Me.tlsOrdenesDeServicio.Size = New System.Drawing.Size(994, 25)
        Me.tlsOrdenesDeServicio.TabIndex = 1
        Me.tlsOrdenesDeServicio.Text = "ToolStrip2"
        '
        'cmdProveedores
        '
        Me.cmdProveedores.Image = CType(resources.GetObject("cmdProveedores.Image"), System.Drawing.Image)
        Me.cmdProveedores.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdProveedores.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdProveedores.Name = "cmdProveedores"
        Me.cmdProveedores.Size = New System.Drawing.Size(133, 22)
        Me.cmdProveedores.Text = "Ordenes de Compra"
        '
        'cmdNuevaFactura
        '
        Me.cmdNuevaFactura.Image = CType(resources.GetObject("cmdNuevaFactura.Image"), System.Drawing.Image)
        Me.cmdNuevaFactura.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdNuevaFactura.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdNuevaFactura.Name = "cmdNuevaFactura"
        Me.cmdNuevaFactura.Size = New System.Drawing.Size(214, 22)
        Me.cmdNuevaFactura.Text = "Recepciones de Ordenes de Compra"
        '
        'cmdRegistrarAnticipo
        '
        Me.cmdRegistrarAnticipo.Image = CType(resources.GetObject("cmdRegistrarAnticipo.Image"), System.Drawing.Image)
        Me.cmdRegistrarAnticipo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdRegistrarAnticipo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdRegistrarAnticipo.Name = "cmdRegistrarAnticipo"
        Me.cmdRegistrarAnticipo.Size = New System.Drawing.Size(165, 22)
        Me.cmdRegistrarAnticipo.Text = "Devoluciones de Compras"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(994, 476)
        Me.Panel2.TabIndex = 8
        '
        'uctlCompras
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "uctlCompras"
        Me.Size = New System.Drawing.Size(994, 476)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tlsOrdenesDeServicio.ResumeLayout(False)
        Me.tlsOrdenesDeServicio.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tlsOrdenesDeServicio As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdProveedores As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdNuevaFactura As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdRegistrarAnticipo As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel

End Class
