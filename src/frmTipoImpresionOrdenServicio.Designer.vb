<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTipoImpresionOrdenServicio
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
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.gbFormato = New System.Windows.Forms.GroupBox()
        Me.radOrdenRecepcion = New System.Windows.Forms.RadioButton()
        Me.radOrdenEntrega = New System.Windows.Forms.RadioButton()
        Me.Panel2.SuspendLayout()
        Me.gbFormato.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmdAceptar)
        Me.Panel2.Controls.Add(Me.cmdCancelar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 96)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(334, 45)
        Me.Panel2.TabIndex = 1
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.Location = New System.Drawing.Point(160, 9)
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
        Me.cmdCancelar.Location = New System.Drawing.Point(242, 9)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(80, 27)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'gbFormato
        '
        Me.gbFormato.Controls.Add(Me.radOrdenRecepcion)
        Me.gbFormato.Controls.Add(Me.radOrdenEntrega)
        Me.gbFormato.Location = New System.Drawing.Point(12, 9)
        Me.gbFormato.Name = "gbFormato"
        Me.gbFormato.Size = New System.Drawing.Size(310, 78)
        Me.gbFormato.TabIndex = 0
        Me.gbFormato.TabStop = False
        Me.gbFormato.Text = "Formato de Impresión"
        '
        'radOrdenRecepcion
        '
        Me.radOrdenRecepcion.AutoSize = True
        Me.radOrdenRecepcion.Checked = True
        Me.radOrdenRecepcion.Location = New System.Drawing.Point(15, 22)
        Me.radOrdenRecepcion.Name = "radOrdenRecepcion"
        Me.radOrdenRecepcion.Size = New System.Drawing.Size(232, 19)
        Me.radOrdenRecepcion.TabIndex = 0
        Me.radOrdenRecepcion.TabStop = True
        Me.radOrdenRecepcion.Text = "Recepción (copia para el cliente)"
        Me.radOrdenRecepcion.UseVisualStyleBackColor = True
        '
        'radOrdenEntrega
        '
        Me.radOrdenEntrega.AutoSize = True
        Me.radOrdenEntrega.Location = New System.Drawing.Point(15, 47)
        Me.radOrdenEntrega.Name = "radOrdenEntrega"
        Me.radOrdenEntrega.Size = New System.Drawing.Size(203, 19)
        Me.radOrdenEntrega.TabIndex = 1
        Me.radOrdenEntrega.Text = "Entrega del vehículo"
        Me.radOrdenEntrega.UseVisualStyleBackColor = True
        '
        'frmTipoImpresionOrdenServicio
        '
        Me.AcceptButton = Me.cmdAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(334, 141)
        Me.Controls.Add(Me.gbFormato)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTipoImpresionOrdenServicio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Imprimir Orden de Servicio"
        Me.Panel2.ResumeLayout(False)
        Me.gbFormato.ResumeLayout(False)
        Me.gbFormato.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents gbFormato As System.Windows.Forms.GroupBox
    Friend WithEvents radOrdenRecepcion As System.Windows.Forms.RadioButton
    Friend WithEvents radOrdenEntrega As System.Windows.Forms.RadioButton
End Class
