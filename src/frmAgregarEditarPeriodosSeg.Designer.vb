<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAgregarEditarPeriodosSeg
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAgregarEditarPeriodosSeg))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.lblDescripcion = New System.Windows.Forms.Label()
        Me.txtPeriodoID = New System.Windows.Forms.TextBox()
        Me.lblClaveDeManoDeObra = New System.Windows.Forms.Label()
        Me.lblCosto = New System.Windows.Forms.Label()
        Me.numDiasEnPeriodo = New System.Windows.Forms.NumericUpDown()
        Me.Panel2.SuspendLayout()
        CType(Me.numDiasEnPeriodo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmdAceptar)
        Me.Panel2.Controls.Add(Me.cmdCancelar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 89)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(455, 50)
        Me.Panel2.TabIndex = 6
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAceptar.Location = New System.Drawing.Point(278, 10)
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
        Me.cmdCancelar.Location = New System.Drawing.Point(358, 10)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(77, 26)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Location = New System.Drawing.Point(142, 33)
        Me.txtDescripcion.MaxLength = 100
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(304, 20)
        Me.txtDescripcion.TabIndex = 3
        '
        'lblDescripcion
        '
        Me.lblDescripcion.AutoSize = True
        Me.lblDescripcion.Location = New System.Drawing.Point(12, 36)
        Me.lblDescripcion.Name = "lblDescripcion"
        Me.lblDescripcion.Size = New System.Drawing.Size(63, 13)
        Me.lblDescripcion.TabIndex = 2
        Me.lblDescripcion.Text = "Descripción"
        '
        'txtPeriodoID
        '
        Me.txtPeriodoID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPeriodoID.Location = New System.Drawing.Point(142, 7)
        Me.txtPeriodoID.MaxLength = 10
        Me.txtPeriodoID.Name = "txtPeriodoID"
        Me.txtPeriodoID.Size = New System.Drawing.Size(95, 20)
        Me.txtPeriodoID.TabIndex = 1
        '
        'lblClaveDeManoDeObra
        '
        Me.lblClaveDeManoDeObra.AutoSize = True
        Me.lblClaveDeManoDeObra.Location = New System.Drawing.Point(12, 10)
        Me.lblClaveDeManoDeObra.Name = "lblClaveDeManoDeObra"
        Me.lblClaveDeManoDeObra.Size = New System.Drawing.Size(90, 13)
        Me.lblClaveDeManoDeObra.TabIndex = 0
        Me.lblClaveDeManoDeObra.Text = "Clave de Período"
        '
        'lblCosto
        '
        Me.lblCosto.AutoSize = True
        Me.lblCosto.Location = New System.Drawing.Point(12, 61)
        Me.lblCosto.Name = "lblCosto"
        Me.lblCosto.Size = New System.Drawing.Size(86, 13)
        Me.lblCosto.TabIndex = 4
        Me.lblCosto.Text = "Días en Período"
        '
        'numDiasEnPeriodo
        '
        Me.numDiasEnPeriodo.Location = New System.Drawing.Point(142, 59)
        Me.numDiasEnPeriodo.Maximum = New Decimal(New Integer() {32000, 0, 0, 0})
        Me.numDiasEnPeriodo.Name = "numDiasEnPeriodo"
        Me.numDiasEnPeriodo.Size = New System.Drawing.Size(96, 20)
        Me.numDiasEnPeriodo.TabIndex = 5
        Me.numDiasEnPeriodo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numDiasEnPeriodo.ThousandsSeparator = True
        '
        'frmAgregarEditarPeriodosSeg
        '
        Me.AcceptButton = Me.cmdAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(455, 139)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.lblDescripcion)
        Me.Controls.Add(Me.txtPeriodoID)
        Me.Controls.Add(Me.lblClaveDeManoDeObra)
        Me.Controls.Add(Me.lblCosto)
        Me.Controls.Add(Me.numDiasEnPeriodo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAgregarEditarPeriodosSeg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Periodo de Seguimiento"
        Me.Panel2.ResumeLayout(False)
        CType(Me.numDiasEnPeriodo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents lblDescripcion As System.Windows.Forms.Label
    Friend WithEvents txtPeriodoID As System.Windows.Forms.TextBox
    Friend WithEvents lblClaveDeManoDeObra As System.Windows.Forms.Label
    Friend WithEvents lblCosto As System.Windows.Forms.Label
    Friend WithEvents numDiasEnPeriodo As System.Windows.Forms.NumericUpDown
End Class
