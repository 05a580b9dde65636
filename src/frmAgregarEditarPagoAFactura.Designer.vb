<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAgregarEditarPagoAFactura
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAgregarEditarPagoAFactura))
    Me.Panel2 = New System.Windows.Forms.Panel()
    Me.cmdAceptar = New System.Windows.Forms.Button()
    Me.cmdCancelar = New System.Windows.Forms.Button()
    Me.lblReferencia = New System.Windows.Forms.Label()
    Me.txtReferencia = New System.Windows.Forms.TextBox()
    Me.lblNoDeFactura = New System.Windows.Forms.Label()
    Me.txtNoDeFactura = New System.Windows.Forms.TextBox()
    Me.lblImporteDeFactura = New System.Windows.Forms.Label()
    Me.numImpDeFactura = New System.Windows.Forms.NumericUpDown()
    Me.lblSaldoDeFactura = New System.Windows.Forms.Label()
    Me.numSaldoDeFactura = New System.Windows.Forms.NumericUpDown()
    Me.lblFechaDeFactura = New System.Windows.Forms.Label()
    Me.dtpFechaDeFactura = New System.Windows.Forms.DateTimePicker()
    Me.lblImporteAAplicar = New System.Windows.Forms.Label()
    Me.numImporteAAplicar = New System.Windows.Forms.NumericUpDown()
    Me.cmdNoDeFacturaPV = New System.Windows.Forms.Button()
    Me.Panel2.SuspendLayout()
    CType(Me.numImpDeFactura, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.numSaldoDeFactura, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.numImporteAAplicar, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'Panel2
    '
    Me.Panel2.Controls.Add(Me.cmdAceptar)
    Me.Panel2.Controls.Add(Me.cmdCancelar)
    Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.Panel2.Location = New System.Drawing.Point(0, 81)
    Me.Panel2.Name = "Panel2"
    Me.Panel2.Size = New System.Drawing.Size(649, 47)
    Me.Panel2.TabIndex = 13
    '
    'cmdAceptar
    '
    Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdAceptar.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.cmdAceptar.Location = New System.Drawing.Point(475, 10)
    Me.cmdAceptar.Name = "cmdAceptar"
    Me.cmdAceptar.Size = New System.Drawing.Size(76, 27)
    Me.cmdAceptar.TabIndex = 0
    Me.cmdAceptar.Text = "&Aceptar"
    Me.cmdAceptar.UseVisualStyleBackColor = True
    '
    'cmdCancelar
    '
    Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.cmdCancelar.Location = New System.Drawing.Point(557, 10)
    Me.cmdCancelar.Name = "cmdCancelar"
    Me.cmdCancelar.Size = New System.Drawing.Size(80, 27)
    Me.cmdCancelar.TabIndex = 1
    Me.cmdCancelar.Text = "&Cancelar"
    Me.cmdCancelar.UseVisualStyleBackColor = True
    '
    'lblReferencia
    '
    Me.lblReferencia.AutoSize = True
    Me.lblReferencia.Location = New System.Drawing.Point(264, 19)
    Me.lblReferencia.Name = "lblReferencia"
    Me.lblReferencia.Size = New System.Drawing.Size(59, 13)
    Me.lblReferencia.TabIndex = 3
    Me.lblReferencia.Text = "Referencia"
    '
    'txtReferencia
    '
    Me.txtReferencia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.txtReferencia.Enabled = False
    Me.txtReferencia.Location = New System.Drawing.Point(329, 13)
    Me.txtReferencia.MaxLength = 10
    Me.txtReferencia.Name = "txtReferencia"
    Me.txtReferencia.Size = New System.Drawing.Size(95, 20)
    Me.txtReferencia.TabIndex = 4
    '
    'lblNoDeFactura
    '
    Me.lblNoDeFactura.AutoSize = True
    Me.lblNoDeFactura.Location = New System.Drawing.Point(14, 17)
    Me.lblNoDeFactura.Name = "lblNoDeFactura"
    Me.lblNoDeFactura.Size = New System.Drawing.Size(81, 13)
    Me.lblNoDeFactura.TabIndex = 0
    Me.lblNoDeFactura.Text = "No.  de Factura"
    '
    'txtNoDeFactura
    '
    Me.txtNoDeFactura.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.txtNoDeFactura.Location = New System.Drawing.Point(123, 14)
    Me.txtNoDeFactura.MaxLength = 10
    Me.txtNoDeFactura.Name = "txtNoDeFactura"
    Me.txtNoDeFactura.Size = New System.Drawing.Size(95, 20)
    Me.txtNoDeFactura.TabIndex = 1
    '
    'lblImporteDeFactura
    '
    Me.lblImporteDeFactura.AutoSize = True
    Me.lblImporteDeFactura.Location = New System.Drawing.Point(14, 47)
    Me.lblImporteDeFactura.Name = "lblImporteDeFactura"
    Me.lblImporteDeFactura.Size = New System.Drawing.Size(96, 13)
    Me.lblImporteDeFactura.TabIndex = 7
    Me.lblImporteDeFactura.Text = "Importe de Factura"
    '
    'numImpDeFactura
    '
    Me.numImpDeFactura.DecimalPlaces = 2
    Me.numImpDeFactura.Enabled = False
    Me.numImpDeFactura.Location = New System.Drawing.Point(123, 40)
    Me.numImpDeFactura.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
    Me.numImpDeFactura.Name = "numImpDeFactura"
    Me.numImpDeFactura.Size = New System.Drawing.Size(95, 20)
    Me.numImpDeFactura.TabIndex = 8
    Me.numImpDeFactura.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.numImpDeFactura.ThousandsSeparator = True
    '
    'lblSaldoDeFactura
    '
    Me.lblSaldoDeFactura.AutoSize = True
    Me.lblSaldoDeFactura.Location = New System.Drawing.Point(264, 47)
    Me.lblSaldoDeFactura.Name = "lblSaldoDeFactura"
    Me.lblSaldoDeFactura.Size = New System.Drawing.Size(34, 13)
    Me.lblSaldoDeFactura.TabIndex = 9
    Me.lblSaldoDeFactura.Text = "Saldo"
    '
    'numSaldoDeFactura
    '
    Me.numSaldoDeFactura.DecimalPlaces = 2
    Me.numSaldoDeFactura.Enabled = False
    Me.numSaldoDeFactura.Location = New System.Drawing.Point(329, 40)
    Me.numSaldoDeFactura.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
    Me.numSaldoDeFactura.Name = "numSaldoDeFactura"
    Me.numSaldoDeFactura.Size = New System.Drawing.Size(95, 20)
    Me.numSaldoDeFactura.TabIndex = 10
    Me.numSaldoDeFactura.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.numSaldoDeFactura.ThousandsSeparator = True
    '
    'lblFechaDeFactura
    '
    Me.lblFechaDeFactura.AutoSize = True
    Me.lblFechaDeFactura.Location = New System.Drawing.Point(444, 19)
    Me.lblFechaDeFactura.Name = "lblFechaDeFactura"
    Me.lblFechaDeFactura.Size = New System.Drawing.Size(91, 13)
    Me.lblFechaDeFactura.TabIndex = 5
    Me.lblFechaDeFactura.Text = "Fecha de Factura"
    '
    'dtpFechaDeFactura
    '
    Me.dtpFechaDeFactura.Enabled = False
    Me.dtpFechaDeFactura.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.dtpFechaDeFactura.Location = New System.Drawing.Point(542, 13)
    Me.dtpFechaDeFactura.Name = "dtpFechaDeFactura"
    Me.dtpFechaDeFactura.Size = New System.Drawing.Size(95, 20)
    Me.dtpFechaDeFactura.TabIndex = 6
    '
    'lblImporteAAplicar
    '
    Me.lblImporteAAplicar.AutoSize = True
    Me.lblImporteAAplicar.Location = New System.Drawing.Point(444, 49)
    Me.lblImporteAAplicar.Name = "lblImporteAAplicar"
    Me.lblImporteAAplicar.Size = New System.Drawing.Size(86, 13)
    Me.lblImporteAAplicar.TabIndex = 11
    Me.lblImporteAAplicar.Text = "Importe a Aplicar"
    '
    'numImporteAAplicar
    '
    Me.numImporteAAplicar.DecimalPlaces = 2
    Me.numImporteAAplicar.Location = New System.Drawing.Point(541, 42)
    Me.numImporteAAplicar.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
    Me.numImporteAAplicar.Name = "numImporteAAplicar"
    Me.numImporteAAplicar.Size = New System.Drawing.Size(95, 20)
    Me.numImporteAAplicar.TabIndex = 12
    Me.numImporteAAplicar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.numImporteAAplicar.ThousandsSeparator = True
    '
    'cmdNoDeFacturaPV
    '
    Me.cmdNoDeFacturaPV.Image = CType(resources.GetObject("cmdNoDeFacturaPV.Image"), System.Drawing.Image)
    Me.cmdNoDeFacturaPV.Location = New System.Drawing.Point(224, 13)
    Me.cmdNoDeFacturaPV.Name = "cmdNoDeFacturaPV"
    Me.cmdNoDeFacturaPV.Size = New System.Drawing.Size(22, 22)
    Me.cmdNoDeFacturaPV.TabIndex = 2
    Me.cmdNoDeFacturaPV.TabStop = False
    Me.cmdNoDeFacturaPV.UseVisualStyleBackColor = True
    '
    'frmAgregarEditarPagoAFactura
    '
    Me.AcceptButton = Me.cmdAceptar
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.cmdCancelar
    Me.ClientSize = New System.Drawing.Size(649, 128)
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
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmAgregarEditarPagoAFactura"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Agregar/Editar Pago a Factura"
    Me.Panel2.ResumeLayout(False)
    CType(Me.numImpDeFactura, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.numSaldoDeFactura, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.numImporteAAplicar, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents Panel2 As System.Windows.Forms.Panel
  Friend WithEvents cmdAceptar As System.Windows.Forms.Button
  Friend WithEvents cmdCancelar As System.Windows.Forms.Button
  Friend WithEvents lblReferencia As System.Windows.Forms.Label
  Friend WithEvents txtReferencia As System.Windows.Forms.TextBox
  Friend WithEvents lblNoDeFactura As System.Windows.Forms.Label
  Friend WithEvents txtNoDeFactura As System.Windows.Forms.TextBox
  Friend WithEvents lblImporteDeFactura As System.Windows.Forms.Label
  Friend WithEvents numImpDeFactura As System.Windows.Forms.NumericUpDown
  Friend WithEvents lblSaldoDeFactura As System.Windows.Forms.Label
  Friend WithEvents numSaldoDeFactura As System.Windows.Forms.NumericUpDown
  Friend WithEvents lblFechaDeFactura As System.Windows.Forms.Label
  Friend WithEvents dtpFechaDeFactura As System.Windows.Forms.DateTimePicker
  Friend WithEvents lblImporteAAplicar As System.Windows.Forms.Label
  Friend WithEvents numImporteAAplicar As System.Windows.Forms.NumericUpDown
  Friend WithEvents cmdNoDeFacturaPV As System.Windows.Forms.Button
End Class
