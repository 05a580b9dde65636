<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModelo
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
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.lblMarca = New System.Windows.Forms.Label()
        Me.txtMarca = New System.Windows.Forms.TextBox()
        Me.lblModelo = New System.Windows.Forms.Label()
        Me.txtModelo = New System.Windows.Forms.TextBox()
        Me.lblAnoInicial = New System.Windows.Forms.Label()
        Me.cmbAnoInicial = New System.Windows.Forms.ComboBox()
        Me.lblAnoFinal = New System.Windows.Forms.Label()
        Me.cmbAnoFinal = New System.Windows.Forms.ComboBox()
        Me.txtMarcaID = New System.Windows.Forms.TextBox()
        Me.txtModeloID = New System.Windows.Forms.TextBox()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmdAceptar)
        Me.Panel2.Controls.Add(Me.cmdCancelar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 131)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(407, 45)
        Me.Panel2.TabIndex = 10
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAceptar.Location = New System.Drawing.Point(213, 9)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(85, 27)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(306, 9)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(85, 27)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'lblMarca
        '
        Me.lblMarca.AutoSize = True
        Me.lblMarca.Location = New System.Drawing.Point(14, 21)
        Me.lblMarca.Name = "lblMarca"
        Me.lblMarca.Size = New System.Drawing.Size(40, 15)
        Me.lblMarca.TabIndex = 0
        Me.lblMarca.Text = "Marca"
        '
        'txtMarca
        '
        Me.txtMarca.Enabled = False
        Me.txtMarca.Location = New System.Drawing.Point(84, 18)
        Me.txtMarca.Name = "txtMarca"
        Me.txtMarca.Size = New System.Drawing.Size(304, 23)
        Me.txtMarca.TabIndex = 1
        Me.txtMarca.TabStop = False
        '
        'lblModelo
        '
        Me.lblModelo.AutoSize = True
        Me.lblModelo.Location = New System.Drawing.Point(14, 52)
        Me.lblModelo.Name = "lblModelo"
        Me.lblModelo.Size = New System.Drawing.Size(48, 15)
        Me.lblModelo.TabIndex = 2
        Me.lblModelo.Text = "Modelo"
        '
        'txtModelo
        '
        Me.txtModelo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtModelo.Location = New System.Drawing.Point(84, 49)
        Me.txtModelo.MaxLength = 50
        Me.txtModelo.Name = "txtModelo"
        Me.txtModelo.Size = New System.Drawing.Size(304, 23)
        Me.txtModelo.TabIndex = 3
        '
        'lblAnoInicial
        '
        Me.lblAnoInicial.AutoSize = True
        Me.lblAnoInicial.Location = New System.Drawing.Point(14, 88)
        Me.lblAnoInicial.Name = "lblAnoInicial"
        Me.lblAnoInicial.Size = New System.Drawing.Size(64, 15)
        Me.lblAnoInicial.TabIndex = 4
        Me.lblAnoInicial.Text = "Año Inicial"
        '
        'cmbAnoInicial
        '
        Me.cmbAnoInicial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAnoInicial.FormattingEnabled = True
        Me.cmbAnoInicial.Location = New System.Drawing.Point(84, 85)
        Me.cmbAnoInicial.Name = "cmbAnoInicial"
        Me.cmbAnoInicial.Size = New System.Drawing.Size(90, 23)
        Me.cmbAnoInicial.TabIndex = 5
        '
        'lblAnoFinal
        '
        Me.lblAnoFinal.AutoSize = True
        Me.lblAnoFinal.Location = New System.Drawing.Point(216, 88)
        Me.lblAnoFinal.Name = "lblAnoFinal"
        Me.lblAnoFinal.Size = New System.Drawing.Size(56, 15)
        Me.lblAnoFinal.TabIndex = 6
        Me.lblAnoFinal.Text = "Año Final"
        '
        'cmbAnoFinal
        '
        Me.cmbAnoFinal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAnoFinal.FormattingEnabled = True
        Me.cmbAnoFinal.Location = New System.Drawing.Point(298, 85)
        Me.cmbAnoFinal.Name = "cmbAnoFinal"
        Me.cmbAnoFinal.Size = New System.Drawing.Size(90, 23)
        Me.cmbAnoFinal.TabIndex = 7
        '
        'txtMarcaID
        '
        Me.txtMarcaID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMarcaID.Location = New System.Drawing.Point(84, 111)
        Me.txtMarcaID.MaxLength = 100
        Me.txtMarcaID.Name = "txtMarcaID"
        Me.txtMarcaID.Size = New System.Drawing.Size(70, 23)
        Me.txtMarcaID.TabIndex = 8
        Me.txtMarcaID.Visible = False
        '
        'txtModeloID
        '
        Me.txtModeloID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtModeloID.Location = New System.Drawing.Point(160, 111)
        Me.txtModeloID.MaxLength = 100
        Me.txtModeloID.Name = "txtModeloID"
        Me.txtModeloID.Size = New System.Drawing.Size(70, 23)
        Me.txtModeloID.TabIndex = 9
        Me.txtModeloID.Visible = False
        '
        'frmModelo
        '
        Me.AcceptButton = Me.cmdAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(407, 176)
        Me.Controls.Add(Me.txtModeloID)
        Me.Controls.Add(Me.txtMarcaID)
        Me.Controls.Add(Me.cmbAnoFinal)
        Me.Controls.Add(Me.lblAnoFinal)
        Me.Controls.Add(Me.cmbAnoInicial)
        Me.Controls.Add(Me.lblAnoInicial)
        Me.Controls.Add(Me.txtModelo)
        Me.Controls.Add(Me.lblModelo)
        Me.Controls.Add(Me.txtMarca)
        Me.Controls.Add(Me.lblMarca)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmModelo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Modelo"
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents lblMarca As System.Windows.Forms.Label
    Friend WithEvents txtMarca As System.Windows.Forms.TextBox
    Friend WithEvents lblModelo As System.Windows.Forms.Label
    Friend WithEvents txtModelo As System.Windows.Forms.TextBox
    Friend WithEvents lblAnoInicial As System.Windows.Forms.Label
    Friend WithEvents cmbAnoInicial As System.Windows.Forms.ComboBox
    Friend WithEvents lblAnoFinal As System.Windows.Forms.Label
    Friend WithEvents cmbAnoFinal As System.Windows.Forms.ComboBox
    Friend WithEvents txtMarcaID As System.Windows.Forms.TextBox
    Friend WithEvents txtModeloID As System.Windows.Forms.TextBox
End Class
