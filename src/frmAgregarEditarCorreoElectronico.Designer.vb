<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAgregarEditarCorreoElectronico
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAgregarEditarCorreoElectronico))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.lblNoDeLote = New System.Windows.Forms.Label()
        Me.txtTituloCorr = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblTituloDeSecuencia = New System.Windows.Forms.Label()
        Me.numDiasAntesDeFecRef = New System.Windows.Forms.NumericUpDown()
        Me.lblDiasAntesDeFecRef = New System.Windows.Forms.Label()
        Me.lblTipoSecuencia = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblCorreoID = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblDiasDespuesDeFecDeCierre = New System.Windows.Forms.Label()
        Me.numDiasDespuesDeFecDeCierre = New System.Windows.Forms.NumericUpDown()
        Me.radParaEnviar1 = New System.Windows.Forms.RadioButton()
        Me.radParaEnviar2 = New System.Windows.Forms.RadioButton()
        Me.lblSecuenciaID = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel2.SuspendLayout()
        CType(Me.numDiasAntesDeFecRef, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDiasDespuesDeFecDeCierre, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmdAceptar)
        Me.Panel2.Controls.Add(Me.cmdCancelar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 157)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(475, 43)
        Me.Panel2.TabIndex = 16
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAceptar.Location = New System.Drawing.Point(307, 8)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(70, 26)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(383, 8)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(80, 26)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'lblNoDeLote
        '
        Me.lblNoDeLote.AutoSize = True
        Me.lblNoDeLote.Location = New System.Drawing.Point(9, 72)
        Me.lblNoDeLote.Name = "lblNoDeLote"
        Me.lblNoDeLote.Size = New System.Drawing.Size(84, 13)
        Me.lblNoDeLote.TabIndex = 4
        Me.lblNoDeLote.Text = "Título de Correo"
        '
        'txtTituloCorr
        '
        Me.txtTituloCorr.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTituloCorr.Location = New System.Drawing.Point(108, 65)
        Me.txtTituloCorr.MaxLength = 100
        Me.txtTituloCorr.Name = "txtTituloCorr"
        Me.txtTituloCorr.Size = New System.Drawing.Size(355, 20)
        Me.txtTituloCorr.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Para Secuencia"
        '
        'lblTituloDeSecuencia
        '
        Me.lblTituloDeSecuencia.BackColor = System.Drawing.Color.White
        Me.lblTituloDeSecuencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTituloDeSecuencia.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblTituloDeSecuencia.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTituloDeSecuencia.Location = New System.Drawing.Point(108, 14)
        Me.lblTituloDeSecuencia.Name = "lblTituloDeSecuencia"
        Me.lblTituloDeSecuencia.Size = New System.Drawing.Size(355, 21)
        Me.lblTituloDeSecuencia.TabIndex = 1
        Me.lblTituloDeSecuencia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numDiasAntesDeFecRef
        '
        Me.numDiasAntesDeFecRef.Location = New System.Drawing.Point(108, 111)
        Me.numDiasAntesDeFecRef.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numDiasAntesDeFecRef.Name = "numDiasAntesDeFecRef"
        Me.numDiasAntesDeFecRef.Size = New System.Drawing.Size(56, 20)
        Me.numDiasAntesDeFecRef.TabIndex = 10
        Me.numDiasAntesDeFecRef.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDiasAntesDeFecRef
        '
        Me.lblDiasAntesDeFecRef.AutoSize = True
        Me.lblDiasAntesDeFecRef.Location = New System.Drawing.Point(173, 118)
        Me.lblDiasAntesDeFecRef.Name = "lblDiasAntesDeFecRef"
        Me.lblDiasAntesDeFecRef.Size = New System.Drawing.Size(208, 13)
        Me.lblDiasAntesDeFecRef.TabIndex = 11
        Me.lblDiasAntesDeFecRef.Text = "días antes de fecha de Siguiente Servicio "
        '
        'lblTipoSecuencia
        '
        Me.lblTipoSecuencia.BackColor = System.Drawing.Color.White
        Me.lblTipoSecuencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoSecuencia.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblTipoSecuencia.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTipoSecuencia.Location = New System.Drawing.Point(108, 40)
        Me.lblTipoSecuencia.Name = "lblTipoSecuencia"
        Me.lblTipoSecuencia.Size = New System.Drawing.Size(355, 21)
        Me.lblTipoSecuencia.TabIndex = 3
        Me.lblTipoSecuencia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "De Tipo"
        '
        'lblCorreoID
        '
        Me.lblCorreoID.BackColor = System.Drawing.Color.White
        Me.lblCorreoID.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCorreoID.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCorreoID.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCorreoID.Location = New System.Drawing.Point(108, 134)
        Me.lblCorreoID.Name = "lblCorreoID"
        Me.lblCorreoID.Size = New System.Drawing.Size(99, 21)
        Me.lblCorreoID.TabIndex = 13
        Me.lblCorreoID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCorreoID.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 142)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Correo ID"
        Me.Label4.Visible = False
        '
        'lblDiasDespuesDeFecDeCierre
        '
        Me.lblDiasDespuesDeFecDeCierre.AutoSize = True
        Me.lblDiasDespuesDeFecDeCierre.Enabled = False
        Me.lblDiasDespuesDeFecDeCierre.Location = New System.Drawing.Point(173, 95)
        Me.lblDiasDespuesDeFecDeCierre.Name = "lblDiasDespuesDeFecDeCierre"
        Me.lblDiasDespuesDeFecDeCierre.Size = New System.Drawing.Size(285, 13)
        Me.lblDiasDespuesDeFecDeCierre.TabIndex = 8
        Me.lblDiasDespuesDeFecDeCierre.Text = "días despues de la fecha de cierre de la Orden de Servicio"
        '
        'numDiasDespuesDeFecDeCierre
        '
        Me.numDiasDespuesDeFecDeCierre.Enabled = False
        Me.numDiasDespuesDeFecDeCierre.Location = New System.Drawing.Point(108, 88)
        Me.numDiasDespuesDeFecDeCierre.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numDiasDespuesDeFecDeCierre.Name = "numDiasDespuesDeFecDeCierre"
        Me.numDiasDespuesDeFecDeCierre.Size = New System.Drawing.Size(56, 20)
        Me.numDiasDespuesDeFecDeCierre.TabIndex = 7
        Me.numDiasDespuesDeFecDeCierre.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'radParaEnviar1
        '
        Me.radParaEnviar1.AutoSize = True
        Me.radParaEnviar1.Location = New System.Drawing.Point(20, 93)
        Me.radParaEnviar1.Name = "radParaEnviar1"
        Me.radParaEnviar1.Size = New System.Drawing.Size(82, 17)
        Me.radParaEnviar1.TabIndex = 6
        Me.radParaEnviar1.Text = "Para enviar "
        Me.radParaEnviar1.UseVisualStyleBackColor = True
        '
        'radParaEnviar2
        '
        Me.radParaEnviar2.AutoSize = True
        Me.radParaEnviar2.Checked = True
        Me.radParaEnviar2.Location = New System.Drawing.Point(20, 116)
        Me.radParaEnviar2.Name = "radParaEnviar2"
        Me.radParaEnviar2.Size = New System.Drawing.Size(82, 17)
        Me.radParaEnviar2.TabIndex = 9
        Me.radParaEnviar2.TabStop = True
        Me.radParaEnviar2.Text = "Para enviar "
        Me.radParaEnviar2.UseVisualStyleBackColor = True
        '
        'lblSecuenciaID
        '
        Me.lblSecuenciaID.BackColor = System.Drawing.Color.White
        Me.lblSecuenciaID.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSecuenciaID.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblSecuenciaID.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSecuenciaID.Location = New System.Drawing.Point(359, 133)
        Me.lblSecuenciaID.Name = "lblSecuenciaID"
        Me.lblSecuenciaID.Size = New System.Drawing.Size(99, 21)
        Me.lblSecuenciaID.TabIndex = 15
        Me.lblSecuenciaID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSecuenciaID.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(281, 141)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Secuencia ID"
        Me.Label3.Visible = False
        '
        'frmAgregarEditarCorreoElectronico
        '
        Me.AcceptButton = Me.cmdAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(475, 200)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblSecuenciaID)
        Me.Controls.Add(Me.radParaEnviar2)
        Me.Controls.Add(Me.radParaEnviar1)
        Me.Controls.Add(Me.lblDiasDespuesDeFecDeCierre)
        Me.Controls.Add(Me.numDiasDespuesDeFecDeCierre)
        Me.Controls.Add(Me.lblCorreoID)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblTipoSecuencia)
        Me.Controls.Add(Me.lblDiasAntesDeFecRef)
        Me.Controls.Add(Me.numDiasAntesDeFecRef)
        Me.Controls.Add(Me.lblTituloDeSecuencia)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblNoDeLote)
        Me.Controls.Add(Me.txtTituloCorr)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAgregarEditarCorreoElectronico"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Agregar/Editar Correo Electrónico"
        Me.Panel2.ResumeLayout(False)
        CType(Me.numDiasAntesDeFecRef, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDiasDespuesDeFecDeCierre, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents lblNoDeLote As System.Windows.Forms.Label
    Friend WithEvents txtTituloCorr As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblTituloDeSecuencia As System.Windows.Forms.Label
    Friend WithEvents numDiasAntesDeFecRef As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDiasAntesDeFecRef As System.Windows.Forms.Label
    Friend WithEvents lblTipoSecuencia As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblCorreoID As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblDiasDespuesDeFecDeCierre As System.Windows.Forms.Label
    Friend WithEvents numDiasDespuesDeFecDeCierre As System.Windows.Forms.NumericUpDown
    Friend WithEvents radParaEnviar1 As System.Windows.Forms.RadioButton
    Friend WithEvents radParaEnviar2 As System.Windows.Forms.RadioButton
    Friend WithEvents lblSecuenciaID As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
