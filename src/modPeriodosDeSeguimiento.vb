' Keeps follow-up periods in the PeriodosDeSeguimiento table, each with an id, a description and a
' number of days. Callers fill a bufPeriodosDeSeguimiento, check it with DatosValidosDePeriodo,
' and then insert or update it. Ids are trimmed on every write and lookup, so values saved with
' outer spaces still match. PeriodoReferenciadoEnOtrasTablas counts uses of a period in service
' orders and in their templates, so a caller can tell whether the period is in use before deleting
' it.
Imports MySql.Data.MySqlClient

Module modPeriodosDeSeguimiento
    ''' <summary>
    ''' Module-wide buffer. DatosValidosDePeriodo declares a parameter with the same name, which
    ''' hides this variable inside that function.
    ''' </summary>
    Public buferPeriodosDeSeguimiento As bufPeriodosDeSeguimiento
    Private objSql As New clsConexionABaseDeDatos

    Public Structure bufPeriodosDeSeguimiento
        Dim strPeriodoID As String
        Dim strDescripcion As String
        ''' <summary>
        ''' Holds a Double despite the int prefix, so fractional day counts are stored as given.
        ''' </summary>
        Dim intNumDias As Double
        Dim blnCerrarPantalla As Boolean
    End Structure

    Public Function DatosValidosDePeriodo(ByRef buferPeriodosDeSeguimiento As modPeriodosDeSeguimiento.bufPeriodosDeSeguimiento) As Boolean
        Dim blnDatosValidos As Boolean = True

        ' Or evaluates all three tests. Trim of Nothing yields an empty string, so a missing id or
        ' description fails the check. A day count of 0 fails, but a negative count passes. The
        ' user is warned with a message box here rather than by the caller.
        If Trim(buferPeriodosDeSeguimiento.strPeriodoID) = "" Or Trim(buferPeriodosDeSeguimiento.strDescripcion) = "" Or buferPeriodosDeSeguimiento.intNumDias = 0 Then
            MsgBox("Datos incompletos, revisar", MsgBoxStyle.Exclamation, "Aviso")
            blnDatosValidos = False
        End If

        Return blnDatosValidos
    End Function

    Public Sub AgregarPeriodoDeSeguimiento(ByRef buferPeriodoDeSeguimiento As bufPeriodosDeSeguimiento)
        Dim strSQL As String
        Dim ListaParametros As New List(Of MySqlParameter)

        strSQL = "Insert Into PeriodosDeSeguimiento (PeriodoID, Descripcion, NumDiasEnPeriodo) " & _
                 "Values (@PeriodoID, @Descripcion, @NumDiasEnPeriodo)"

        ' Id and description are trimmed before they are stored. For example, " P1 " is saved as
        ' "P1".
        ListaParametros.Add(New MySqlParameter("@PeriodoID", Trim(buferPeriodoDeSeguimiento.strPeriodoID)))
        ListaParametros.Add(New MySqlParameter("@Descripcion", Trim(buferPeriodoDeSeguimiento.strDescripcion)))
        ListaParametros.Add(New MySqlParameter("@NumDiasEnPeriodo", buferPeriodoDeSeguimiento.intNumDias))

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSQL, ListaParametros)
            objSql.CerrarBD()
        End If

    End Sub

    Public Sub ActualizarPeriodoDeSeguimiento(ByRef buferPeriodoDeSeguimiento As bufPeriodosDeSeguimiento)
        Dim strSql As String
        Dim ListaParametros As New List(Of MySqlParameter)

        ' PeriodoID is the key and is never changed. Only the description and the day count are
        ' updated.
        strSql = "Update PeriodosDeSeguimiento " & _
                 "Set  Descripcion = @Descripcion, " & _
                 "NumDiasEnPeriodo = @NumDiasEnPeriodo " & _
                 "where PeriodoID = @PeriodoID"

        ListaParametros.Add(New MySqlParameter("@Descripcion", Trim(buferPeriodoDeSeguimiento.strDescripcion)))
        ListaParametros.Add(New MySqlParameter("@NumDiasEnPeriodo", buferPeriodoDeSeguimiento.intNumDias))
        ListaParametros.Add(New MySqlParameter("@PeriodoID", Trim(buferPeriodoDeSeguimiento.strPeriodoID)))

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSql, ListaParametros)
            objSql.CerrarBD()
        End If
    End Sub

    Public Sub BorrarPeriodoDeSeguimiiento(strPeriodoID As String)
        Dim strSql As String

        strSql = "Delete From PeriodosDeSeguimiento where PeriodoID = @PeriodoID"

        Dim unParam As New MySqlParameter("@PeriodoID", Trim(strPeriodoID))

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSql, unParam)
            objSql.CerrarBD()
        End If
    End Sub

    ''' <summary>
    ''' The function name serves as the return variable. If no row matches or the connection fails,
    ''' the result keeps its default values: Nothing strings and 0 days. blnCerrarPantalla is never
    ''' set here.
    ''' </summary>
    Public Function ObtenerDatosDePeriodoDeSeguimiento(strPeriodoID As String) As bufPeriodosDeSeguimiento
        Dim strSql As String
        Dim dtbBufer As New DataTable

        strSql = "Select * From PeriodosDeSeguimiento Where PeriodoID = @PeriodoID"

        Dim unParam As New MySqlParameter("@PeriodoID", Trim(strPeriodoID))

        If objSql.ConectarBD Then
            dtbBufer = objSql.ObtenerDatos(strSql, unParam)
            objSql.CerrarBD()
        End If

        For Each RowBufer As DataRow In dtbBufer.Rows
            ObtenerDatosDePeriodoDeSeguimiento.strPeriodoID = RowBufer.Item("PeriodoID")
            ObtenerDatosDePeriodoDeSeguimiento.strDescripcion = RowBufer.Item("Descripcion")
            ObtenerDatosDePeriodoDeSeguimiento.intNumDias = RowBufer.Item("NumDiasEnPeriodo")
        Next
    End Function

    Public Function ExistePeriodoDeSeguimiento(strPeriodoID As String) As Boolean
        Dim strSql As String
        Dim strPeriodoidExistente As String = ""

        ExistePeriodoDeSeguimiento = False

        strSql = "Select PeriodoID as Dato From PeriodosDeSeguimiento Where PeriodoID = @PeriodoID"

        Dim unParam As New MySqlParameter("@PeriodoID", Trim(strPeriodoID))

        If objSql.ConectarBD Then
            ' Convert.ToString turns a missing result into an empty string, which the length test
            ' below reads as "not found".
            strPeriodoidExistente = Convert.ToString(objSql.ConsultarUnDato(strSql, unParam))
            objSql.CerrarBD()
        End If

        If Len(strPeriodoidExistente) <> 0 Then
            ExistePeriodoDeSeguimiento = True
        End If
    End Function

    Public Function PeriodoReferenciadoEnOtrasTablas(strPeriodoID As String) As Boolean
        Dim strSql As String
        Dim intNumFilas As Integer = 0

        PeriodoReferenciadoEnOtrasTablas = False

        ' Both counts run under one connection and are added together. For example, 2 orders plus
        ' 0 templates gives 2, which returns True. If the connection fails, the count stays 0 and
        ' the function returns False.
        If objSql.ConectarBD Then
            'primero buscamos si el periodo esta en una orden de servicio
            strSql = "Select Count(*) as Dato From OrdenesDeServicioHdr Where SigServicioEn = @PeriodoID"
            intNumFilas = Convert.ToInt32(objSql.ConsultarUnDato(strSql, New MySqlParameter("@PeriodoID", Trim(strPeriodoID))))

            'buscamos si el periodo esta en una plantilla de Orden de Servicio
            strSql = "Select Count(*) as Dato From PlantillasOSHdr Where SigServicioEn = @PeriodoID"
            intNumFilas += Convert.ToInt32(objSql.ConsultarUnDato(strSql, New MySqlParameter("@PeriodoID", Trim(strPeriodoID))))

            objSql.CerrarBD()
        End If

        If intNumFilas > 0 Then
            PeriodoReferenciadoEnOtrasTablas = True
        End If
    End Function

End Module
