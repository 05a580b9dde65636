<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAcercaDe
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAcercaDe))
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmdCerrar = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtVersion = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPruebaDeCompra = New System.Windows.Forms.TextBox()
        Me.lblNombreDeProducto = New System.Windows.Forms.Label()
        Me.txtNombreDeProducto = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNoDeUsuarios = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtClaseDeLicencia = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtpFechaIniLicencia = New System.Windows.Forms.DateTimePicker()
        Me.lblTipoDeLicencia = New System.Windows.Forms.Label()
        Me.txtPeriodoDeLicencia = New System.Windows.Forms.TextBox()
        Me.lblFechaDeExpiracion = New System.Windows.Forms.Label()
        Me.dtpFechaFinLicencia = New System.Windows.Forms.DateTimePicker()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Button1)
        Me.Panel4.Controls.Add(Me.cmdCerrar)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 445)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(449, 60)
        Me.Panel4.TabIndex = 66
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(10, 14)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(92, 34)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'cmdCerrar
        '
        Me.cmdCerrar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCerrar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCerrar.Location = New System.Drawing.Point(359, 16)
        Me.cmdCerrar.Name = "cmdCerrar"
        Me.cmdCerrar.Size = New System.Drawing.Size(80, 31)
        Me.cmdCerrar.TabIndex = 0
        Me.cmdCerrar.Text = "Cerrar"
        Me.cmdCerrar.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(37, 31)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(374, 95)
        Me.PictureBox1.TabIndex = 67
        Me.PictureBox1.TabStop = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.LinkColor = System.Drawing.SystemColors.HotTrack
        Me.LinkLabel1.Location = New System.Drawing.Point(122, 148)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(205, 20)
        Me.LinkLabel1.TabIndex = 70
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.producto-taller.example"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(21, 186)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(406, 12)
        Me.Label1.TabIndex = 73
        Me.Label1.Text = "(R) Todos los derechos reservados "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtVersion)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtPruebaDeCompra)
        Me.GroupBox1.Controls.Add(Me.lblNombreDeProducto)
        Me.GroupBox1.Controls.Add(Me.txtNombreDeProducto)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtNoDeUsuarios)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtClaseDeLicencia)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.dtpFechaIniLicencia)
        Me.GroupBox1.Controls.Add(Me.lblTipoDeLicencia)
        Me.GroupBox1.Controls.Add(Me.txtPeriodoDeLicencia)
        Me.GroupBox1.Controls.Add(Me.lblFechaDeExpiracion)
        Me.GroupBox1.Controls.Add(Me.dtpFechaFinLicencia)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 223)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(429, 214)
        Me.GroupBox1.TabIndex = 74
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Información de Licencia"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 82)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 15)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "Versión"
        '
        'txtVersion
        '
        Me.txtVersion.Enabled = False
        Me.txtVersion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVersion.Location = New System.Drawing.Point(137, 74)
        Me.txtVersion.Name = "txtVersion"
        Me.txtVersion.Size = New System.Drawing.Size(79, 23)
        Me.txtVersion.TabIndex = 31
        Me.txtVersion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(108, 15)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "Codigo de Compra"
        '
        'txtPruebaDeCompra
        '
        Me.txtPruebaDeCompra.Enabled = False
        Me.txtPruebaDeCompra.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPruebaDeCompra.Location = New System.Drawing.Point(137, 21)
        Me.txtPruebaDeCompra.Name = "txtPruebaDeCompra"
        Me.txtPruebaDeCompra.Size = New System.Drawing.Size(277, 23)
        Me.txtPruebaDeCompra.TabIndex = 29
        '
        'lblNombreDeProducto
        '
        Me.lblNombreDeProducto.AutoSize = True
        Me.lblNombreDeProducto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombreDeProducto.Location = New System.Drawing.Point(12, 53)
        Me.lblNombreDeProducto.Name = "lblNombreDeProducto"
        Me.lblNombreDeProducto.Size = New System.Drawing.Size(119, 15)
        Me.lblNombreDeProducto.TabIndex = 26
        Me.lblNombreDeProducto.Text = "Nombre de Producto"
        '
        'txtNombreDeProducto
        '
        Me.txtNombreDeProducto.Enabled = False
        Me.txtNombreDeProducto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombreDeProducto.Location = New System.Drawing.Point(137, 47)
        Me.txtNombreDeProducto.Name = "txtNombreDeProducto"
        Me.txtNombreDeProducto.Size = New System.Drawing.Size(277, 23)
        Me.txtNombreDeProducto.TabIndex = 27
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 135)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 15)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "No. de Usuarios"
        '
        'txtNoDeUsuarios
        '
        Me.txtNoDeUsuarios.Enabled = False
        Me.txtNoDeUsuarios.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoDeUsuarios.Location = New System.Drawing.Point(137, 127)
        Me.txtNoDeUsuarios.Name = "txtNoDeUsuarios"
        Me.txtNoDeUsuarios.Size = New System.Drawing.Size(79, 23)
        Me.txtNoDeUsuarios.TabIndex = 19
        Me.txtNoDeUsuarios.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 109)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 15)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Clase de Licencia"
        '
        'txtClaseDeLicencia
        '
        Me.txtClaseDeLicencia.Enabled = False
        Me.txtClaseDeLicencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClaseDeLicencia.Location = New System.Drawing.Point(137, 101)
        Me.txtClaseDeLicencia.Name = "txtClaseDeLicencia"
        Me.txtClaseDeLicencia.Size = New System.Drawing.Size(277, 23)
        Me.txtClaseDeLicencia.TabIndex = 17
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 190)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 15)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Fecha de Inicio"
        '
        'dtpFechaIniLicencia
        '
        Me.dtpFechaIniLicencia.Enabled = False
        Me.dtpFechaIniLicencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFechaIniLicencia.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaIniLicencia.Location = New System.Drawing.Point(137, 182)
        Me.dtpFechaIniLicencia.Name = "dtpFechaIniLicencia"
        Me.dtpFechaIniLicencia.Size = New System.Drawing.Size(79, 23)
        Me.dtpFechaIniLicencia.TabIndex = 23
        '
        'lblTipoDeLicencia
        '
        Me.lblTipoDeLicencia.AutoSize = True
        Me.lblTipoDeLicencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoDeLicencia.Location = New System.Drawing.Point(12, 161)
        Me.lblTipoDeLicencia.Name = "lblTipoDeLicencia"
        Me.lblTipoDeLicencia.Size = New System.Drawing.Size(110, 15)
        Me.lblTipoDeLicencia.TabIndex = 20
        Me.lblTipoDeLicencia.Text = "Periodo de Licencia"
        '
        'txtPeriodoDeLicencia
        '
        Me.txtPeriodoDeLicencia.Enabled = False
        Me.txtPeriodoDeLicencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPeriodoDeLicencia.Location = New System.Drawing.Point(137, 153)
        Me.txtPeriodoDeLicencia.Name = "txtPeriodoDeLicencia"
        Me.txtPeriodoDeLicencia.Size = New System.Drawing.Size(277, 23)
        Me.txtPeriodoDeLicencia.TabIndex = 21
        '
        'lblFechaDeExpiracion
        '
        Me.lblFechaDeExpiracion.AutoSize = True
        Me.lblFechaDeExpiracion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFechaDeExpiracion.Location = New System.Drawing.Point(220, 188)
        Me.lblFechaDeExpiracion.Name = "lblFechaDeExpiracion"
        Me.lblFechaDeExpiracion.Size = New System.Drawing.Size(111, 15)
        Me.lblFechaDeExpiracion.TabIndex = 24
        Me.lblFechaDeExpiracion.Text = "Fecha de Expiración"
        '
        'dtpFechaFinLicencia
        '
        Me.dtpFechaFinLicencia.Enabled = False
        Me.dtpFechaFinLicencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFechaFinLicencia.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaFinLicencia.Location = New System.Drawing.Point(335, 182)
        Me.dtpFechaFinLicencia.Name = "dtpFechaFinLicencia"
        Me.dtpFechaFinLicencia.Size = New System.Drawing.Size(78, 23)
        Me.dtpFechaFinLicencia.TabIndex = 25
        '
        'frmAcercaDe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCerrar
        Me.ClientSize = New System.Drawing.Size(449, 505)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel4)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAcercaDe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Acerca de CarService Manager"
        Me.Panel4.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel4 As Panel
    Friend WithEvents cmdCerrar As Button
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents Label1 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtNoDeUsuarios As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtClaseDeLicencia As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents dtpFechaIniLicencia As DateTimePicker
    Friend WithEvents lblTipoDeLicencia As Label
    Friend WithEvents txtPeriodoDeLicencia As TextBox
    Friend WithEvents lblFechaDeExpiracion As Label
    Friend WithEvents dtpFechaFinLicencia As DateTimePicker
    Friend WithEvents lblNombreDeProducto As Label
    Friend WithEvents txtNombreDeProducto As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txtVersion As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtPruebaDeCompra As TextBox
    Friend WithEvents Button1 As Button
End Class
