<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSecuenciasDeSeguimiento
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSecuenciasDeSeguimiento))
    Me.Panel1 = New System.Windows.Forms.Panel
    Me.lblTipoDeSecuencia = New System.Windows.Forms.Label
    Me.cboTipoDeSecuencia = New System.Windows.Forms.ComboBox
    Me.txtDescripcion = New System.Windows.Forms.TextBox
    Me.Label1 = New System.Windows.Forms.Label
    Me.lblStatus = New System.Windows.Forms.Label
    Me.cboStatus = New System.Windows.Forms.ComboBox
    Me.lblNoDeLote = New System.Windows.Forms.Label
    Me.txtNoDeLote = New System.Windows.Forms.TextBox
    Me.Panel2 = New System.Windows.Forms.Panel
    Me.cmdAceptar = New System.Windows.Forms.Button
    Me.cmdCancelar = New System.Windows.Forms.Button
    Me.Panel1.SuspendLayout()
    Me.Panel2.SuspendLayout()
    Me.SuspendLayout()
    '
    'Panel1
    '
    Me.Panel1.Controls.Add(Me.lblTipoDeSecuencia)
    Me.Panel1.Controls.Add(Me.cboTipoDeSecuencia)
    Me.Panel1.Controls.Add(Me.txtDescripcion)
    Me.Panel1.Controls.Add(Me.Label1)
    Me.Panel1.Controls.Add(Me.lblStatus)
    Me.Panel1.Controls.Add(Me.cboStatus)
    Me.Panel1.Controls.Add(Me.lblNoDeLote)
    Me.Panel1.Controls.Add(Me.txtNoDeLote)
    Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel1.Location = New System.Drawing.Point(0, 0)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(601, 151)
    Me.Panel1.TabIndex = 0
    '
    'lblTipoDeSecuencia
    '
    Me.lblTipoDeSecuencia.AutoSize = True
    Me.lblTipoDeSecuencia.Location = New System.Drawing.Point(13, 51)
    Me.lblTipoDeSecuencia.Name = "lblTipoDeSecuencia"
    Me.lblTipoDeSecuencia.Size = New System.Drawing.Size(97, 13)
    Me.lblTipoDeSecuencia.TabIndex = 4
    Me.lblTipoDeSecuencia.Text = "Tipo de Secuencia"
    '
    'cboTipoDeSecuencia
    '
    Me.cboTipoDeSecuencia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboTipoDeSecuencia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cboTipoDeSecuencia.FormattingEnabled = True
    Me.cboTipoDeSecuencia.Items.AddRange(New Object() {"Para Seguimiento de Ordenes de Servicio", "Para Envio Directo a Clientes"})
    Me.cboTipoDeSecuencia.Location = New System.Drawing.Point(112, 48)
    Me.cboTipoDeSecuencia.Name = "cboTipoDeSecuencia"
    Me.cboTipoDeSecuencia.Size = New System.Drawing.Size(329, 21)
    Me.cboTipoDeSecuencia.TabIndex = 5
    '
    'txtDescripcion
    '
    Me.txtDescripcion.Location = New System.Drawing.Point(112, 22)
    Me.txtDescripcion.MaxLength = 50
    Me.txtDescripcion.Name = "txtDescripcion"
    Me.txtDescripcion.Size = New System.Drawing.Size(329, 20)
    Me.txtDescripcion.TabIndex = 1
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(13, 25)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(44, 13)
    Me.Label1.TabIndex = 0
    Me.Label1.Text = "Nombre"
    '
    'lblStatus
    '
    Me.lblStatus.AutoSize = True
    Me.lblStatus.Location = New System.Drawing.Point(449, 26)
    Me.lblStatus.Name = "lblStatus"
    Me.lblStatus.Size = New System.Drawing.Size(37, 13)
    Me.lblStatus.TabIndex = 2
    Me.lblStatus.Text = "Status"
    '
    'cboStatus
    '
    Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cboStatus.FormattingEnabled = True
    Me.cboStatus.Items.AddRange(New Object() {"Activa", "Inactiva"})
    Me.cboStatus.Location = New System.Drawing.Point(492, 21)
    Me.cboStatus.Name = "cboStatus"
    Me.cboStatus.Size = New System.Drawing.Size(86, 21)
    Me.cboStatus.TabIndex = 3
    '
    'lblNoDeLote
    '
    Me.lblNoDeLote.AutoSize = True
    Me.lblNoDeLote.Location = New System.Drawing.Point(13, 82)
    Me.lblNoDeLote.Name = "lblNoDeLote"
    Me.lblNoDeLote.Size = New System.Drawing.Size(93, 13)
    Me.lblNoDeLote.TabIndex = 6
    Me.lblNoDeLote.Text = "No. de Secuencia"
    Me.lblNoDeLote.Visible = False
    '
    'txtNoDeLote
    '
    Me.txtNoDeLote.Location = New System.Drawing.Point(112, 75)
    Me.txtNoDeLote.Name = "txtNoDeLote"
    Me.txtNoDeLote.Size = New System.Drawing.Size(104, 20)
    Me.txtNoDeLote.TabIndex = 7
    Me.txtNoDeLote.Visible = False
    '
    'Panel2
    '
    Me.Panel2.Controls.Add(Me.cmdAceptar)
    Me.Panel2.Controls.Add(Me.cmdCancelar)
    Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.Panel2.Location = New System.Drawing.Point(0, 101)
    Me.Panel2.Name = "Panel2"
    Me.Panel2.Size = New System.Drawing.Size(601, 50)
    Me.Panel2.TabIndex = 1
    '
    'cmdAceptar
    '
    Me.cmdAceptar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdAceptar.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.cmdAceptar.Location = New System.Drawing.Point(424, 10)
    Me.cmdAceptar.Name = "cmdAceptar"
    Me.cmdAceptar.Size = New System.Drawing.Size(74, 26)
    Me.cmdAceptar.TabIndex = 0
    Me.cmdAceptar.Text = "&Aceptar"
    Me.cmdAceptar.UseVisualStyleBackColor = True
    '
    'cmdCancelar
    '
    Me.cmdCancelar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.cmdCancelar.Location = New System.Drawing.Point(504, 10)
    Me.cmdCancelar.Name = "cmdCancelar"
    Me.cmdCancelar.Size = New System.Drawing.Size(77, 26)
    Me.cmdCancelar.TabIndex = 1
    Me.cmdCancelar.Text = "&Cancelar"
    Me.cmdCancelar.UseVisualStyleBackColor = True
    '
    'frmSecuenciasDeSeguimiento
    '
    Me.AcceptButton = Me.cmdAceptar
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.cmdCancelar
    Me.ClientSize = New System.Drawing.Size(601, 151)
    Me.Controls.Add(Me.Panel2)
    Me.Controls.Add(Me.Panel1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmSecuenciasDeSeguimiento"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Secuencias de Seguimiento de Clientes"
    Me.Panel1.ResumeLayout(False)
    Me.Panel1.PerformLayout()
    Me.Panel2.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents lblTipoDeSecuencia As System.Windows.Forms.Label
  Friend WithEvents cboTipoDeSecuencia As System.Windows.Forms.ComboBox
  Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents lblStatus As System.Windows.Forms.Label
  Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
  Friend WithEvents lblNoDeLote As System.Windows.Forms.Label
  Friend WithEvents txtNoDeLote As System.Windows.Forms.TextBox
  Friend WithEvents Panel2 As System.Windows.Forms.Panel
  Friend WithEvents cmdAceptar As System.Windows.Forms.Button
  Friend WithEvents cmdCancelar As System.Windows.Forms.Button
End Class
