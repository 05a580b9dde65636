<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReporteador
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReporteador))
        Me.fraHdrSecReporteador = New System.Windows.Forms.Panel()
        Me.lblHdrSecReporteador = New System.Windows.Forms.Label()
        Me.pnlPrincipal = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.cmdCargarPlantilla = New System.Windows.Forms.Button()
        Me.cmdEliminarPlantilla = New System.Windows.Forms.Button()
        Me.dgvSelPlantilla = New System.Windows.Forms.DataGridView()
        Me.Plantilla = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PlantillaID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ReporteID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNombreDePlatilla = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmdLimpiarPlantilla = New System.Windows.Forms.Button()
        Me.cmdEliminarTodoElFiltro = New System.Windows.Forms.Button()
        Me.lvFiltro = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmdGrabarPlantilla = New System.Windows.Forms.Button()
        Me.cmEliminarFiltro = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbOpcion = New System.Windows.Forms.ComboBox()
        Me.pnlCamposTexto = New System.Windows.Forms.Panel()
        Me.txtAString = New System.Windows.Forms.TextBox()
        Me.txtString = New System.Windows.Forms.TextBox()
        Me.cmdAgregarFiltro = New System.Windows.Forms.Button()
        Me.pnlCamposNumericos = New System.Windows.Forms.Panel()
        Me.txtANumero = New System.Windows.Forms.NumericUpDown()
        Me.txtNumero = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pnlCamposFechas = New System.Windows.Forms.Panel()
        Me.dtpAFecha = New System.Windows.Forms.DateTimePicker()
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.lblYValor = New System.Windows.Forms.Label()
        Me.lblValor = New System.Windows.Forms.Label()
        Me.cboOperadoRelacional = New System.Windows.Forms.ComboBox()
        Me.txtCriterio = New System.Windows.Forms.TextBox()
        Me.lvCamposDeTablas = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.pnlBotones = New System.Windows.Forms.Panel()
        Me.cmdCerrar = New System.Windows.Forms.Button()
        Me.cmdImprimir = New System.Windows.Forms.Button()
        Me.cmdVerRepEnPant = New System.Windows.Forms.Button()
        Me.CrystalReport11 = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Me.fraHdrSecReporteador.SuspendLayout()
        Me.pnlPrincipal.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dgvSelPlantilla, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnlCamposTexto.SuspendLayout()
        Me.pnlCamposNumericos.SuspendLayout()
        CType(Me.txtANumero, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumero, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCamposFechas.SuspendLayout()
        Me.pnlBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'fraHdrSecReporteador
        '
        Me.fraHdrSecReporteador.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.fraHdrSecReporteador.Controls.Add(Me.lblHdrSecReporteador)
        Me.fraHdrSecReporteador.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraHdrSecReporteador.Location = New System.Drawing.Point(0, 0)
        Me.fraHdrSecReporteador.Name = "fraHdrSecReporteador"
        Me.fraHdrSecReporteador.Size = New System.Drawing.Size(668, 46)
        Me.fraHdrSecReporteador.TabIndex = 1
        Me.fraHdrSecReporteador.Visible = False
        '
        'lblHdrSecReporteador
        '
        Me.lblHdrSecReporteador.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.lblHdrSecReporteador.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdrSecReporteador.ForeColor = System.Drawing.Color.White
        Me.lblHdrSecReporteador.Location = New System.Drawing.Point(6, 7)
        Me.lblHdrSecReporteador.Name = "lblHdrSecReporteador"
        Me.lblHdrSecReporteador.Size = New System.Drawing.Size(653, 39)
        Me.lblHdrSecReporteador.TabIndex = 0
        Me.lblHdrSecReporteador.Text = "Seleccione el fitro de información que desee y emita el reporte, tambien puede gr" & _
    "abar su filtro de información como una plantilla para uso posterior o simplement" & _
    "e seleccione una plantilla existente."
        Me.lblHdrSecReporteador.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlPrincipal
        '
        Me.pnlPrincipal.Controls.Add(Me.TabControl1)
        Me.pnlPrincipal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPrincipal.Location = New System.Drawing.Point(0, 46)
        Me.pnlPrincipal.Name = "pnlPrincipal"
        Me.pnlPrincipal.Size = New System.Drawing.Size(668, 489)
        Me.pnlPrincipal.TabIndex = 4
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(667, 444)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.cmdCargarPlantilla)
        Me.TabPage1.Controls.Add(Me.cmdEliminarPlantilla)
        Me.TabPage1.Controls.Add(Me.dgvSelPlantilla)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(659, 416)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Selección de Plantilla"
        '
        'cmdCargarPlantilla
        '
        Me.cmdCargarPlantilla.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCargarPlantilla.AutoSize = True
        Me.cmdCargarPlantilla.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdCargarPlantilla.Location = New System.Drawing.Point(546, 381)
        Me.cmdCargarPlantilla.Name = "cmdCargarPlantilla"
        Me.cmdCargarPlantilla.Size = New System.Drawing.Size(106, 29)
        Me.cmdCargarPlantilla.TabIndex = 2
        Me.cmdCargarPlantilla.Text = "Cargar Plantilla"
        Me.cmdCargarPlantilla.UseVisualStyleBackColor = True
        '
        'cmdEliminarPlantilla
        '
        Me.cmdEliminarPlantilla.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdEliminarPlantilla.AutoSize = True
        Me.cmdEliminarPlantilla.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdEliminarPlantilla.Location = New System.Drawing.Point(6, 381)
        Me.cmdEliminarPlantilla.Name = "cmdEliminarPlantilla"
        Me.cmdEliminarPlantilla.Size = New System.Drawing.Size(112, 29)
        Me.cmdEliminarPlantilla.TabIndex = 1
        Me.cmdEliminarPlantilla.Text = "Eliminar Plantilla"
        Me.cmdEliminarPlantilla.UseVisualStyleBackColor = True
        '
        'dgvSelPlantilla
        '
        Me.dgvSelPlantilla.AllowUserToAddRows = False
        Me.dgvSelPlantilla.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.dgvSelPlantilla.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvSelPlantilla.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvSelPlantilla.BackgroundColor = System.Drawing.Color.White
        Me.dgvSelPlantilla.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvSelPlantilla.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSelPlantilla.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Plantilla, Me.PlantillaID, Me.ReporteID})
        Me.dgvSelPlantilla.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.dgvSelPlantilla.GridColor = System.Drawing.Color.White
        Me.dgvSelPlantilla.Location = New System.Drawing.Point(5, 2)
        Me.dgvSelPlantilla.MultiSelect = False
        Me.dgvSelPlantilla.Name = "dgvSelPlantilla"
        Me.dgvSelPlantilla.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.dgvSelPlantilla.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvSelPlantilla.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSelPlantilla.ShowEditingIcon = False
        Me.dgvSelPlantilla.Size = New System.Drawing.Size(652, 373)
        Me.dgvSelPlantilla.StandardTab = True
        Me.dgvSelPlantilla.TabIndex = 0
        '
        'Plantilla
        '
        Me.Plantilla.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Plantilla.HeaderText = "Plantilla"
        Me.Plantilla.Name = "Plantilla"
        '
        'PlantillaID
        '
        Me.PlantillaID.HeaderText = "PlantillaID"
        Me.PlantillaID.Name = "PlantillaID"
        Me.PlantillaID.Visible = False
        '
        'ReporteID
        '
        Me.ReporteID.HeaderText = "ReporteID"
        Me.ReporteID.Name = "ReporteID"
        Me.ReporteID.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.txtNombreDePlatilla)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(659, 416)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Filtro de Información/Manejo de Plantillas"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 15)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Plantilla"
        '
        'txtNombreDePlatilla
        '
        Me.txtNombreDePlatilla.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNombreDePlatilla.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.txtNombreDePlatilla.Enabled = False
        Me.txtNombreDePlatilla.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtNombreDePlatilla.Location = New System.Drawing.Point(61, 9)
        Me.txtNombreDePlatilla.MaxLength = 100
        Me.txtNombreDePlatilla.Name = "txtNombreDePlatilla"
        Me.txtNombreDePlatilla.Size = New System.Drawing.Size(578, 23)
        Me.txtNombreDePlatilla.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.cmdLimpiarPlantilla)
        Me.GroupBox2.Controls.Add(Me.cmdEliminarTodoElFiltro)
        Me.GroupBox2.Controls.Add(Me.lvFiltro)
        Me.GroupBox2.Controls.Add(Me.cmdGrabarPlantilla)
        Me.GroupBox2.Controls.Add(Me.cmEliminarFiltro)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 240)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(649, 165)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Filtro de Selección"
        '
        'cmdLimpiarPlantilla
        '
        Me.cmdLimpiarPlantilla.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLimpiarPlantilla.Location = New System.Drawing.Point(539, 92)
        Me.cmdLimpiarPlantilla.Name = "cmdLimpiarPlantilla"
        Me.cmdLimpiarPlantilla.Size = New System.Drawing.Size(103, 29)
        Me.cmdLimpiarPlantilla.TabIndex = 3
        Me.cmdLimpiarPlantilla.Text = "Limpiar Plantilla"
        Me.cmdLimpiarPlantilla.UseVisualStyleBackColor = True
        '
        'cmdEliminarTodoElFiltro
        '
        Me.cmdEliminarTodoElFiltro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEliminarTodoElFiltro.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEliminarTodoElFiltro.Location = New System.Drawing.Point(539, 56)
        Me.cmdEliminarTodoElFiltro.Name = "cmdEliminarTodoElFiltro"
        Me.cmdEliminarTodoElFiltro.Size = New System.Drawing.Size(103, 29)
        Me.cmdEliminarTodoElFiltro.TabIndex = 2
        Me.cmdEliminarTodoElFiltro.Text = "Eliminar Todos"
        Me.cmdEliminarTodoElFiltro.UseVisualStyleBackColor = True
        '
        'lvFiltro
        '
        Me.lvFiltro.AllowColumnReorder = True
        Me.lvFiltro.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvFiltro.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lvFiltro.FullRowSelect = True
        Me.lvFiltro.GridLines = True
        Me.lvFiltro.LabelEdit = True
        Me.lvFiltro.LabelWrap = False
        Me.lvFiltro.Location = New System.Drawing.Point(8, 22)
        Me.lvFiltro.MultiSelect = False
        Me.lvFiltro.Name = "lvFiltro"
        Me.lvFiltro.ShowItemToolTips = True
        Me.lvFiltro.Size = New System.Drawing.Size(523, 132)
        Me.lvFiltro.TabIndex = 0
        Me.lvFiltro.UseCompatibleStateImageBehavior = False
        Me.lvFiltro.View = System.Windows.Forms.View.Details
        Me.lvFiltro.VirtualListSize = 2
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Campo"
        Me.ColumnHeader2.Width = 200
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Operador"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Valor"
        Me.ColumnHeader4.Width = 200
        '
        'cmdGrabarPlantilla
        '
        Me.cmdGrabarPlantilla.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGrabarPlantilla.Location = New System.Drawing.Point(539, 127)
        Me.cmdGrabarPlantilla.Name = "cmdGrabarPlantilla"
        Me.cmdGrabarPlantilla.Size = New System.Drawing.Size(103, 29)
        Me.cmdGrabarPlantilla.TabIndex = 4
        Me.cmdGrabarPlantilla.Text = "Grabar Plantilla"
        Me.cmdGrabarPlantilla.UseVisualStyleBackColor = True
        '
        'cmEliminarFiltro
        '
        Me.cmEliminarFiltro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmEliminarFiltro.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmEliminarFiltro.Location = New System.Drawing.Point(539, 20)
        Me.cmEliminarFiltro.Name = "cmEliminarFiltro"
        Me.cmEliminarFiltro.Size = New System.Drawing.Size(103, 29)
        Me.cmEliminarFiltro.TabIndex = 1
        Me.cmEliminarFiltro.Text = "Eliminar Selec."
        Me.cmEliminarFiltro.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cmbOpcion)
        Me.GroupBox1.Controls.Add(Me.pnlCamposTexto)
        Me.GroupBox1.Controls.Add(Me.cmdAgregarFiltro)
        Me.GroupBox1.Controls.Add(Me.pnlCamposNumericos)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.pnlCamposFechas)
        Me.GroupBox1.Controls.Add(Me.lblYValor)
        Me.GroupBox1.Controls.Add(Me.lblValor)
        Me.GroupBox1.Controls.Add(Me.cboOperadoRelacional)
        Me.GroupBox1.Controls.Add(Me.txtCriterio)
        Me.GroupBox1.Controls.Add(Me.lvCamposDeTablas)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 39)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(649, 195)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Crear Filtro"
        '
        'cmbOpcion
        '
        Me.cmbOpcion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbOpcion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOpcion.FormattingEnabled = True
        Me.cmbOpcion.Items.AddRange(New Object() {"And", "Or"})
        Me.cmbOpcion.Location = New System.Drawing.Point(450, 120)
        Me.cmbOpcion.Name = "cmbOpcion"
        Me.cmbOpcion.Size = New System.Drawing.Size(23, 23)
        Me.cmbOpcion.TabIndex = 5
        Me.cmbOpcion.Visible = False
        '
        'pnlCamposTexto
        '
        Me.pnlCamposTexto.Controls.Add(Me.txtAString)
        Me.pnlCamposTexto.Controls.Add(Me.txtString)
        Me.pnlCamposTexto.Location = New System.Drawing.Point(418, 83)
        Me.pnlCamposTexto.Name = "pnlCamposTexto"
        Me.pnlCamposTexto.Size = New System.Drawing.Size(154, 69)
        Me.pnlCamposTexto.TabIndex = 4
        '
        'txtAString
        '
        Me.txtAString.Location = New System.Drawing.Point(7, 38)
        Me.txtAString.MaxLength = 100
        Me.txtAString.Name = "txtAString"
        Me.txtAString.Size = New System.Drawing.Size(137, 23)
        Me.txtAString.TabIndex = 1
        Me.txtAString.Visible = False
        '
        'txtString
        '
        Me.txtString.Location = New System.Drawing.Point(7, 8)
        Me.txtString.MaxLength = 100
        Me.txtString.Name = "txtString"
        Me.txtString.Size = New System.Drawing.Size(137, 23)
        Me.txtString.TabIndex = 0
        '
        'cmdAgregarFiltro
        '
        Me.cmdAgregarFiltro.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAgregarFiltro.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAgregarFiltro.Location = New System.Drawing.Point(530, 124)
        Me.cmdAgregarFiltro.Name = "cmdAgregarFiltro"
        Me.cmdAgregarFiltro.Size = New System.Drawing.Size(103, 28)
        Me.cmdAgregarFiltro.TabIndex = 6
        Me.cmdAgregarFiltro.Text = "Agregar Filtro"
        Me.cmdAgregarFiltro.UseVisualStyleBackColor = True
        '
        'pnlCamposNumericos
        '
        Me.pnlCamposNumericos.Controls.Add(Me.txtANumero)
        Me.pnlCamposNumericos.Controls.Add(Me.txtNumero)
        Me.pnlCamposNumericos.Location = New System.Drawing.Point(440, 59)
        Me.pnlCamposNumericos.Name = "pnlCamposNumericos"
        Me.pnlCamposNumericos.Size = New System.Drawing.Size(154, 69)
        Me.pnlCamposNumericos.TabIndex = 3
        Me.pnlCamposNumericos.Visible = False
        '
        'txtANumero
        '
        Me.txtANumero.DecimalPlaces = 2
        Me.txtANumero.Location = New System.Drawing.Point(6, 37)
        Me.txtANumero.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.txtANumero.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.txtANumero.Name = "txtANumero"
        Me.txtANumero.Size = New System.Drawing.Size(137, 23)
        Me.txtANumero.TabIndex = 1
        Me.txtANumero.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtANumero.Visible = False
        '
        'txtNumero
        '
        Me.txtNumero.DecimalPlaces = 2
        Me.txtNumero.Location = New System.Drawing.Point(6, 7)
        Me.txtNumero.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.txtNumero.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Size = New System.Drawing.Size(137, 23)
        Me.txtNumero.TabIndex = 0
        Me.txtNumero.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 165)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 15)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Criterio"
        '
        'pnlCamposFechas
        '
        Me.pnlCamposFechas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCamposFechas.Controls.Add(Me.dtpAFecha)
        Me.pnlCamposFechas.Controls.Add(Me.dtpFecha)
        Me.pnlCamposFechas.Location = New System.Drawing.Point(489, 44)
        Me.pnlCamposFechas.Name = "pnlCamposFechas"
        Me.pnlCamposFechas.Size = New System.Drawing.Size(155, 69)
        Me.pnlCamposFechas.TabIndex = 2
        Me.pnlCamposFechas.Visible = False
        '
        'dtpAFecha
        '
        Me.dtpAFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpAFecha.Location = New System.Drawing.Point(8, 38)
        Me.dtpAFecha.Name = "dtpAFecha"
        Me.dtpAFecha.Size = New System.Drawing.Size(137, 23)
        Me.dtpAFecha.TabIndex = 1
        Me.dtpAFecha.Visible = False
        '
        'dtpFecha
        '
        Me.dtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFecha.Location = New System.Drawing.Point(8, 8)
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Size = New System.Drawing.Size(137, 23)
        Me.dtpFecha.TabIndex = 0
        '
        'lblYValor
        '
        Me.lblYValor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblYValor.AutoSize = True
        Me.lblYValor.Location = New System.Drawing.Point(448, 90)
        Me.lblYValor.Name = "lblYValor"
        Me.lblYValor.Size = New System.Drawing.Size(42, 15)
        Me.lblYValor.TabIndex = 7
        Me.lblYValor.Text = "y Valor"
        Me.lblYValor.Visible = False
        '
        'lblValor
        '
        Me.lblValor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblValor.AutoSize = True
        Me.lblValor.Location = New System.Drawing.Point(448, 59)
        Me.lblValor.Name = "lblValor"
        Me.lblValor.Size = New System.Drawing.Size(33, 15)
        Me.lblValor.TabIndex = 6
        Me.lblValor.Text = "Valor"
        '
        'cboOperadoRelacional
        '
        Me.cboOperadoRelacional.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboOperadoRelacional.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOperadoRelacional.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboOperadoRelacional.FormattingEnabled = True
        Me.cboOperadoRelacional.Items.AddRange(New Object() {"Igual a", "Mayor que", "Mayor o igual que ", "Menor que", "Menor o igual que ", "Diferente a", "Entre"})
        Me.cboOperadoRelacional.Location = New System.Drawing.Point(451, 18)
        Me.cboOperadoRelacional.Name = "cboOperadoRelacional"
        Me.cboOperadoRelacional.Size = New System.Drawing.Size(183, 23)
        Me.cboOperadoRelacional.TabIndex = 1
        '
        'txtCriterio
        '
        Me.txtCriterio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCriterio.Enabled = False
        Me.txtCriterio.Location = New System.Drawing.Point(56, 158)
        Me.txtCriterio.Name = "txtCriterio"
        Me.txtCriterio.Size = New System.Drawing.Size(577, 23)
        Me.txtCriterio.TabIndex = 7
        '
        'lvCamposDeTablas
        '
        Me.lvCamposDeTablas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvCamposDeTablas.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvCamposDeTablas.FullRowSelect = True
        Me.lvCamposDeTablas.HideSelection = False
        Me.lvCamposDeTablas.Location = New System.Drawing.Point(5, 18)
        Me.lvCamposDeTablas.MultiSelect = False
        Me.lvCamposDeTablas.Name = "lvCamposDeTablas"
        Me.lvCamposDeTablas.Size = New System.Drawing.Size(438, 134)
        Me.lvCamposDeTablas.TabIndex = 0
        Me.lvCamposDeTablas.UseCompatibleStateImageBehavior = False
        Me.lvCamposDeTablas.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Campo"
        Me.ColumnHeader1.Width = 500
        '
        'pnlBotones
        '
        Me.pnlBotones.Controls.Add(Me.cmdCerrar)
        Me.pnlBotones.Controls.Add(Me.cmdImprimir)
        Me.pnlBotones.Controls.Add(Me.cmdVerRepEnPant)
        Me.pnlBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotones.Location = New System.Drawing.Point(0, 493)
        Me.pnlBotones.Name = "pnlBotones"
        Me.pnlBotones.Size = New System.Drawing.Size(668, 42)
        Me.pnlBotones.TabIndex = 0
        '
        'cmdCerrar
        '
        Me.cmdCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCerrar.Location = New System.Drawing.Point(550, 6)
        Me.cmdCerrar.Name = "cmdCerrar"
        Me.cmdCerrar.Size = New System.Drawing.Size(106, 29)
        Me.cmdCerrar.TabIndex = 0
        Me.cmdCerrar.Text = "Cerrar"
        Me.cmdCerrar.UseVisualStyleBackColor = True
        '
        'cmdImprimir
        '
        Me.cmdImprimir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdImprimir.Location = New System.Drawing.Point(426, 6)
        Me.cmdImprimir.Name = "cmdImprimir"
        Me.cmdImprimir.Size = New System.Drawing.Size(115, 29)
        Me.cmdImprimir.TabIndex = 2
        Me.cmdImprimir.Text = "Imprimir Reporte"
        Me.cmdImprimir.UseVisualStyleBackColor = True
        Me.cmdImprimir.Visible = False
        '
        'cmdVerRepEnPant
        '
        Me.cmdVerRepEnPant.Location = New System.Drawing.Point(7, 8)
        Me.cmdVerRepEnPant.Name = "cmdVerRepEnPant"
        Me.cmdVerRepEnPant.Size = New System.Drawing.Size(149, 29)
        Me.cmdVerRepEnPant.TabIndex = 1
        Me.cmdVerRepEnPant.Text = "Ver Reporte en Pantalla"
        Me.cmdVerRepEnPant.UseVisualStyleBackColor = True
        '
        'frmReporteador
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCerrar
        Me.ClientSize = New System.Drawing.Size(668, 535)
        Me.Controls.Add(Me.pnlBotones)
        Me.Controls.Add(Me.pnlPrincipal)
        Me.Controls.Add(Me.fraHdrSecReporteador)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmReporteador"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reporteador"
        Me.fraHdrSecReporteador.ResumeLayout(False)
        Me.pnlPrincipal.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.dgvSelPlantilla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnlCamposTexto.ResumeLayout(False)
        Me.pnlCamposTexto.PerformLayout()
        Me.pnlCamposNumericos.ResumeLayout(False)
        CType(Me.txtANumero, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumero, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCamposFechas.ResumeLayout(False)
        Me.pnlBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents fraHdrSecReporteador As System.Windows.Forms.Panel
    Friend WithEvents pnlPrincipal As System.Windows.Forms.Panel
    Friend WithEvents pnlBotones As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents cmdCargarPlantilla As System.Windows.Forms.Button
    Friend WithEvents cmdEliminarPlantilla As System.Windows.Forms.Button
    Friend WithEvents dgvSelPlantilla As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents cmdVerRepEnPant As System.Windows.Forms.Button
    Friend WithEvents cmdCerrar As System.Windows.Forms.Button
    Friend WithEvents cmdImprimir As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lvCamposDeTablas As System.Windows.Forms.ListView
    Friend WithEvents cmdGrabarPlantilla As System.Windows.Forms.Button
    Friend WithEvents cmEliminarFiltro As System.Windows.Forms.Button
    Friend WithEvents cmdAgregarFiltro As System.Windows.Forms.Button
    Friend WithEvents txtCriterio As System.Windows.Forms.TextBox
    Friend WithEvents cboOperadoRelacional As System.Windows.Forms.ComboBox
    Friend WithEvents lblYValor As System.Windows.Forms.Label
    Friend WithEvents lblValor As System.Windows.Forms.Label
    Friend WithEvents pnlCamposFechas As System.Windows.Forms.Panel
    Friend WithEvents dtpAFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNombreDePlatilla As System.Windows.Forms.TextBox
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents pnlCamposTexto As System.Windows.Forms.Panel
    Friend WithEvents txtAString As System.Windows.Forms.TextBox
    Friend WithEvents txtString As System.Windows.Forms.TextBox
    Friend WithEvents pnlCamposNumericos As System.Windows.Forms.Panel
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdEliminarTodoElFiltro As System.Windows.Forms.Button
    Friend WithEvents cmdLimpiarPlantilla As System.Windows.Forms.Button
    Friend WithEvents cmbOpcion As System.Windows.Forms.ComboBox
    Public WithEvents lvFiltro As System.Windows.Forms.ListView
    Friend WithEvents txtNumero As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtANumero As System.Windows.Forms.NumericUpDown
    Friend WithEvents CrystalReport11 As CrystalDecisions.CrystalReports.Engine.ReportDocument
    Friend WithEvents Plantilla As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PlantillaID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReporteID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblHdrSecReporteador As System.Windows.Forms.Label
End Class
