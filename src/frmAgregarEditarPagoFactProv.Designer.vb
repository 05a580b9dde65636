<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAgregarEditarPagoFactProv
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAgregarEditarPagoFactProv))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdNoDeFacturaPV = New System.Windows.Forms.Button()
        Me.lblImporteAAplicar = New System.Windows.Forms.Label()
        Me.numImporteAAplicar = New System.Windows.Forms.NumericUpDown()
        Me.lblFechaDeFactura = New System.Windows.Forms.Label()
        Me.dtpFechaDeFactura = New System.Windows.Forms.DateTimePicker()
        Me.lblSaldoDeFactura = New System.Windows.Forms.Label()
        Me.numSaldoDeFactura = New System.Windows.Forms.NumericUpDown()
        Me.lblImporteDeFactura = New System.Windows.Forms.Label()
        Me.numImpDeFactura = New System.Windows.Forms.NumericUpDown()
        Me.lblNoDeFactura = New System.Windows.Forms.Label()
        Me.txtNoDeFactura = New System.Windows.Forms.TextBox()
        Me.lblReferencia = New System.Windows.Forms.Label()
        Me.txtReferencia = New System.Windows.Forms.TextBox()
        Me.Panel2.SuspendLayout()
        CType(Me.numImporteAAplicar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSaldoDeFactura, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numImpDeFactura, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmdAceptar)
        Me.Panel2.Controls.Add(Me.cmdCancelar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 94)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(757, 54)
        Me.Panel2.TabIndex = 14
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAceptar.Location = New System.Drawing.Point(554, 12)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(89, 31)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(650, 12)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(93, 31)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdNoDeFacturaPV
        '
        Me.cmdNoDeFacturaPV.Image = CType(resources.GetObject("cmdNoDeFacturaPV.Image"), System.Drawing.Image)
        Me.cmdNoDeFacturaPV.Location = New System.Drawing.Point(262, 13)
        Me.cmdNoDeFacturaPV.Name = "cmdNoDeFacturaPV"
        Me.cmdNoDeFacturaPV.Size = New System.Drawing.Size(26, 25)
        Me.cmdNoDeFacturaPV.TabIndex = 17
        Me.cmdNoDeFacturaPV.TabStop = False
        Me.cmdNoDeFacturaPV.UseVisualStyleBackColor = True
        '
        'lblImporteAAplicar
        '
        Me.lblImporteAAplicar.AutoSize = True
        Me.lblImporteAAplicar.Location = New System.Drawing.Point(519, 54)
        Me.lblImporteAAplicar.Name = "lblImporteAAplicar"
        Me.lblImporteAAplicar.Size = New System.Drawing.Size(98, 15)
        Me.lblImporteAAplicar.TabIndex = 26
        Me.lblImporteAAplicar.Text = "Importe a Aplicar"
        '
        'numImporteAAplicar
        '
        Me.numImporteAAplicar.DecimalPlaces = 2
        Me.numImporteAAplicar.Location = New System.Drawing.Point(632, 46)
        Me.numImporteAAplicar.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numImporteAAplicar.Name = "numImporteAAplicar"
        Me.numImporteAAplicar.Size = New System.Drawing.Size(111, 23)
        Me.numImporteAAplicar.TabIndex = 27
        Me.numImporteAAplicar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numImporteAAplicar.ThousandsSeparator = True
        '
        'lblFechaDeFactura
        '
        Me.lblFechaDeFactura.AutoSize = True
        Me.lblFechaDeFactura.Location = New System.Drawing.Point(519, 20)
        Me.lblFechaDeFactura.Name = "lblFechaDeFactura"
        Me.lblFechaDeFactura.Size = New System.Drawing.Size(96, 15)
        Me.lblFechaDeFactura.TabIndex = 20
        Me.lblFechaDeFactura.Text = "Fecha de Factura"
        '
        'dtpFechaDeFactura
        '
        Me.dtpFechaDeFactura.Enabled = False
        Me.dtpFechaDeFactura.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaDeFactura.Location = New System.Drawing.Point(633, 13)
        Me.dtpFechaDeFactura.Name = "dtpFechaDeFactura"
        Me.dtpFechaDeFactura.Size = New System.Drawing.Size(110, 23)
        Me.dtpFechaDeFactura.TabIndex = 21
        '
        'lblSaldoDeFactura
        '
        Me.lblSaldoDeFactura.AutoSize = True
        Me.lblSaldoDeFactura.Location = New System.Drawing.Point(309, 52)
        Me.lblSaldoDeFactura.Name = "lblSaldoDeFactura"
        Me.lblSaldoDeFactura.Size = New System.Drawing.Size(36, 15)
        Me.lblSaldoDeFactura.TabIndex = 24
        Me.lblSaldoDeFactura.Text = "Saldo"
        '
        'numSaldoDeFactura
        '
        Me.numSaldoDeFactura.DecimalPlaces = 2
        Me.numSaldoDeFactura.Enabled = False
        Me.numSaldoDeFactura.Location = New System.Drawing.Point(385, 44)
        Me.numSaldoDeFactura.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numSaldoDeFactura.Name = "numSaldoDeFactura"
        Me.numSaldoDeFactura.Size = New System.Drawing.Size(111, 23)
        Me.numSaldoDeFactura.TabIndex = 25
        Me.numSaldoDeFactura.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numSaldoDeFactura.ThousandsSeparator = True
        '
        'lblImporteDeFactura
        '
        Me.lblImporteDeFactura.AutoSize = True
        Me.lblImporteDeFactura.Location = New System.Drawing.Point(17, 52)
        Me.lblImporteDeFactura.Name = "lblImporteDeFactura"
        Me.lblImporteDeFactura.Size = New System.Drawing.Size(107, 15)
        Me.lblImporteDeFactura.TabIndex = 22
        Me.lblImporteDeFactura.Text = "Importe de Factura"
        '
        'numImpDeFactura
        '
        Me.numImpDeFactura.DecimalPlaces = 2
        Me.numImpDeFactura.Enabled = False
        Me.numImpDeFactura.Location = New System.Drawing.Point(145, 44)
        Me.numImpDeFactura.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numImpDeFactura.Name = "numImpDeFactura"
        Me.numImpDeFactura.Size = New System.Drawing.Size(111, 23)
        Me.numImpDeFactura.TabIndex = 23
        Me.numImpDeFactura.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numImpDeFactura.ThousandsSeparator = True
        '
        'lblNoDeFactura
        '
        Me.lblNoDeFactura.AutoSize = True
        Me.lblNoDeFactura.Location = New System.Drawing.Point(17, 17)
        Me.lblNoDeFactura.Name = "lblNoDeFactura"
        Me.lblNoDeFactura.Size = New System.Drawing.Size(87, 15)
        Me.lblNoDeFactura.TabIndex = 15
        Me.lblNoDeFactura.Text = "No.  de Factura"
        '
        'txtNoDeFactura
        '
        Me.txtNoDeFactura.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNoDeFactura.Location = New System.Drawing.Point(145, 14)
        Me.txtNoDeFactura.MaxLength = 10
        Me.txtNoDeFactura.Name = "txtNoDeFactura"
        Me.txtNoDeFactura.Size = New System.Drawing.Size(110, 23)
        Me.txtNoDeFactura.TabIndex = 16
        '
        'lblReferencia
        '
        Me.lblReferencia.AutoSize = True
        Me.lblReferencia.Location = New System.Drawing.Point(309, 20)
        Me.lblReferencia.Name = "lblReferencia"
        Me.lblReferencia.Size = New System.Drawing.Size(62, 15)
        Me.lblReferencia.TabIndex = 18
        Me.lblReferencia.Text = "Referencia"
        '
        'txtReferencia
        '
        Me.txtReferencia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtReferencia.Enabled = False
        Me.txtReferencia.Location = New System.Drawing.Point(385, 13)
        Me.txtReferencia.MaxLength = 10
        Me.txtReferencia.Name = "txtReferencia"
        Me.txtReferencia.Size = New System.Drawing.Size(110, 23)
        Me.txtReferencia.TabIndex = 19
        '
        'frmAgregarEditarPagoFactProv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(757, 148)
        Me.Controls.Add(Me.cmdNoDeFacturaPV)
        Me.Controls.Add(Me.lblImporteAAplicar)
        Me.Controls.Add(Me.numImporteAAplicar)
        Me.Controls.Add(Me.lblFechaDeFactura)
        Me.Controls.Add(Me.dtpFechaDeFactura)
        Me.Controls.Add(Me.lblSaldoDeFactura)
        Me.Controls.Add(Me.numSaldoDeFactura)
        Me.Controls.Add(Me.lblImporteDeFactura)
        Me.Controls.Add(Me.numImpDeFactura)
        Me.Controls.Add(Me.lblNoDeFactura)
        Me.Controls.Add(Me.txtNoDeFactura)
        Me.Controls.Add(Me.lblReferencia)
        Me.Controls.Add(Me.txtReferencia)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAgregarEditarPagoFactProv"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Agregar Editar Pago Fact Proveedor"
        Me.Panel2.ResumeLayout(False)
        CType(Me.numImporteAAplicar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSaldoDeFactura, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numImpDeFactura, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel2 As Panel
    Friend WithEvents cmdAceptar As Button
    Friend WithEvents cmdCancelar As Button
    Friend WithEvents cmdNoDeFacturaPV As System.Windows.Forms.Button
    Friend WithEvents lblImporteAAplicar As System.Windows.Forms.Label
    Friend WithEvents numImporteAAplicar As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblFechaDeFactura As System.Windows.Forms.Label
    Friend WithEvents dtpFechaDeFactura As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblSaldoDeFactura As System.Windows.Forms.Label
    Friend WithEvents numSaldoDeFactura As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblImporteDeFactura As System.Windows.Forms.Label
    Friend WithEvents numImpDeFactura As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblNoDeFactura As System.Windows.Forms.Label
    Friend WithEvents txtNoDeFactura As System.Windows.Forms.TextBox
    Friend WithEvents lblReferencia As System.Windows.Forms.Label
    Friend WithEvents txtReferencia As System.Windows.Forms.TextBox
End Class
