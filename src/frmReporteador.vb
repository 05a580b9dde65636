' Lets a user build record-selection filters for a Crystal Reports document, save and reload them
' as named templates in the PlantillasRepHdr and PlantillasRepDet tables, and preview the filtered
' report. The caller must assign ReporteActual and ReporteIDActual before the form loads, because
' Load fills the field list from the report's tables and the template grid from ReporteIDActual.
' Picking a field, an operator or a value rebuilds a preview criterion in txtCriterio. Adding a
' filter copies the last built operator and value into a row of lvFiltro, whose Tag holds the
' field's value type. The rows of lvFiltro become either saved template details or, on preview,
' the report's selection formula.
Imports System.IO
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared


Public Class frmReporteador
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by the template grid and the report preview: the preview fills it with report data,
    ''' then it is cleared and reloaded with template headers.
    ''' </summary>
    Private objDataSet As New dsVistasBaseDatos
    ''' <summary>
    ''' Rebuilt over the PlantillasRepHdr table on each CargarDatosADataSet and bound to the grid;
    ''' InsertarPlantilla adds its in-memory row through this view.
    ''' </summary>
    Private objDataView As New DataView

#Region "Propiedades, Variables Privadas"
    ''' <summary>
    ''' Load reads this report's tables, so it must be set before the form is shown; the preview
    ''' also sets its data source and selection formula.
    ''' </summary>
    Public Property ReporteActual() As ReportDocument
        Get
            Return _cryReporteActual
        End Get
        Set(value As ReportDocument)
            _cryReporteActual = value
        End Set
    End Property
    Private _cryReporteActual As ReportDocument
    ''' <summary>
    ''' strValor, strValor2, strOperador and strOperador2 hold the results of the last
    ''' ArmarCriterioDeFiltro run, and cmdAgregarFiltro reads them rather than the input controls.
    ''' </summary>
    Private strValor As String
    Private strValor2 As String
    Private strOperador As String
    Private strOperador2 As String
    ''' <summary>
    ''' Keys every template query, so it must be set before Load runs CargarDatosADataSet.
    ''' </summary>
    Public Property ReporteIDActual() As String
        Get
            Return _strReporteIDActual
        End Get
        Set(value As String)
            _strReporteIDActual = value
        End Set
    End Property
    Private _strReporteIDActual As String
    ''' <summary>
    ''' Set from NumeroAleatorio when a new template is saved and from the grid when one is loaded;
    ''' ActualizarPlantilla replaces the details of whatever id is held here.
    ''' </summary>
    Private strPlantillaID As String
#End Region

#Region "Variables Publicas"
    ''' <summary>
    ''' Filled on a double click in lvFiltro with the field, operator and value of the first
    ''' selected row.
    ''' </summary>
    Public sCampo, sOperador, sValor As String
#End Region

    'Variables para cargar los parámetros de Base de Datos
    Private Host, Base, User, Psw, NombreReporte, QueryReporte As String

#Region "Métodos para asignar y liberar valores en memoria"
    Public Function GetNombreReporte() As String
        Return NombreReporte
    End Function

    Public Function GetQueryReporte() As String
        Return QueryReporte
    End Function

    Public Sub SetNombreReporte(strNombre As String)
        NombreReporte = strNombre
    End Sub

    Public Sub SetQueryReporte(strQuery As String)
        QueryReporte = strQuery
    End Sub

    ''' <summary>
    ''' Reads parametros.cfg from the current working directory, one value per line in the order
    ''' host, database, user, password. Any error while reading is reported in a message box.
    ''' </summary>
    Public Sub CargarParámetrosdeBD()
        'Cargamos los datos del archivo con los parámetros de la conexión
        Dim File As New StreamReader("parametros.cfg")
        'Inicializamos una variable temporal que guardará una línea
        'completa del archivo
        Dim Linea As String = ""
        Dim i As Integer = 0
        Try
            Linea = File.ReadLine()
            ' Nothing compares equal to an empty string here, so an empty line stops the reading
            ' just as the end of the file does.
            While Linea <> Nothing
                ' Lines after the fourth are read but not stored.
                Select Case i
                    Case 0
                        Host = Linea
                    Case 1
                        Base = Linea
                    Case 2
                        User = Linea
                    Case 3
                        Psw = Linea
                End Select
                i = i + 1
                Linea = File.ReadLine()
            End While
            File.Close()
        Catch ex As Exception
            MessageBox.Show("Error al cargar el archivo " + ex.ToString,
                            "Error - Sistema", MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Métodos Privados"

    ''' <summary>
    ''' The three input panels share one spot, at 489 by 44, and the field selection handler shows
    ''' only the one that matches the field's type.
    ''' </summary>
    Private Sub AcomodarPanelesDeCampos()
        pnlCamposFechas.Left = 489
        pnlCamposFechas.Top = 44

        pnlCamposTexto.Left = pnlCamposFechas.Left
        pnlCamposTexto.Top = pnlCamposFechas.Top

        pnlCamposNumericos.Left = pnlCamposFechas.Left
        pnlCamposNumericos.Top = pnlCamposFechas.Top
    End Sub

    ''' <summary>
    ''' Lists every field of every table in the report as "Table.Field", with Tag holding the name
    ''' of the field's value type, such as StringField or DateField, which every Select Case in this
    ''' form matches on. A type with no matching case, for instance a boolean field, gets no panel
    ''' and no value.
    ''' </summary>
    Private Sub LlenarListaDeCamposDeTablas()
        Dim intIndiceTabla As Integer
        Dim intIndiceCampo As Integer
        Dim strNombreTabla As String
        Dim strNombreCampo As String
        Dim strTipoDeDato As String

        lvCamposDeTablas.Items.Clear()
        For intIndiceTabla = 0 To ReporteActual.Database.Tables.Count - 1
            strNombreTabla = ReporteActual.Database.Tables(intIndiceTabla).Name
            For intIndiceCampo = 0 To ReporteActual.Database.Tables(intIndiceTabla).Fields.Count - 1
                strNombreCampo = ReporteActual.Database.Tables(intIndiceTabla).Fields(intIndiceCampo).Name
                strTipoDeDato = ReporteActual.Database.Tables(intIndiceTabla).Fields(intIndiceCampo).ValueType.ToString
                lvCamposDeTablas.Items.Add(Trim(strNombreTabla) & "." & Trim(strNombreCampo)).Tag = strTipoDeDato
            Next
        Next
    End Sub

    ''' <summary>
    ''' Only the date and text inputs are reset; the numeric inputs keep their values.
    ''' </summary>
    Public Sub LimpiarCampos()
        dtpFecha.Value = Today
        dtpAFecha.Value = Today
        txtString.Text = ""
        txtAString.Text = ""
    End Sub

    ''' <summary>
    ''' Shared by both text boxes: set on each KeyDown and read by the KeyPress that follows it.
    ''' </summary>
    Dim blnEsCaracterPermitido As Boolean
    ''' <summary>
    ''' Maps the operator label to its symbol, chooses the value inputs by the field's type and
    ''' writes the preview. Example: field Ventas.Total of type NumberField, operator "Entre",
    ''' values 10 and 20. Str gives " 10" and " 20", and after trimming the preview reads
    ''' "Ventas.Total &gt;= 10 And Ventas.Total &lt;= 20".
    ''' </summary>
    Private Sub ArmarCriterioDeFiltro(liCampoSeleccionado As ListViewItem)
        Dim strCriterio As String = ""
        Dim strAuxCriterio As String = ""

        If lvFiltro.Items.Count = 0 Then
            strCriterio = ""
            strAuxCriterio = ""
        End If

        ' A tag that converts to an empty string falls back to the first field of the list.
        If liCampoSeleccionado.Tag.ToString = Nothing Then
            liCampoSeleccionado = lvCamposDeTablas.Items.Item(0)
        End If

        strValor = ""
        strValor2 = ""
        strOperador = ""
        strOperador2 = ""
        ' A label with no matching case leaves the operator empty.
        Select Case Trim(cboOperadoRelacional.Text)
            Case "Igual a"
                strOperador = "="
            Case "Mayor que"
                strOperador = ">"
            Case "Mayor o igual que"
                strOperador = ">="
            Case "Menor que"
                strOperador = "<"
            Case "Menor o igual que"
                strOperador = "<="
            Case "Diferente a"
                strOperador = "<>"
            Case "Entre"
                strOperador = ">="
                strOperador2 = "<="
        End Select

        Select Case liCampoSeleccionado.Tag.ToString
            Case "StringField"
                strValor = txtString.Text
                strValor2 = txtAString.Text
            Case "DateField"
                ' Dates are written as a Crystal formula call DateTime(year, month, day), so the
                ' time of day is dropped; DateTimeField gets the same treatment below.
                strValor = "DateTime(" & dtpFecha.Value.Year & ", " & dtpFecha.Value.Month & ", " & dtpFecha.Value.Day & ")"
                strValor2 = "DateTime(" & dtpAFecha.Value.Year & ", " & dtpAFecha.Value.Month & ", " & dtpAFecha.Value.Day & ")"
            Case "DateTimeField"
                strValor = "DateTime(" & dtpFecha.Value.Year & ", " & dtpFecha.Value.Month & ", " & dtpFecha.Value.Day & ")"
                strValor2 = "DateTime(" & dtpAFecha.Value.Year & ", " & dtpAFecha.Value.Month & ", " & dtpAFecha.Value.Day & ")"
            Case "NumberField"
                ' Str reserves a leading space for the sign and always uses a period as the
                ' decimal separator; that space stays in strValor and is trimmed when the
                ' criterion is shown, saved or put into the formula.
                strValor = Str(txtNumero.Value)
                strValor2 = Str(txtANumero.Value)
            Case "Int32sField"
                strValor = Str(txtNumero.Value)
                strValor2 = Str(txtANumero.Value)
        End Select

        ' Only "Entre" sets strOperador2, so this test picks out the range case.
        If strOperador = ">=" And strOperador2 = "<=" Then
            strCriterio = Trim(liCampoSeleccionado.Text) & " " & Trim(">=") & " " & Trim(strValor)
            strAuxCriterio = Trim(liCampoSeleccionado.Text) & " " & Trim("<=") & " " & Trim(strValor2)
            txtCriterio.Text = Trim(strCriterio) & " And " & Trim(strAuxCriterio)
        Else
            strCriterio = Trim(liCampoSeleccionado.Text) & " " & Trim(strOperador) & " " & Trim(strValor)
            txtCriterio.Text = Trim(strCriterio)
        End If
    End Sub

    ''' <summary>
    ''' Fills the field list if it is empty, then returns the first selected field, or the first
    ''' field in the list when none is selected.
    ''' </summary>
    Private Function fnCampoSeleccionado() As ListViewItem
        Dim liCampoSeleccionado As ListViewItem
        Dim intSel As Integer
        Dim blnEsSeleccionado As Boolean = False
        If lvCamposDeTablas.Items.Count = 0 Then
            LlenarListaDeCamposDeTablas()
        End If
        liCampoSeleccionado = lvCamposDeTablas.Items.Item(0)
        For intSel = 0 To lvCamposDeTablas.Items.Count - 1
            If lvCamposDeTablas.Items.Item(intSel).Selected Then
                liCampoSeleccionado = lvCamposDeTablas.Items.Item(intSel)
                blnEsSeleccionado = True
                Exit For
            End If
        Next
        If blnEsSeleccionado = False Then
            liCampoSeleccionado = lvCamposDeTablas.Items.Item(0)
        End If
        Return liCampoSeleccionado
    End Function

    ''' <summary>
    ''' Returns the first selected row of lvFiltro when a row is selected.
    ''' </summary>
    Private Function fnCriterioSeleccionado() As ListViewItem
        Dim liCriterioSelec As ListViewItem
        Dim intSel As Integer
        liCriterioSelec = lvCamposDeTablas.Items.Item(0)
        For intSel = 0 To lvFiltro.Items.Count - 1
            If lvFiltro.Items.Item(intSel).Selected Then
                liCriterioSelec = lvFiltro.Items.Item(intSel)
                Exit For
            End If
        Next
        Return liCriterioSelec
    End Function

    ''' <summary>
    ''' Builds the Crystal selection formula from lvFiltro, one "{Table.Field} operator value" term
    ''' per row, joined with And. Text values are quoted with single quotes, and embedded quotes are
    ''' doubled; dates and numbers go in as stored. Example: rows Ventas.Total &gt;= 10 and
    ''' Ventas.Estado = A give "{Ventas.Total} &gt;= 10 And {Ventas.Estado} = 'A'". A row whose Tag
    ''' matches no case gets no value after its operator.
    ''' </summary>
    Private Function ArmarFiltroDeSeleccion() As String
        Dim i As Integer
        Dim strFiltro As String = ""
        For i = 0 To lvFiltro.Items.Count - 1
            If i > 0 Then
                strFiltro = strFiltro & " And "
            End If
            strFiltro = strFiltro & "{" & Trim(lvFiltro.Items.Item(i).Text) & "} " & Trim(lvFiltro.Items.Item(i).SubItems(1).Text) & " "

            Select Case lvFiltro.Items.Item(i).Tag
                Case "StringField"
                    strFiltro = strFiltro & "'" & Replace(Trim(lvFiltro.Items.Item(i).SubItems(2).Text), "'", "''") & "'"
                Case "DateTimeField", "DateField"
                    strFiltro = strFiltro & Trim(lvFiltro.Items.Item(i).SubItems(2).Text)
                Case "NumberField"
                    strFiltro = strFiltro & Trim(lvFiltro.Items.Item(i).SubItems(2).Text)
                Case "Int32sField"
                    strFiltro = strFiltro & Trim(lvFiltro.Items.Item(i).SubItems(2).Text)
            End Select
        Next i
        Return strFiltro
    End Function

    'Prepara un valor de texto para incluirlo entre comillas en una sentencia SQL
    Private Function TextoSql(strTexto As String) As String
        ' Doubles backslashes and single quotes for a quoted literal in the MySQL-style statements
        ' below, where a backslash acts as an escape. Example: a\b'c becomes a\\b''c.
        Return Replace(Replace(strTexto, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Replaces a template's details by deleting all its rows and inserting one per row of
    ''' lvFiltro; the header row, and with it the template name, stays as it was.
    ''' </summary>
    Private Sub ActualizarPlantilla()
        EliminarPartidasDePLantilla(ReporteIDActual, strPlantillaID)
        Dim liCriterio As ListViewItem
        For i = 0 To lvFiltro.Items.Count - 1
            liCriterio = lvFiltro.Items.Item(i)
            ' The Tag object is passed to the String parameter as the stored type name.
            Call InsertarDetalleDePLantilla(ReporteIDActual, strPlantillaID, Trim(liCriterio.Text), Trim(liCriterio.SubItems.Item(1).Text), Trim(liCriterio.SubItems.Item(2).Text), liCriterio.Tag)
            liCriterio = Nothing
        Next
    End Sub

    Private Sub EliminarPartidasDePLantilla(strReporteID As String, strPlatillaID As String)
        ' If the connection cannot be opened, nothing is deleted and no message is shown.
        If objSql.ConectarBD() Then
            'Eliminamos todas las partidas de las plantillas para ser actualizadas posteriormente
            objSql.AgregarModifElimDatos("Delete From PlantillasRepDet Where ReporteID = '" & TextoSql(Trim(strReporteID)) & "' And PlantillaID = '" & TextoSql(Trim(strPlatillaID)) & "'")
            objSql.CerrarBD()
        End If
    End Sub

    ''' <summary>
    ''' Adds the new header to the in-memory view, writes the header and one detail row per filter
    ''' to the database, then reloads the grid.
    ''' </summary>
    Private Sub InsertarPlantilla()
        Dim registroSeleccionado As DataRowView
        ' This row exists only in objDataSet; the database header is written by
        ' InsertarEncabezadoDePLantilla below.
        registroSeleccionado = objDataView.AddNew()
        registroSeleccionado.Item("NombrePlantilla") = txtNombreDePlatilla.Text
        registroSeleccionado.Item("PlantillaID") = strPlantillaID
        registroSeleccionado.Item("ReporteID") = ReporteIDActual
        registroSeleccionado.EndEdit()

        'Grabamos el encabezado del reporte
        Call InsertarEncabezadoDePLantilla(ReporteIDActual, strPlantillaID, txtNombreDePlatilla.Text)

        'Grabamos el filtro de información asociado a la plantilla y al reporte
        Dim liCriterio As ListViewItem
        For i = 0 To lvFiltro.Items.Count - 1
            liCriterio = lvFiltro.Items.Item(i)
            Call InsertarDetalleDePLantilla(ReporteIDActual, strPlantillaID, Trim(liCriterio.Text), Trim(liCriterio.SubItems.Item(1).Text), Trim(liCriterio.SubItems.Item(2).Text), liCriterio.Tag)
            liCriterio = Nothing
        Next

        ' Under Mono the view reports the new row twice (at AddNew and at EndEdit) and the grid
        ' shows an empty second row for it, so the list is read again.
        Call CargarDatosADataSet()
    End Sub

    Private Sub InsertarDetalleDePLantilla(strReporteID As String, strPlatillaID As String,
                                           strCriterio_Campo As String,
                                           strCriterio_Operador As String,
                                           strCriterio_Valor As String, strTipoDeDato As String)
        Dim strSentenciaSql As String
        ' FiltroID comes from the database's UUID() call, so detail rows written again by
        ' ActualizarPlantilla get new ids.
        strSentenciaSql = "Insert into PlantillasRepDet (ReporteID, PlantillaID, FiltroID, Criterio_Campo, Criterio_Operador, Criterio_Valor, TipoDeDato) " &
                          "values('" & TextoSql(Trim(strReporteID)) & "', '" & TextoSql(Trim(strPlatillaID)) & "', " &
                          " UUID(),'" & TextoSql(Trim(strCriterio_Campo)) & "', '" & TextoSql(Trim(strCriterio_Operador)) & "', '" & TextoSql(Trim(strCriterio_Valor)) & "', '" & TextoSql(Trim(strTipoDeDato)) & "')"

        ' If the connection cannot be opened, the row is skipped without any message; the header
        ' insert below behaves the same way.
        If objSql.ConectarBD() Then
            objSql.AgregarModifElimDatos(strSentenciaSql)
            objSql.CerrarBD()
        End If
    End Sub

    Private Sub InsertarEncabezadoDePLantilla(strReporteID As String, strPlatillaID As String, strNombreDePlantila As String)
        Dim strSentenciaSql As String
        strSentenciaSql = "Insert into PlantillasRepHdr (ReporteID, PlantillaID, NombrePlantilla) " &
                                "values('" & TextoSql(Trim(strReporteID)) & "', '" & TextoSql(Trim(strPlatillaID)) & "', '" & TextoSql(Trim(strNombreDePlantila)) & "')"

        If objSql.ConectarBD() Then
            objSql.AgregarModifElimDatos(strSentenciaSql)
            objSql.CerrarBD()
        End If
    End Sub

    ''' <summary>
    ''' Reseeds from the timer and draws a value ten times, but only the last draw is kept. Int(Rnd
    ''' * 100000000) is below 100000000, and the "#" format drops leading zeros, so ids vary in
    ''' length. Example: a draw of 0.12345678 gives "12345678".
    ''' </summary>
    Private Function NumeroAleatorio() As String
        Dim ConsecutivoFolio As String = ""
        Dim i As Integer = 0

        Do While i <= 9
            Randomize()
            ConsecutivoFolio = Format(Int(Rnd(i) * 100000000), "##############")
            i += 1
        Loop

        Return ConsecutivoFolio
    End Function

    ''' <summary>
    ''' Created in Load; every database method here uses it, so none of them may run before Load.
    ''' </summary>
    Dim objSql As clsConexionABaseDeDatos

    ''' <summary>
    ''' Clears the dataset, reloads the headers for ReporteIDActual sorted by name, builds a new
    ''' view over them and binds the grid to that view through fixed columns.
    ''' </summary>
    Public Sub CargarDatosADataSet()
        Dim strSentenciaSql As String
        objDataSet.Clear()
        strSentenciaSql = "Select * from PlantillasRepHdr Where reporteid = '" & TextoSql(Trim(ReporteIDActual)) & "' Order by nombreplantilla"

        'Llenamos el Dataset de acuerdo a la selección de plantilla
        If objSql.ConectarBD Then
            objDataSet = objSql.SetDeDatos(strSentenciaSql, "PlantillasRepHdr", objDataSet)
            objSql.CerrarBD()
        End If

        objDataView = New DataView(objDataSet.Tables("PlantillasRepHdr"))
        objDataView.AllowEdit = True

        With dgvSelPlantilla
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .AutoGenerateColumns = False

            ' Unbinding first makes the grid bind to the new view afresh rather than keep the old
            ' one.
            .DataSource = Nothing

            ' Columns 0 to 2 are read back by position in cmdCargarPlantilla and
            ' BorrarPlantillaDeReporte, so this order must stay.
            .Columns(0).DataPropertyName = "NombrePlantilla"
            .Columns(1).DataPropertyName = "PlantillaID"
            .Columns(2).DataPropertyName = "ReporteID"

            .DataSource = objDataView
        End With
    End Sub

    ''' <summary>
    ''' The header and its details are deleted by PlantillaID alone, without ReporteID. The grid is
    ''' then reloaded.
    ''' </summary>
    Private Sub BorrarPlantillaDeReporte()
        Dim strPlantillaID As String
        ' Cell 1 of the current row is bound to PlantillaID.
        strPlantillaID = dgvSelPlantilla.CurrentRow.Cells(1).Value
        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos("Delete From PlantillasRepHdr Where " &
                                         " PlantillaID = '" & TextoSql(Trim(strPlantillaID)) & "'")
            objSql.AgregarModifElimDatos("Delete From PlantillasRepDet Where " &
                                         " PlantillaID = '" & TextoSql(Trim(strPlantillaID)) & "'")

            objSql.CerrarBD()
        End If
        Call CargarDatosADataSet()

    End Sub
#End Region

    Private Sub frmReporteador_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ' Runs on every activation, so the panel positions are set again each time the form
        ' regains focus.
        Call AcomodarPanelesDeCampos()
    End Sub

    Private Sub frmReporteador_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Must come before CargarDatosADataSet, which uses the connection.
        objSql = New clsConexionABaseDeDatos

        lvFiltro.LabelEdit = True
        Call CargarDatosADataSet()
        Call LlenarListaDeCamposDeTablas()

        cboOperadoRelacional.Text = "Igual a"
    End Sub

    ''' <summary>
    ''' Runs QueryReporte into the dataset under the table name NombreReporte, hands the dataset and
    ''' the formula built from lvFiltro to the report, and shows the viewer as a modal dialog. Once
    ''' the viewer closes, the report rows are dropped and the template grid is reloaded from the
    ''' database.
    ''' </summary>
    Private Sub cmdVerRepEnPant_Click(sender As Object, e As EventArgs) Handles cmdVerRepEnPant.Click
        If objSql.ConectarBD Then
            'Filtro de Información
            objDataSet = objSql.SetDeDatos(QueryReporte, NombreReporte, objDataSet)
            objSql.CerrarBD()
        End If

        ReporteActual.SetDataSource(objDataSet)
        ReporteActual.RecordSelectionFormula = ArmarFiltroDeSeleccion()

        frmVisorDeReportes.CrystalReportViewer1.ReportSource = ReporteActual
        frmVisorDeReportes.ShowDialog()

        objDataSet.Clear()
        Call CargarDatosADataSet()
    End Sub

    ''' <summary>
    ''' ItemSelectionChanged fires on both selection and deselection, and either one rebuilds the
    ''' criterion from that item. A tag with no matching case leaves the panels as they were.
    ''' Clearing the inputs afterward can raise their change handlers, which rebuild the preview
    ''' again from the selected field.
    ''' </summary>
    Private Sub lvCamposDeTablas_ItemSelectionChanged(sender As Object, e As ListViewItemSelectionChangedEventArgs) Handles lvCamposDeTablas.ItemSelectionChanged
        Call AcomodarPanelesDeCampos()
        Select Case e.Item.Tag.ToString
            Case "StringField"
                pnlCamposFechas.Visible = False
                pnlCamposNumericos.Visible = False
                pnlCamposTexto.Visible = True
            Case "DateTimeField"
                pnlCamposFechas.Visible = True
                pnlCamposNumericos.Visible = False
                pnlCamposTexto.Visible = False
            Case "DateField"
                pnlCamposFechas.Visible = True
                pnlCamposNumericos.Visible = False
                pnlCamposTexto.Visible = False
            Case "NumberField"
                pnlCamposFechas.Visible = False
                pnlCamposNumericos.Visible = True
                pnlCamposTexto.Visible = False

            Case "Int32sField"
                pnlCamposFechas.Visible = False
                pnlCamposNumericos.Visible = True
                pnlCamposTexto.Visible = False
        End Select
        Call ArmarCriterioDeFiltro(e.Item)
        Call LimpiarCampos()
    End Sub
    ''' <summary>
    ''' Both combo events fire on a change: this one rebuilds the criterion, and the next one shows
    ''' or hides the inputs for the second value.
    ''' </summary>
    Private Sub cboOperadoRelacional_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboOperadoRelacional.SelectedIndexChanged
        Call ArmarCriterioDeFiltro(fnCampoSeleccionado())
    End Sub
    Private Sub cboOperadoRelacional_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboOperadoRelacional.SelectedValueChanged
        ' Only "Entre" needs the second value of a range, so only it shows those inputs.
        If Trim(cboOperadoRelacional.Text) = "Entre" Then
            dtpAFecha.Visible = True
            txtANumero.Visible = True
            txtAString.Visible = True
            lblYValor.Visible = True
        Else
            dtpAFecha.Visible = False
            txtANumero.Visible = False
            txtAString.Visible = False
            lblYValor.Visible = False
        End If
    End Sub

    Private Sub txtString_TextChanged(sender As Object, e As EventArgs) Handles txtString.TextChanged
        Call ArmarCriterioDeFiltro(fnCampoSeleccionado())
    End Sub

    Private Sub dtpFecha_ValueChanged(sender As Object, e As EventArgs) Handles dtpFecha.ValueChanged
        Call ArmarCriterioDeFiltro(fnCampoSeleccionado())
    End Sub

    ''' <summary>
    ''' Adds the last built operator and value for the selected field as a filter row, with Tag set
    ''' to the field's type. For "Entre" a second row with &lt;= and the second value follows, so a
    ''' range is stored as two rows joined by And.
    ''' </summary>
    Private Sub cmdAgregarFiltro_Click(sender As Object, e As EventArgs) Handles cmdAgregarFiltro.Click
        Dim liCriterio As ListViewItem
        liCriterio = lvFiltro.Items.Add(fnCampoSeleccionado().Text)
        liCriterio.SubItems.Add(strOperador)
        liCriterio.SubItems.Add(strValor)
        liCriterio.Tag = fnCampoSeleccionado().Tag.ToString

        If cboOperadoRelacional.Text = "Entre" Then
            Dim liAdCriterio As ListViewItem
            liAdCriterio = lvFiltro.Items.Add(fnCampoSeleccionado().Text)
            liAdCriterio.SubItems.Add(strOperador2)
            liAdCriterio.SubItems.Add(strValor2)
            liAdCriterio.Tag = fnCampoSeleccionado().Tag.ToString
            txtCriterio.Text = ""
        End If
    End Sub

    Private Sub cmEliminarFiltro_Click(sender As Object, e As EventArgs) Handles cmEliminarFiltro.Click
        If lvFiltro.Items.Count > 0 Then
            ' Removes only the first selected row.
            lvFiltro.Items.Remove(fnCriterioSeleccionado())
        End If
    End Sub

    ''' <summary>
    ''' Requires at least one filter. A blank name asks for one, then saves a new template under a
    ''' new id; a dialog left blank saves nothing and shows no message. A filled name replaces the
    ''' details of the template held in strPlantillaID.
    ''' </summary>
    Private Sub cmdGrabarPlantilla_Click(sender As Object, e As EventArgs) Handles cmdGrabarPlantilla.Click
        If lvFiltro.Items.Count = 0 Then
            MsgBox("Deben definirse criterios de filtro para grabar la plantilla", MsgBoxStyle.Exclamation, "Aviso")
            Exit Sub
        End If

        If Trim(txtNombreDePlatilla.Text) = "" Then
            frmNombrePlantilla.ShowDialog()
            ' The name is read from the dialog's text box after the dialog closes.
            txtNombreDePlatilla.Text = frmNombrePlantilla.txtNombreDePlantilla.Text

            If Trim(txtNombreDePlatilla.Text) <> "" Then

                strPlantillaID = NumeroAleatorio()
                Call InsertarPlantilla()

                MsgBox("La plantilla ha sido guardada", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Mensaje")
            End If
        Else
            Call ActualizarPlantilla()
            MsgBox("La plantilla ha sido guardada", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Mensaje")
        End If

    End Sub

    ''' <summary>
    ''' Takes the name, template id and report id from the current grid row, replaces lvFiltro with
    ''' that template's details and switches to the second tab. If the connection cannot be opened,
    ''' the table stays empty, so the list is left empty while the message still appears.
    ''' </summary>
    Private Sub cmdCargarPlantilla_Click(sender As Object, e As EventArgs) Handles cmdCargarPlantilla.Click
        Dim strSentenciaSql, strReporteID As String
        Dim objDataTable As New DataTable
        If dgvSelPlantilla.Rows.Count = 0 Then
            Exit Sub
        Else
            With dgvSelPlantilla
                txtNombreDePlatilla.Text = .Item(0, .CurrentRow.Index).Value.ToString
                ' Kept in strPlantillaID, so a later save with this name replaces this template's
                ' details.
                strPlantillaID = .Item(1, .CurrentRow.Index).Value.ToString
                strReporteID = .Item(2, .CurrentRow.Index).Value.ToString
            End With

            strSentenciaSql = "Select * from PlantillasRepDet Where ReporteID = '" & TextoSql(Trim(strReporteID)) & "' And PlantillaID = '" & TextoSql(Trim(strPlantillaID)) & "'"

            'Si existen las plantillas, las cargamos en el DataTable
            lvFiltro.Items.Clear()

            If objSql.ConectarBD Then
                objDataTable = objSql.ObtenerDatos(strSentenciaSql)
                objSql.CerrarBD()
            End If

            Dim registro As DataRow
            For Each registro In objDataTable.Rows
                Dim liCriterio As ListViewItem
                ' Columns 3 to 6 are read by position from "Select *", which depends on the column
                ' order of the PlantillasRepDet table.
                liCriterio = lvFiltro.Items.Add(Trim(registro.Item(3).ToString)) 'Criterio_Campo
                liCriterio.SubItems.Add(Trim(registro.Item(4).ToString)) 'Criterio_Operador
                liCriterio.SubItems.Add(Trim(registro.Item(5).ToString)) 'Criterio_Valor
                liCriterio.Tag = Trim(registro.Item(6).ToString) 'TipoDeDato
            Next

            MsgBox("La plantilla ha sido cargada", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Mensaje")
            TabControl1.SelectedTab = TabControl1.TabPages.Item(1)
        End If

    End Sub

    Private Sub cmdEliminarTodoElFiltro_Click(sender As Object, e As EventArgs) Handles cmdEliminarTodoElFiltro.Click
        ' Only the list is cleared; the database changes when the template is saved.
        lvFiltro.Items.Clear()
    End Sub

    Private Sub cmdLimpiarPlantilla_Click(sender As Object, e As EventArgs) Handles cmdLimpiarPlantilla.Click
        ' With the name blank, the next save creates a new template under a new id.
        txtNombreDePlatilla.Text = ""
        lvFiltro.Items.Clear()
    End Sub

    Private Sub cmdEliminarPlantilla_Click(sender As Object, e As EventArgs) Handles cmdEliminarPlantilla.Click
        If dgvSelPlantilla.RowCount > 0 Then
            ' The template is deleted only after the user answers Yes.
            Select Case MsgBox("La plantilla se elimnará permantentemente, ¿desea continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Pregunta")
                Case vbYes
                    Call BorrarPlantillaDeReporte()
            End Select
        End If
    End Sub

    Private Sub lvFiltro_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lvFiltro.MouseDoubleClick
        Dim selItem As ListViewItem
        Dim index As Integer = 0

        ' Index 0 takes the first of the selected rows.
        selItem = lvFiltro.SelectedItems.Item(index)
        sCampo = selItem.SubItems(0).Text
        sOperador = selItem.SubItems(1).Text
        sValor = selItem.SubItems(2).Text
    End Sub
    Private Sub txtANumero_ValueChanged(sender As Object, e As EventArgs) Handles txtANumero.ValueChanged
        ' Like every other value control, this one rebuilds the preview whenever its value
        ' changes.
        Call ArmarCriterioDeFiltro(fnCampoSeleccionado())
    End Sub

    Private Sub txtAString_TextChanged(sender As Object, e As EventArgs) Handles txtAString.TextChanged
        Call ArmarCriterioDeFiltro(fnCampoSeleccionado())
    End Sub
    Private Sub dtpAFecha_ValueChanged(sender As Object, e As EventArgs) Handles dtpAFecha.ValueChanged
        Call ArmarCriterioDeFiltro(fnCampoSeleccionado())
    End Sub

    Private Sub txtNumero_ValueChanged(sender As Object, e As EventArgs) Handles txtNumero.ValueChanged
        Call ArmarCriterioDeFiltro(fnCampoSeleccionado())
    End Sub

#Region "Eventos para prohibir el uso de caracteres como: '"

    ''' <summary>
    ''' The KeyDown and KeyPress pair blocks typed single quotes. KeyDown uses the helper to decide
    ''' whether the key is a quote, and the following KeyPress discards the character when it is.
    ''' </summary>
    Private Sub txtString_KeyDown(sender As Object, e As KeyEventArgs) Handles txtString.KeyDown
        blnEsCaracterPermitido = True

        If modFuncionesDeUsoGeneral.CaracterEsComillaSencilla(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub txtString_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtString.KeyPress
        If blnEsCaracterPermitido = False Then
            ' Marking the press handled keeps the character out of the box.
            e.Handled = True
        End If
    End Sub

    Private Sub txtAString_KeyDown(sender As Object, e As KeyEventArgs) Handles txtAString.KeyDown
        blnEsCaracterPermitido = True

        If modFuncionesDeUsoGeneral.CaracterEsComillaSencilla(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub txtAString_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAString.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

#End Region

    Private Sub txtNumero_GotFocus(sender As Object, e As EventArgs) Handles txtNumero.GotFocus
        ' Selects the whole value on focus so that typing replaces it.
        txtNumero.Select(0, txtNumero.Text.Length)
    End Sub

    Private Sub txtANumero_GotFocus(sender As Object, e As EventArgs) Handles txtANumero.GotFocus
        txtANumero.Select(0, txtANumero.Text.Length)
    End Sub

End Class
