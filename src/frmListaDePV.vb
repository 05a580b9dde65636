' Shows the rows of a caller-supplied MySQL query in a grid as a pick list, lets the user narrow
' them by typing text matched against one text column, and hands back the first two cells of the
' chosen row. The caller sets ConsultaDeSeleccion, NombreDeConsulta and any AnchoColumna widths
' before the form loads. Load runs the query once through clsConexionABaseDeDatos, wraps the
' result in the shared DataView and fills the search combo with column names. Activation and
' changes to the search text or combo go through RefrescarGrid, EjecutarFiltro and ArmarFiltro,
' which rewrite the DataView's RowFilter, so filtering never goes back to the database. Selecting
' by button, Enter or double-click ends in RegresarValor, which fills ValorDeRetorno and
' SegundoValorDeRetorno and closes the form, after which the caller reads them together with
' AccionSeleccionada.
Imports MySql.Data.MySqlClient
Imports System.Data.DataSet
Imports System.Data.SqlClient

Public Class frmListaDePV

    Dim objConnection As MySqlConnection
    Dim objSql As New clsConexionABaseDeDatos
    Dim strStringDeconeccion As String
    Dim strConsultaDeSeleccion As String
    ''' <summary>
    ''' View over the query result that the grid is bound to; the search box changes its RowFilter,
    ''' and its Table supplies each column's data type.
    ''' </summary>
    Dim objDataView As New DataView
    Dim strTipoDeBusqueda As String
    ''' <summary>
    ''' Full type name, such as "System.String", of the column being searched; ArmarFiltro builds a
    ''' condition only when it is "System.String".
    ''' </summary>
    Dim strTipoDeDato As String
    Dim strValorDeRetorno As String
    Dim strSegundoValorDeRetorno As String
    ''' <summary>
    ''' Set True when a row's values are returned and False on cancel.
    ''' </summary>
    Dim blnSeValida As Boolean
    Dim intAnchoColumna1 As Integer
    Dim intAnchoColumna2 As Integer
    Dim intAnchoColumna3 As Integer
    Dim intAnchoColumna4 As Integer
    Dim intAnchoColumna5 As Integer
    Dim strNombreDeConsulta As String
    Dim strAccionSeleccionada As String
    ''' <summary>
    ''' Carries the KeyDown verdict on the current key over to the KeyPress event that follows it.
    ''' </summary>
    Dim blnEsCaracterPermitido As Boolean

    ''' <summary>
    ''' Set to "Seleccionar" or "Cancelar" by the buttons; closing the form any other way leaves
    ''' whatever value it already had.
    ''' </summary>
    Property AccionSeleccionada() As String
        Get
            AccionSeleccionada = strAccionSeleccionada
        End Get
        Set(ByVal Valor As String)
            strAccionSeleccionada = Valor
        End Set
    End Property

    Property StringDeconeccion() As String
        Get
            StringDeconeccion = strStringDeconeccion
        End Get
        Set(ByVal Valor As String)
            strStringDeconeccion = Valor
        End Set
    End Property

    Property NombreDeConsulta() As String
        Get
            NombreDeConsulta = strNombreDeConsulta
        End Get
        Set(ByVal Valor As String)
            strNombreDeConsulta = Valor
        End Set
    End Property

    ''' <summary>
    ''' SQL text that Load runs once, so it must be set before the form is shown.
    ''' </summary>
    Property ConsultaDeSeleccion() As String
        Get
            ConsultaDeSeleccion = strConsultaDeSeleccion
        End Get
        Set(ByVal Valor As String)
            strConsultaDeSeleccion = Valor
        End Set
    End Property

    ''' <summary>
    ''' First cell of the chosen row after a selection, or empty text when the grid has no rows;
    ''' cancelling leaves it unchanged.
    ''' </summary>
    Property ValorDeRetorno() As String
        Get
            ValorDeRetorno = strValorDeRetorno
        End Get
        Set(ByVal Valor As String)
            strValorDeRetorno = Valor
        End Set
    End Property

    Property SegundoValorDeRetorno() As String
        Get
            SegundoValorDeRetorno = strSegundoValorDeRetorno
        End Get
        Set(ByVal Valor As String)
            strSegundoValorDeRetorno = Valor
        End Set
    End Property

    ''' <summary>
    ''' Widths for the first five columns; a value above zero replaces the width Load would
    ''' otherwise give, and zero keeps the default.
    ''' </summary>
    Property AnchoColumna1() As Integer
        Get
            AnchoColumna1 = intAnchoColumna1
        End Get
        Set(ByVal Valor As Integer)
            intAnchoColumna1 = Valor
        End Set
    End Property

    Property AnchoColumna2() As Integer
        Get
            AnchoColumna2 = intAnchoColumna2
        End Get
        Set(ByVal Valor As Integer)
            intAnchoColumna2 = Valor
        End Set
    End Property

    Property AnchoColumna3() As Integer
        Get
            AnchoColumna3 = intAnchoColumna3
        End Get
        Set(ByVal Valor As Integer)
            intAnchoColumna3 = Valor
        End Set
    End Property

    Property AnchoColumna4() As Integer
        Get
            AnchoColumna4 = intAnchoColumna4
        End Get
        Set(ByVal Valor As Integer)
            intAnchoColumna4 = Valor
        End Set
    End Property

    Property AnchoColumna5() As Integer
        Get
            AnchoColumna5 = intAnchoColumna5
        End Get
        Set(ByVal Valor As Integer)
            intAnchoColumna5 = Valor
        End Set
    End Property


    '****************************************************************************************************************************
    '***************************************************EJECUTAR FILTRO**********************************************************
    '****************************************************************************************************************************
    'Acciones.- Esta funcion se encarga de ejecutar realmente el filtro que se va a aplicar al grid
    '****************************************************************************************************************************
    Private Sub EjecutarFiltro()
        ' An empty string as RowFilter removes any filter, so non-text search types show every
        ' row.
        objDataView.RowFilter = ArmarFiltro()
    End Sub

    '****************************************************************************************************************************
    '***************************************************ARMAR FILTRO*************************************************************
    '****************************************************************************************************************************
    'Acciones.- Se encarga de generar o armar el filtro a ejecutar
    '****************************************************************************************************************************
    Private Function ArmarFiltro() As String
        Dim strFiltro As String = ""
        ' Reset on each call, so combo text that matches neither option falls back to a
        ' starts-with pattern.
        strTipoDeBusqueda = ""

        If strTipoDeDato = "System.String" Then
            If cboTipoDeBusqueda.Text = "Que empiece con" Then
                strTipoDeBusqueda = ""
            ElseIf cboTipoDeBusqueda.Text = "Que contenga" Then
                strTipoDeBusqueda = "%"
            End If
            ' Builds a DataView Like expression: the column name is bracketed with any ] escaped
            ' by a backslash, and quotes in the typed text are doubled. For column Nombre, text
            ' O'Brien and "Que contenga" this gives [Nombre] Like '%O''Brien%'; with "Que empiece
            ' con" it gives [Nombre] Like 'O''Brien%'. Trim drops leading and trailing spaces the
            ' user typed.
            strFiltro = "[" & Replace(Trim(cboBuscarPor.Text), "]", "\]") & "] Like '" & strTipoDeBusqueda & Replace(Trim(txtTextoABuscar.Text), "'", "''") & "%'"
        ElseIf strTipoDeDato = "System.DateTime" Then
            ' Date and number columns get no condition, so the whole list stays visible.
            strFiltro = ""
            strTipoDeBusqueda = ""
        ElseIf strTipoDeDato = "System.Double" Then
            strFiltro = ""
            strTipoDeBusqueda = ""
        ElseIf strTipoDeDato = "System.Int32" Then
            strFiltro = ""
            strTipoDeBusqueda = ""
        End If

        ArmarFiltro = strFiltro
        ' The label shows the expression just built.
        Label1.Text = strFiltro
    End Function

    '****************************************************************************************************************************
    '***************************************************REFRESCAR GRID***********************************************************
    '****************************************************************************************************************************
    Private Sub RefrescarGrid()
        EjecutarFiltro()
        ' Focus returns to the search box so typing can continue after the grid changes.
        txtTextoABuscar.Focus()
    End Sub

    '****************************************************************************************************************************
    '***************************************************OBTENER TIPO DE DATOS DE DATAGRID VIEW***********************************
    '****************************************************************************************************************************
    'Acciones.- Esta funcion se encarga de obtener el tipo de dato de una columna del DataGrid
    '****************************************************************************************************************************
    Private Function ObtenerTipoDeDatoDeColumna(ByVal NumDeColumna As Integer) As String
        Dim strTipoDato As String

        strTipoDato = objDataView.Table.Columns(DataGridView1.Columns(NumDeColumna).Name).DataType.ToString
        ObtenerTipoDeDatoDeColumna = strTipoDato
    End Function

    '****************************************************************************************************************************
    '***************************************************REGRESAR VALOR***********************************************************
    '****************************************************************************************************************************
    'Acciones.- Esta funcion se encarga de regresar el valor de una fila seleccionada en el grid
    '****************************************************************************************************************************
    Private Sub RegresarValor()
        blnSeValida = True

        ' Reads cells 0 and 1 of the first selected row only.
        If DataGridView1.RowCount > 0 Then
            ValorDeRetorno = Convert.ToString(DataGridView1.SelectedRows(0).Cells(0).Value)
            SegundoValorDeRetorno = Convert.ToString(DataGridView1.SelectedRows(0).Cells(1).Value)
        Else
            ValorDeRetorno = ""
            SegundoValorDeRetorno = ""
        End If

        ' Closing hands control back to the caller, which then reads the return properties.
        Me.Close()
    End Sub

    Private Sub frmListaDePV_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Activated fires after Load and again each time the form regains focus, so the current
        ' filter is reapplied each time.
        RefrescarGrid()
    End Sub

    '****************************************************************************************************************************
    '***************************************************FORM LOAD****************************************************************
    '****************************************************************************************************************************
    Private Sub frmListaDePV_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim intNumCol As Integer
        Dim strTipoDato As String

        ' The form's title is the caller-supplied query name.
        Me.Text = Trim(NombreDeConsulta)

        objSql.ConectarBD()
        ' The query result is loaded into memory once; later filtering works only on this copy.
        objDataView = New DataView(objSql.ObtenerDatos(ConsultaDeSeleccion))
        With DataGridView1
            .AutoGenerateColumns = True
            .DataSource = objDataView
            For intCont As Integer = 0 To .ColumnCount - 1
                ' Default widths are 100 for the first column and 150 for the rest; type-based and
                ' caller-supplied widths below override them.
                .Columns(intCont).Width = IIf(intCont = 0, 100, 150)
            Next
            ' With exactly two columns, the second stretches to fill the grid's remaining width.
            If .ColumnCount = 2 Then
                'Se ajusta a la columna a la izquieda , de momento no es auto espaciable por un bug'
                .Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End If
        End With
        cboBuscarPor.Items.Clear()

        'Loop cada columna para establecer la propiedad, y agregarla a 
        'el combo box
        For intNumCol = 0 To (DataGridView1.Columns.Count - 1)
            strTipoDato = objDataView.Table.Columns(intNumCol).DataType.ToString
            ' Only text columns are offered in the combo, listed by their header text.
            If strTipoDato = "System.String" Then
                cboBuscarPor.Items.Add(DataGridView1.Columns(intNumCol).HeaderText)
            End If
            ' Numeric columns are right-aligned, shown with two decimals and group separators
            ' (N2), and narrowed to 100. Integers get N2 too, so in an English culture 1500 shows
            ' as 1,500.00.
            If strTipoDato = "System.Single" Then
                DataGridView1.Columns(intNumCol).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                DataGridView1.Columns(intNumCol).DefaultCellStyle.Format = "N2"
                DataGridView1.Columns(intNumCol).Width = 100
            ElseIf strTipoDato = "System.Double" Then
                DataGridView1.Columns(intNumCol).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                'Es el formato en que quieren que salga
                DataGridView1.Columns(intNumCol).DefaultCellStyle.Format = "N2"
                DataGridView1.Columns(intNumCol).Width = 100
            ElseIf strTipoDato = "System.Int32" Then
                DataGridView1.Columns(intNumCol).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                DataGridView1.Columns(intNumCol).DefaultCellStyle.Format = "N2"
                DataGridView1.Columns(intNumCol).Width = 100
            ElseIf strTipoDato = "System.DateTime" Then
                ' Dates are only narrowed to 100 and keep the default display format.
                DataGridView1.Columns(intNumCol).Width = 100
            ElseIf ObtenerTipoDeDatoDeColumna(intNumCol) = "System.Byte[]" Then
                'Se deja de importar pues se obtuvo la campo imagen
            End If
        Next intNumCol

        ' These run after the type-based widths, so a caller-supplied width wins; AnchoColumna1 to
        ' AnchoColumna5 map to columns 0 to 4.
        If DataGridView1.Columns.Count > 0 Then
            If intAnchoColumna1 > 0 Then
                DataGridView1.Columns(0).Width = intAnchoColumna1
            End If
            If intAnchoColumna2 > 0 Then
                DataGridView1.Columns(1).Width = intAnchoColumna2
            End If
            If intAnchoColumna3 > 0 Then
                DataGridView1.Columns(2).Width = intAnchoColumna3
            End If
            If intAnchoColumna4 > 0 Then
                DataGridView1.Columns(3).Width = intAnchoColumna4
            End If
            If intAnchoColumna5 > 0 Then
                DataGridView1.Columns(4).Width = intAnchoColumna5
            End If
        End If
        ' The type is taken from column 0 first; selecting a text column in the combo below then
        ' sets it to text.
        strTipoDeDato = ObtenerTipoDeDatoDeColumna(0)
        ' Starts the search on the first text column listed, with contains-matching and an empty
        ' search box.
        cboBuscarPor.Text = cboBuscarPor.Items(0)
        cboTipoDeBusqueda.Text = "Que contenga"
        txtTextoABuscar.Text = ""
        txtTextoABuscar.Focus()
        ' The connection is closed once loading is done, because filtering after Load works on the
        ' in-memory view.
        objSql.CerrarBD()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        ' Cancelling marks the action and blnSeValida but leaves the return values as they were
        ' before the form opened.
        AccionSeleccionada = "Cancelar"
        blnSeValida = False
        Me.Close()
    End Sub

    Private Sub DataGridView1_CellContentDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        RegresarValor()
    End Sub

    '****************************************************************************************************************************
    '***************************************************TEXT CHANGED*************************************************************
    '****************************************************************************************************************************
    'Acciones.- Cada vez que se presiona una tecla en el control de texto
    '****************************************************************************************************************************
    Private Sub txtTextoABuscar_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RefrescarGrid()
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtTextoABuscar.Text = ""
        RefrescarGrid()
    End Sub

    Private Sub DataGridView1_ColumnHeaderMouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs)
        strTipoDeDato = ObtenerTipoDeDatoDeColumna(e.ColumnIndex)
        If strTipoDeDato = "System.DateTime" Then
            txtTextoABuscar.Enabled = False
        Else
            txtTextoABuscar.Enabled = True
        End If
        cboBuscarPor.Text = DataGridView1.Columns(e.ColumnIndex).Name
        RefrescarGrid()
    End Sub

    Private Sub cmdSeleccionar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSeleccionar.Click
        ' Enter in the grid and a grid double-click also come through here.
        AccionSeleccionada = "Seleccionar"
        RegresarValor()
    End Sub

    Private Sub txtTextoABuscar_TextChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTextoABuscar.TextChanged
        RefrescarGrid()
    End Sub

    Private Sub cboBuscarPor_SelectedIndexChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboBuscarPor.SelectedIndexChanged
        ' The combo only lists text columns, so the selected column is always text.
        strTipoDeDato = "System.String"
        ' Clearing the text refreshes through TextChanged only when the box held text, so the
        ' explicit refresh below covers the case where it was already empty.
        txtTextoABuscar.Text = ""
        RefrescarGrid()
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        ' Enter picks the current row just as the Seleccionar button does.
        If e.KeyCode = Keys.Enter Then
            cmdSeleccionar_Click(sender, e)
        End If
    End Sub

    Private Sub DataGridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.DoubleClick
        cmdSeleccionar_Click(sender, e)
        RegresarValor()
    End Sub

    '****************************************************************************************************************************
    '***************************************************KEY DOWN*****************************************************************
    '****************************************************************************************************************************
    'Acciones.- Cuando se presiona cualquier tecla en el campo de busqueda
    '****************************************************************************************************************************
    Private Sub txtTextoABuscar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTextoABuscar.KeyDown
        ' Reset for every key, so one blocked key does not block the next one.
        blnEsCaracterPermitido = True
        ' When CaracterEsComillaSencilla returns True the key is flagged so the following KeyPress
        ' rejects it; the check happens here because KeyDown fires before KeyPress.
        If CaracterEsComillaSencilla(sender, e) = True Then
            blnEsCaracterPermitido = False
        End If
    End Sub
    '****************************************************************************************************************************
    '***************************************************KEY PRESS*****************************************************************
    '****************************************************************************************************************************
    'Acciones.- Cuando se esta escribiendo en el cuadro de texto y verifica el caracter que se presiono
    '****************************************************************************************************************************
    Private Sub txtTextoABuscar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTextoABuscar.KeyPress
        ' Handled = True keeps the pending character out of the text box, so it never reaches
        ' TextChanged or the filter.
        If blnEsCaracterPermitido = False Then
            ' Marcar dicha tecla presionada como manejada
            e.Handled() = True
        End If
    End Sub
End Class
