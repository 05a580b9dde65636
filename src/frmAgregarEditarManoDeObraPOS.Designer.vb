<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAgregarEditarManoDeObraPOS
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAgregarEditarManoDeObraPOS))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.txtDescripcion = New System.Windows.Forms.Label()
        Me.lblDescripcion = New System.Windows.Forms.Label()
        Me.txtManoDeObraID = New System.Windows.Forms.TextBox()
        Me.lblClaveDeManoDeObra = New System.Windows.Forms.Label()
        Me.numCantidad = New System.Windows.Forms.NumericUpDown()
        Me.lblCantidad = New System.Windows.Forms.Label()
        Me.cmdClaveManoDeObraPV = New System.Windows.Forms.Button()
        Me.lblCostoUnitario = New System.Windows.Forms.Label()
        Me.numCostoUnitario = New System.Windows.Forms.NumericUpDown()
        Me.lblImporte = New System.Windows.Forms.Label()
        Me.numImporte = New System.Windows.Forms.NumericUpDown()
        Me.Panel2.SuspendLayout()
        CType(Me.numCantidad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCostoUnitario, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numImporte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmdAceptar)
        Me.Panel2.Controls.Add(Me.cmdCancelar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 121)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(503, 45)
        Me.Panel2.TabIndex = 11
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAceptar.Location = New System.Drawing.Point(301, 6)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(89, 28)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(396, 6)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(93, 28)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'txtDescripcion
        '
        Me.txtDescripcion.BackColor = System.Drawing.Color.White
        Me.txtDescripcion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescripcion.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.txtDescripcion.Location = New System.Drawing.Point(162, 40)
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(331, 20)
        Me.txtDescripcion.TabIndex = 4
        Me.txtDescripcion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDescripcion
        '
        Me.lblDescripcion.AutoSize = True
        Me.lblDescripcion.Location = New System.Drawing.Point(16, 49)
        Me.lblDescripcion.Name = "lblDescripcion"
        Me.lblDescripcion.Size = New System.Drawing.Size(69, 15)
        Me.lblDescripcion.TabIndex = 3
        Me.lblDescripcion.Text = "Descripción"
        '
        'txtManoDeObraID
        '
        Me.txtManoDeObraID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtManoDeObraID.Location = New System.Drawing.Point(162, 13)
        Me.txtManoDeObraID.MaxLength = 10
        Me.txtManoDeObraID.Name = "txtManoDeObraID"
        Me.txtManoDeObraID.Size = New System.Drawing.Size(110, 23)
        Me.txtManoDeObraID.TabIndex = 1
        '
        'lblClaveDeManoDeObra
        '
        Me.lblClaveDeManoDeObra.AutoSize = True
        Me.lblClaveDeManoDeObra.Location = New System.Drawing.Point(15, 22)
        Me.lblClaveDeManoDeObra.Name = "lblClaveDeManoDeObra"
        Me.lblClaveDeManoDeObra.Size = New System.Drawing.Size(131, 15)
        Me.lblClaveDeManoDeObra.TabIndex = 0
        Me.lblClaveDeManoDeObra.Text = "Clave de Mano de Obra"
        '
        'numCantidad
        '
        Me.numCantidad.DecimalPlaces = 2
        Me.numCantidad.Location = New System.Drawing.Point(162, 64)
        Me.numCantidad.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numCantidad.Name = "numCantidad"
        Me.numCantidad.Size = New System.Drawing.Size(110, 23)
        Me.numCantidad.TabIndex = 6
        Me.numCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCantidad.ThousandsSeparator = True
        '
        'lblCantidad
        '
        Me.lblCantidad.AutoSize = True
        Me.lblCantidad.Location = New System.Drawing.Point(16, 72)
        Me.lblCantidad.Name = "lblCantidad"
        Me.lblCantidad.Size = New System.Drawing.Size(55, 15)
        Me.lblCantidad.TabIndex = 5
        Me.lblCantidad.Text = "Cantidad"
        '
        'cmdClaveManoDeObraPV
        '
        Me.cmdClaveManoDeObraPV.Image = CType(resources.GetObject("cmdClaveManoDeObraPV.Image"), System.Drawing.Image)
        Me.cmdClaveManoDeObraPV.Location = New System.Drawing.Point(280, 10)
        Me.cmdClaveManoDeObraPV.Name = "cmdClaveManoDeObraPV"
        Me.cmdClaveManoDeObraPV.Size = New System.Drawing.Size(27, 27)
        Me.cmdClaveManoDeObraPV.TabIndex = 2
        Me.cmdClaveManoDeObraPV.UseVisualStyleBackColor = True
        '
        'lblCostoUnitario
        '
        Me.lblCostoUnitario.AutoSize = True
        Me.lblCostoUnitario.Location = New System.Drawing.Point(278, 72)
        Me.lblCostoUnitario.Name = "lblCostoUnitario"
        Me.lblCostoUnitario.Size = New System.Drawing.Size(83, 15)
        Me.lblCostoUnitario.TabIndex = 7
        Me.lblCostoUnitario.Text = "Costo Unitario"
        '
        'numCostoUnitario
        '
        Me.numCostoUnitario.DecimalPlaces = 2
        Me.numCostoUnitario.Location = New System.Drawing.Point(383, 64)
        Me.numCostoUnitario.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numCostoUnitario.Name = "numCostoUnitario"
        Me.numCostoUnitario.Size = New System.Drawing.Size(110, 23)
        Me.numCostoUnitario.TabIndex = 8
        Me.numCostoUnitario.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCostoUnitario.ThousandsSeparator = True
        '
        'lblImporte
        '
        Me.lblImporte.AutoSize = True
        Me.lblImporte.Location = New System.Drawing.Point(278, 98)
        Me.lblImporte.Name = "lblImporte"
        Me.lblImporte.Size = New System.Drawing.Size(49, 15)
        Me.lblImporte.TabIndex = 9
        Me.lblImporte.Text = "Importe"
        '
        'numImporte
        '
        Me.numImporte.DecimalPlaces = 2
        Me.numImporte.Enabled = False
        Me.numImporte.Location = New System.Drawing.Point(383, 90)
        Me.numImporte.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numImporte.Name = "numImporte"
        Me.numImporte.Size = New System.Drawing.Size(110, 23)
        Me.numImporte.TabIndex = 10
        Me.numImporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numImporte.ThousandsSeparator = True
        '
        'frmAgregarEditarManoDeObraPOS
        '
        Me.AcceptButton = Me.cmdAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(503, 166)
        Me.Controls.Add(Me.lblImporte)
        Me.Controls.Add(Me.numImporte)
        Me.Controls.Add(Me.lblCostoUnitario)
        Me.Controls.Add(Me.numCostoUnitario)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.cmdClaveManoDeObraPV)
        Me.Controls.Add(Me.lblDescripcion)
        Me.Controls.Add(Me.txtManoDeObraID)
        Me.Controls.Add(Me.lblClaveDeManoDeObra)
        Me.Controls.Add(Me.lblCantidad)
        Me.Controls.Add(Me.numCantidad)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAgregarEditarManoDeObraPOS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mano de Obra"
        Me.Panel2.ResumeLayout(False)
        CType(Me.numCantidad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCostoUnitario, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numImporte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel2 As Panel
    Friend WithEvents cmdAceptar As Button
    Friend WithEvents cmdCancelar As Button
    Friend WithEvents txtDescripcion As Label
    Friend WithEvents lblDescripcion As Label
    Friend WithEvents txtManoDeObraID As TextBox
    Friend WithEvents lblClaveDeManoDeObra As Label
    Friend WithEvents numCantidad As NumericUpDown
    Friend WithEvents lblCantidad As Label
    Friend WithEvents cmdClaveManoDeObraPV As Button
    Friend WithEvents lblCostoUnitario As Label
    Friend WithEvents numCostoUnitario As NumericUpDown
    Friend WithEvents lblImporte As Label
    Friend WithEvents numImporte As NumericUpDown
End Class
