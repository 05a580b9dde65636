<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAgregarEditarUsuario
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAgregarEditarUsuario))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.txtNombreUsuario = New System.Windows.Forms.TextBox()
        Me.lblDescripcion = New System.Windows.Forms.Label()
        Me.txtCveUsuario = New System.Windows.Forms.TextBox()
        Me.lblClaveDeCategoria = New System.Windows.Forms.Label()
        Me.lblPctjeUtilidad = New System.Windows.Forms.Label()
        Me.txtContraseña = New System.Windows.Forms.TextBox()
        Me.cmdVerOcultarContrasña = New System.Windows.Forms.Button()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmdAceptar)
        Me.Panel2.Controls.Add(Me.cmdCancelar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 101)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(445, 45)
        Me.Panel2.TabIndex = 7
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAceptar.Location = New System.Drawing.Point(251, 9)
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
        Me.cmdCancelar.Location = New System.Drawing.Point(345, 9)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(85, 27)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'txtNombreUsuario
        '
        Me.txtNombreUsuario.Location = New System.Drawing.Point(139, 39)
        Me.txtNombreUsuario.MaxLength = 100
        Me.txtNombreUsuario.Name = "txtNombreUsuario"
        Me.txtNombreUsuario.Size = New System.Drawing.Size(291, 20)
        Me.txtNombreUsuario.TabIndex = 3
        '
        'lblDescripcion
        '
        Me.lblDescripcion.AutoSize = True
        Me.lblDescripcion.Location = New System.Drawing.Point(14, 46)
        Me.lblDescripcion.Name = "lblDescripcion"
        Me.lblDescripcion.Size = New System.Drawing.Size(44, 13)
        Me.lblDescripcion.TabIndex = 2
        Me.lblDescripcion.Text = "Nombre"
        '
        'txtCveUsuario
        '
        Me.txtCveUsuario.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCveUsuario.Location = New System.Drawing.Point(139, 13)
        Me.txtCveUsuario.MaxLength = 20
        Me.txtCveUsuario.Name = "txtCveUsuario"
        Me.txtCveUsuario.Size = New System.Drawing.Size(122, 20)
        Me.txtCveUsuario.TabIndex = 1
        '
        'lblClaveDeCategoria
        '
        Me.lblClaveDeCategoria.AutoSize = True
        Me.lblClaveDeCategoria.Location = New System.Drawing.Point(14, 21)
        Me.lblClaveDeCategoria.Name = "lblClaveDeCategoria"
        Me.lblClaveDeCategoria.Size = New System.Drawing.Size(88, 13)
        Me.lblClaveDeCategoria.TabIndex = 0
        Me.lblClaveDeCategoria.Text = "Clave de Usuario"
        '
        'lblPctjeUtilidad
        '
        Me.lblPctjeUtilidad.AutoSize = True
        Me.lblPctjeUtilidad.Location = New System.Drawing.Point(14, 72)
        Me.lblPctjeUtilidad.Name = "lblPctjeUtilidad"
        Me.lblPctjeUtilidad.Size = New System.Drawing.Size(61, 13)
        Me.lblPctjeUtilidad.TabIndex = 4
        Me.lblPctjeUtilidad.Text = "Contraseña"
        '
        'txtContraseña
        '
        Me.txtContraseña.Location = New System.Drawing.Point(139, 65)
        Me.txtContraseña.MaxLength = 50
        Me.txtContraseña.Name = "txtContraseña"
        Me.txtContraseña.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtContraseña.Size = New System.Drawing.Size(167, 20)
        Me.txtContraseña.TabIndex = 5
        '
        'cmdVerOcultarContrasña
        '
        Me.cmdVerOcultarContrasña.Location = New System.Drawing.Point(315, 64)
        Me.cmdVerOcultarContrasña.Name = "cmdVerOcultarContrasña"
        Me.cmdVerOcultarContrasña.Size = New System.Drawing.Size(115, 23)
        Me.cmdVerOcultarContrasña.TabIndex = 6
        Me.cmdVerOcultarContrasña.Text = "Ver Contrasña"
        Me.cmdVerOcultarContrasña.UseVisualStyleBackColor = True
        '
        'frmAgregarEditarUsuario
        '
        Me.AcceptButton = Me.cmdAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(445, 146)
        Me.Controls.Add(Me.cmdVerOcultarContrasña)
        Me.Controls.Add(Me.txtContraseña)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.txtNombreUsuario)
        Me.Controls.Add(Me.lblDescripcion)
        Me.Controls.Add(Me.txtCveUsuario)
        Me.Controls.Add(Me.lblClaveDeCategoria)
        Me.Controls.Add(Me.lblPctjeUtilidad)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAgregarEditarUsuario"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Agregar/Editar Usuario"
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel2 As Panel
    Friend WithEvents cmdAceptar As Button
    Friend WithEvents cmdCancelar As Button
    Friend WithEvents txtNombreUsuario As TextBox
    Friend WithEvents lblDescripcion As Label
    Friend WithEvents txtCveUsuario As TextBox
    Friend WithEvents lblClaveDeCategoria As Label
    Friend WithEvents lblPctjeUtilidad As Label
    Friend WithEvents txtContraseña As TextBox
    Friend WithEvents cmdVerOcultarContrasña As Button
End Class
