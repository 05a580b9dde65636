<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmVisorDeCorreos
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVisorDeCorreos))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdCerrar = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpProximoServicio = New System.Windows.Forms.DateTimePicker()
        Me.lblProximoServicio = New System.Windows.Forms.Label()
        Me.dtpFechaDeCierre = New System.Windows.Forms.DateTimePicker()
        Me.lblFechaCierre = New System.Windows.Forms.Label()
        Me.txtTituloDeCorreo = New System.Windows.Forms.TextBox()
        Me.txtInidicacionesDeEnvio = New System.Windows.Forms.TextBox()
        Me.lblTituloDeCorreo = New System.Windows.Forms.Label()
        Me.dtpProgParaEnviar = New System.Windows.Forms.DateTimePicker()
        Me.lblProgParaEnviar = New System.Windows.Forms.Label()
        Me.lblDias = New System.Windows.Forms.Label()
        Me.lblEnviar = New System.Windows.Forms.Label()
        Me.txtNDias = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblStatus = New System.Windows.Forms.TextBox()
        Me.lblCuerpo = New System.Windows.Forms.Label()
        Me.lblAsunto = New System.Windows.Forms.Label()
        Me.txtAsunto = New System.Windows.Forms.TextBox()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.Controls.Add(Me.cmdCerrar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 482)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(781, 42)
        Me.Panel2.TabIndex = 1
        '
        'cmdCerrar
        '
        Me.cmdCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCerrar.Location = New System.Drawing.Point(697, 6)
        Me.cmdCerrar.Name = "cmdCerrar"
        Me.cmdCerrar.Size = New System.Drawing.Size(73, 26)
        Me.cmdCerrar.TabIndex = 0
        Me.cmdCerrar.Text = "&Cerrar"
        Me.cmdCerrar.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cboStatus)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.dtpProximoServicio)
        Me.Panel1.Controls.Add(Me.lblProximoServicio)
        Me.Panel1.Controls.Add(Me.dtpFechaDeCierre)
        Me.Panel1.Controls.Add(Me.lblFechaCierre)
        Me.Panel1.Controls.Add(Me.txtTituloDeCorreo)
        Me.Panel1.Controls.Add(Me.txtInidicacionesDeEnvio)
        Me.Panel1.Controls.Add(Me.lblTituloDeCorreo)
        Me.Panel1.Controls.Add(Me.dtpProgParaEnviar)
        Me.Panel1.Controls.Add(Me.lblProgParaEnviar)
        Me.Panel1.Controls.Add(Me.lblDias)
        Me.Panel1.Controls.Add(Me.lblEnviar)
        Me.Panel1.Controls.Add(Me.txtNDias)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(781, 117)
        Me.Panel1.TabIndex = 4
        '
        'cboStatus
        '
        Me.cboStatus.Enabled = False
        Me.cboStatus.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Items.AddRange(New Object() {"Pendiente", "Programado"})
        Me.cboStatus.Location = New System.Drawing.Point(268, 74)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(91, 25)
        Me.cboStatus.TabIndex = 30
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(223, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 15)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Status"
        '
        'dtpProximoServicio
        '
        Me.dtpProximoServicio.Enabled = False
        Me.dtpProximoServicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpProximoServicio.Location = New System.Drawing.Point(669, 75)
        Me.dtpProximoServicio.Name = "dtpProximoServicio"
        Me.dtpProximoServicio.Size = New System.Drawing.Size(99, 20)
        Me.dtpProximoServicio.TabIndex = 28
        Me.dtpProximoServicio.Visible = False
        '
        'lblProximoServicio
        '
        Me.lblProximoServicio.AutoSize = True
        Me.lblProximoServicio.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProximoServicio.Location = New System.Drawing.Point(568, 79)
        Me.lblProximoServicio.Name = "lblProximoServicio"
        Me.lblProximoServicio.Size = New System.Drawing.Size(95, 15)
        Me.lblProximoServicio.TabIndex = 27
        Me.lblProximoServicio.Text = "Próximo Servicio"
        Me.lblProximoServicio.Visible = False
        '
        'dtpFechaDeCierre
        '
        Me.dtpFechaDeCierre.Enabled = False
        Me.dtpFechaDeCierre.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaDeCierre.Location = New System.Drawing.Point(464, 75)
        Me.dtpFechaDeCierre.Name = "dtpFechaDeCierre"
        Me.dtpFechaDeCierre.Size = New System.Drawing.Size(98, 20)
        Me.dtpFechaDeCierre.TabIndex = 26
        Me.dtpFechaDeCierre.Visible = False
        '
        'lblFechaCierre
        '
        Me.lblFechaCierre.AutoSize = True
        Me.lblFechaCierre.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFechaCierre.Location = New System.Drawing.Point(370, 79)
        Me.lblFechaCierre.Name = "lblFechaCierre"
        Me.lblFechaCierre.Size = New System.Drawing.Size(88, 15)
        Me.lblFechaCierre.TabIndex = 25
        Me.lblFechaCierre.Text = "Fecha de Cierre"
        Me.lblFechaCierre.Visible = False
        '
        'txtTituloDeCorreo
        '
        Me.txtTituloDeCorreo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTituloDeCorreo.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.txtTituloDeCorreo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTituloDeCorreo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTituloDeCorreo.Location = New System.Drawing.Point(112, 11)
        Me.txtTituloDeCorreo.MaxLength = 500
        Me.txtTituloDeCorreo.Name = "txtTituloDeCorreo"
        Me.txtTituloDeCorreo.ReadOnly = True
        Me.txtTituloDeCorreo.Size = New System.Drawing.Size(657, 25)
        Me.txtTituloDeCorreo.TabIndex = 24
        '
        'txtInidicacionesDeEnvio
        '
        Me.txtInidicacionesDeEnvio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtInidicacionesDeEnvio.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.txtInidicacionesDeEnvio.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInidicacionesDeEnvio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInidicacionesDeEnvio.Location = New System.Drawing.Point(188, 42)
        Me.txtInidicacionesDeEnvio.MaxLength = 500
        Me.txtInidicacionesDeEnvio.Name = "txtInidicacionesDeEnvio"
        Me.txtInidicacionesDeEnvio.ReadOnly = True
        Me.txtInidicacionesDeEnvio.Size = New System.Drawing.Size(581, 25)
        Me.txtInidicacionesDeEnvio.TabIndex = 23
        '
        'lblTituloDeCorreo
        '
        Me.lblTituloDeCorreo.AutoSize = True
        Me.lblTituloDeCorreo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTituloDeCorreo.Location = New System.Drawing.Point(13, 20)
        Me.lblTituloDeCorreo.Name = "lblTituloDeCorreo"
        Me.lblTituloDeCorreo.Size = New System.Drawing.Size(93, 15)
        Me.lblTituloDeCorreo.TabIndex = 22
        Me.lblTituloDeCorreo.Text = "Título de Correo"
        '
        'dtpProgParaEnviar
        '
        Me.dtpProgParaEnviar.CalendarFont = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.dtpProgParaEnviar.Enabled = False
        Me.dtpProgParaEnviar.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpProgParaEnviar.Location = New System.Drawing.Point(113, 75)
        Me.dtpProgParaEnviar.Name = "dtpProgParaEnviar"
        Me.dtpProgParaEnviar.Size = New System.Drawing.Size(104, 20)
        Me.dtpProgParaEnviar.TabIndex = 20
        '
        'lblProgParaEnviar
        '
        Me.lblProgParaEnviar.AutoSize = True
        Me.lblProgParaEnviar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgParaEnviar.Location = New System.Drawing.Point(11, 80)
        Me.lblProgParaEnviar.Name = "lblProgParaEnviar"
        Me.lblProgParaEnviar.Size = New System.Drawing.Size(96, 15)
        Me.lblProgParaEnviar.TabIndex = 19
        Me.lblProgParaEnviar.Text = "Prog. para Enviar"
        '
        'lblDias
        '
        Me.lblDias.AutoSize = True
        Me.lblDias.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDias.Location = New System.Drawing.Point(151, 51)
        Me.lblDias.Name = "lblDias"
        Me.lblDias.Size = New System.Drawing.Size(39, 15)
        Me.lblDias.TabIndex = 18
        Me.lblDias.Text = "día(s) "
        '
        'lblEnviar
        '
        Me.lblEnviar.AutoSize = True
        Me.lblEnviar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnviar.Location = New System.Drawing.Point(14, 51)
        Me.lblEnviar.Name = "lblEnviar"
        Me.lblEnviar.Size = New System.Drawing.Size(39, 15)
        Me.lblEnviar.TabIndex = 17
        Me.lblEnviar.Text = "Enviar"
        '
        'txtNDias
        '
        Me.txtNDias.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNDias.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.txtNDias.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNDias.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNDias.Location = New System.Drawing.Point(113, 41)
        Me.txtNDias.MaxLength = 500
        Me.txtNDias.Name = "txtNDias"
        Me.txtNDias.ReadOnly = True
        Me.txtNDias.Size = New System.Drawing.Size(32, 25)
        Me.txtNDias.TabIndex = 16
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.Controls.Add(Me.GroupBox1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 117)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(781, 365)
        Me.Panel3.TabIndex = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblStatus)
        Me.GroupBox1.Controls.Add(Me.lblCuerpo)
        Me.GroupBox1.Controls.Add(Me.lblAsunto)
        Me.GroupBox1.Controls.Add(Me.txtAsunto)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(781, 365)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Contenido del Correo"
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lblStatus.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblStatus.Location = New System.Drawing.Point(113, 58)
        Me.lblStatus.Multiline = True
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.ReadOnly = True
        Me.lblStatus.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblStatus.Size = New System.Drawing.Size(657, 289)
        Me.lblStatus.TabIndex = 25
        '
        'lblCuerpo
        '
        Me.lblCuerpo.AutoSize = True
        Me.lblCuerpo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCuerpo.Location = New System.Drawing.Point(14, 63)
        Me.lblCuerpo.Name = "lblCuerpo"
        Me.lblCuerpo.Size = New System.Drawing.Size(46, 15)
        Me.lblCuerpo.TabIndex = 24
        Me.lblCuerpo.Text = "Cuerpo"
        '
        'lblAsunto
        '
        Me.lblAsunto.AutoSize = True
        Me.lblAsunto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAsunto.Location = New System.Drawing.Point(14, 37)
        Me.lblAsunto.Name = "lblAsunto"
        Me.lblAsunto.Size = New System.Drawing.Size(45, 15)
        Me.lblAsunto.TabIndex = 23
        Me.lblAsunto.Text = "Asunto"
        '
        'txtAsunto
        '
        Me.txtAsunto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAsunto.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.txtAsunto.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAsunto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAsunto.Location = New System.Drawing.Point(113, 27)
        Me.txtAsunto.MaxLength = 500
        Me.txtAsunto.Name = "txtAsunto"
        Me.txtAsunto.ReadOnly = True
        Me.txtAsunto.Size = New System.Drawing.Size(657, 25)
        Me.txtAsunto.TabIndex = 22
        '
        'frmVisorDeCorreos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CancelButton = Me.cmdCerrar
        Me.ClientSize = New System.Drawing.Size(781, 524)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVisorDeCorreos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Visor de Correo"
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel2 As Windows.Forms.Panel
    Friend WithEvents cmdCerrar As Windows.Forms.Button
    Friend WithEvents Panel1 As Windows.Forms.Panel
    Friend WithEvents lblProgParaEnviar As Windows.Forms.Label
    Friend WithEvents lblDias As Windows.Forms.Label
    Friend WithEvents lblEnviar As Windows.Forms.Label
    Friend WithEvents txtNDias As Windows.Forms.TextBox
    Friend WithEvents dtpProgParaEnviar As Windows.Forms.DateTimePicker
    Friend WithEvents txtTituloDeCorreo As Windows.Forms.TextBox
    Friend WithEvents txtInidicacionesDeEnvio As Windows.Forms.TextBox
    Friend WithEvents lblTituloDeCorreo As Windows.Forms.Label
    Friend WithEvents Panel3 As Windows.Forms.Panel
    Friend WithEvents GroupBox1 As Windows.Forms.GroupBox
    Friend WithEvents lblStatus As Windows.Forms.TextBox
    Friend WithEvents lblCuerpo As Windows.Forms.Label
    Friend WithEvents lblAsunto As Windows.Forms.Label
    Friend WithEvents txtAsunto As Windows.Forms.TextBox
    Friend WithEvents dtpProximoServicio As Windows.Forms.DateTimePicker
    Friend WithEvents lblProximoServicio As Windows.Forms.Label
    Friend WithEvents dtpFechaDeCierre As Windows.Forms.DateTimePicker
    Friend WithEvents lblFechaCierre As Windows.Forms.Label
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents cboStatus As Windows.Forms.ComboBox
End Class
