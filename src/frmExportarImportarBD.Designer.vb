<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExportarImportarBD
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExportarImportarBD))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.cmdCerrar = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblMensaje01 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.gbxRespaldosDisponibles = New System.Windows.Forms.GroupBox()
        Me.btnRuta = New System.Windows.Forms.Button()
        Me.txtRutaArchivo = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lblRecuperandoRespaldo = New System.Windows.Forms.Label()
        Me.cmdRecuperarRespaldoSelecc = New System.Windows.Forms.Button()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.gbxRespaldosDisponibles.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.cmdCerrar)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 158)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(477, 45)
        Me.Panel3.TabIndex = 1
        '
        'cmdCerrar
        '
        Me.cmdCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCerrar.Location = New System.Drawing.Point(383, 7)
        Me.cmdCerrar.Name = "cmdCerrar"
        Me.cmdCerrar.Size = New System.Drawing.Size(82, 26)
        Me.cmdCerrar.TabIndex = 0
        Me.cmdCerrar.Text = "Cerrar"
        Me.cmdCerrar.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblMensaje01)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(477, 56)
        Me.Panel2.TabIndex = 30
        '
        'lblMensaje01
        '
        Me.lblMensaje01.BackColor = System.Drawing.Color.Transparent
        Me.lblMensaje01.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMensaje01.Location = New System.Drawing.Point(61, 9)
        Me.lblMensaje01.Name = "lblMensaje01"
        Me.lblMensaje01.Size = New System.Drawing.Size(404, 39)
        Me.lblMensaje01.TabIndex = 32
        Me.lblMensaje01.Text = "Al recuperar una Base de Datos, se elimina la base de datos actual de manera defi" & _
    "nitiva, se debe proceder con precaución."
        Me.lblMensaje01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(15, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.gbxRespaldosDisponibles)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 56)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(477, 102)
        Me.Panel1.TabIndex = 31
        '
        'gbxRespaldosDisponibles
        '
        Me.gbxRespaldosDisponibles.Controls.Add(Me.btnRuta)
        Me.gbxRespaldosDisponibles.Controls.Add(Me.txtRutaArchivo)
        Me.gbxRespaldosDisponibles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbxRespaldosDisponibles.Location = New System.Drawing.Point(0, 0)
        Me.gbxRespaldosDisponibles.Name = "gbxRespaldosDisponibles"
        Me.gbxRespaldosDisponibles.Size = New System.Drawing.Size(477, 102)
        Me.gbxRespaldosDisponibles.TabIndex = 0
        Me.gbxRespaldosDisponibles.TabStop = False
        Me.gbxRespaldosDisponibles.Text = "Seleccionar Respaldo a Recuperar"
        '
        'btnRuta
        '
        Me.btnRuta.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRuta.Location = New System.Drawing.Point(437, 18)
        Me.btnRuta.Name = "btnRuta"
        Me.btnRuta.Size = New System.Drawing.Size(28, 23)
        Me.btnRuta.TabIndex = 1
        Me.btnRuta.Text = "..."
        Me.btnRuta.UseVisualStyleBackColor = True
        '
        'txtRutaArchivo
        '
        Me.txtRutaArchivo.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtRutaArchivo.Location = New System.Drawing.Point(12, 20)
        Me.txtRutaArchivo.Name = "txtRutaArchivo"
        Me.txtRutaArchivo.ReadOnly = True
        Me.txtRutaArchivo.Size = New System.Drawing.Size(419, 21)
        Me.txtRutaArchivo.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.lblRecuperandoRespaldo)
        Me.Panel4.Controls.Add(Me.cmdRecuperarRespaldoSelecc)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 110)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(477, 48)
        Me.Panel4.TabIndex = 32
        '
        'lblRecuperandoRespaldo
        '
        Me.lblRecuperandoRespaldo.AutoSize = True
        Me.lblRecuperandoRespaldo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecuperandoRespaldo.Location = New System.Drawing.Point(15, 22)
        Me.lblRecuperandoRespaldo.Name = "lblRecuperandoRespaldo"
        Me.lblRecuperandoRespaldo.Size = New System.Drawing.Size(137, 15)
        Me.lblRecuperandoRespaldo.TabIndex = 2
        Me.lblRecuperandoRespaldo.Text = "Recuperando respaldo ..."
        Me.lblRecuperandoRespaldo.Visible = False
        '
        'cmdRecuperarRespaldoSelecc
        '
        Me.cmdRecuperarRespaldoSelecc.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdRecuperarRespaldoSelecc.Location = New System.Drawing.Point(248, 11)
        Me.cmdRecuperarRespaldoSelecc.Name = "cmdRecuperarRespaldoSelecc"
        Me.cmdRecuperarRespaldoSelecc.Size = New System.Drawing.Size(217, 26)
        Me.cmdRecuperarRespaldoSelecc.TabIndex = 1
        Me.cmdRecuperarRespaldoSelecc.Text = "Recuperar Respaldo Seleccionado"
        Me.cmdRecuperarRespaldoSelecc.UseVisualStyleBackColor = True
        '
        'frmExportarImportarBD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdCerrar
        Me.ClientSize = New System.Drawing.Size(477, 203)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmExportarImportarBD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Recuperación de Base de Datos"
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.gbxRespaldosDisponibles.ResumeLayout(False)
        Me.gbxRespaldosDisponibles.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents cmdCerrar As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents gbxRespaldosDisponibles As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents cmdRecuperarRespaldoSelecc As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblMensaje01 As System.Windows.Forms.Label
    Friend WithEvents btnRuta As System.Windows.Forms.Button
    Friend WithEvents txtRutaArchivo As System.Windows.Forms.TextBox
    Friend WithEvents lblRecuperandoRespaldo As System.Windows.Forms.Label
End Class
