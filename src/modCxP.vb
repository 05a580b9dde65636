' Reads and writes supplier payables (pasivos): one header row in pasivoshdr and its line rows in
' pasivosdet, plus calls to stored procedures that number, insert and apply them. Every routine
' opens the shared clsConexionABaseDeDatos, runs one statement or a loop of statements, and closes
' it again. When ConectarBD returns False the routine writes nothing and returns an empty or
' default value, so the caller gets no error. The writing routines share one module-level
' parameter list and clear it before filling it, so calls that overlapped would mix their
' parameters. Numbers come from SigNumDeLoteDePasivo, headers are inserted or updated by
' AgregarPasivoHdr and ActualizarPasivoHdr, and lines are written one row at a time by
' GrabarDatosDeGridPasivo.
Imports MySql.Data.MySqlClient

Module modCxP

    ''' <summary>
    ''' Shared by every routine in the module; each routine opens the connection itself and closes
    ''' it before returning.
    ''' </summary>
    Dim objSql As New clsConexionABaseDeDatos

    'Lista de parámetros
    Dim listaParametros As New List(Of MySqlParameter) 'Colección de parametros en la lista

    'PASIVOS
    Public Function SigNumDeLoteDePasivo() As String
        ' Asks the database function SigIDDePasivo for the next payable number and returns it as
        ' text. If the connection fails, the initial empty string is returned unchanged.
        Dim strNoPasivo As String = ""

        If objSql.ConectarBD Then
            strNoPasivo = objSql.ConsultarUnDato("Select SigIDDePasivo() as Dato").ToString
            objSql.CerrarBD()
        End If

        Return strNoPasivo
    End Function
    ''' <summary>
    ''' Inserts a new header through spIngresaDatosPasivoNuevo. The procedure call takes its
    ''' arguments by position, so the order of the names in strSql decides which value lands in
    ''' which argument; the names only tie each slot to a parameter below. TotalPagos and Saldo are
    ''' sent as given, and LoteRecepcion is not sent at all.
    ''' </summary>
    Public Sub AgregarPasivoHdr(ByRef pasivo As clsPasivo)

        Dim strSql As String = "Call spIngresaDatosPasivoNuevo (@NoPasivo,    @Serie,         @VienePOS,      @ProveedorID, @FechaPasivo, @FechaVenc,     @Referencia,    @Comentarios, @DiasCredito, @Subtotal,      @IMpuesto,      @PctjeImpuesto, @DesctoPctje, @DesctoImporte, @SubTotalCDcto, @Subtotal2, @Total,       @TotalPagos,    @Saldo,         @Status)"

        ' Clearing first keeps parameters left over from an earlier call on this shared list from
        ' being sent again.
        listaParametros.Clear()

        With pasivo
            listaParametros.Add(New MySqlParameter("@NoPasivo", .NoPAsivo))
            listaParametros.Add(New MySqlParameter("@Serie", .Serie))
            listaParametros.Add(New MySqlParameter("@VienePOS", .VieneDeOS))
            listaParametros.Add(New MySqlParameter("@ProveedorID", .ProveedorID))
            listaParametros.Add(New MySqlParameter("@FechaPasivo", .FechaPasivo))
            listaParametros.Add(New MySqlParameter("@FechaVenc", .FechaVencimiento))
            listaParametros.Add(New MySqlParameter("@Referencia", .Referencia))
            listaParametros.Add(New MySqlParameter("@Comentarios", .Comentarios))
            listaParametros.Add(New MySqlParameter("@DiasCredito", .DiasCredito))
            listaParametros.Add(New MySqlParameter("@Subtotal", .SubTotal))
            listaParametros.Add(New MySqlParameter("@IMpuesto", .Impuesto))
            listaParametros.Add(New MySqlParameter("@PctjeImpuesto", .PctjeImpuesto))
            listaParametros.Add(New MySqlParameter("@DesctoPctje", .PctjeDescuento))
            listaParametros.Add(New MySqlParameter("@DesctoImporte", .ImporteDescuento))
            listaParametros.Add(New MySqlParameter("@SubTotalCDcto", .SubTotalConDesc))
            ' @Subtotal2 gets the same SubTotal value as @Subtotal, so the procedure receives that
            ' value in two argument slots.
            listaParametros.Add(New MySqlParameter("@Subtotal2", .SubTotal))
            listaParametros.Add(New MySqlParameter("@Total", .Total))
            listaParametros.Add(New MySqlParameter("@TotalPagos", .TotalPagos))
            listaParametros.Add(New MySqlParameter("@Saldo", .Saldo))
            listaParametros.Add(New MySqlParameter("@Status", .Status))
        End With

        ' Positions 4 and 5 are @FechaPasivo and @FechaVencimiento, and they are sent as DATE
        ' values. If the Add order above changes, these indexes must change with it.
        listaParametros(4).MySqlDbType = MySqlDbType.Date
        listaParametros(5).MySqlDbType = MySqlDbType.Date

        ' If ConectarBD returns False the insert is skipped without any notice to the caller.
        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSql, listaParametros)
            objSql.CerrarBD()
        End If

    End Sub
    ''' <summary>
    ''' Overwrites the header whose NoPasivo matches. If no row matches, nothing changes and no
    ''' error is raised here.
    ''' </summary>
    Public Sub ActualizarPasivoHdr(ByRef pasivo As clsPasivo)
        ' Serie, VienedePOS, TotalPagos and LoteRecep are not in this SET list, so an update keeps
        ' their stored values.
        Dim strSql As String = "Update pasivoshdr Set ProveedorID = @ProveedorID, FechaPasivo = @FechaPasivo, FechaVencimiento = @FechaVencimiento, Referencia = @Referencia, Comentarios = @Comentarios, DiasCredito = @DiasCredito,SubTotal = @SubTotal , Impuesto = @Impuesto, PctjeImpuesto = @PctjeImpuesto, DesctoPctje = @DesctoPctje, DesctoImporte = @DesctoImporte, SubTotalConDesc = @SubTotalConDesc, Total = @Total, Saldo = @Saldo, Status = @Status where NoPasivo = @NoPasivo "

        listaParametros.Clear()

        With pasivo
            listaParametros.Add(New MySqlParameter("@ProveedorID", .ProveedorID))
            listaParametros.Add(New MySqlParameter("@FechaPasivo", .FechaPasivo))
            listaParametros.Add(New MySqlParameter("@FechaVencimiento", .FechaVencimiento))
            listaParametros.Add(New MySqlParameter("@Referencia", .Referencia))
            listaParametros.Add(New MySqlParameter("@Comentarios", .Comentarios))
            listaParametros.Add(New MySqlParameter("@DiasCredito", .DiasCredito))
            listaParametros.Add(New MySqlParameter("@SubTotal", .SubTotal))
            listaParametros.Add(New MySqlParameter("@Impuesto", .Impuesto))
            listaParametros.Add(New MySqlParameter("@PctjeImpuesto", .PctjeImpuesto))
            listaParametros.Add(New MySqlParameter("@DesctoPctje", .PctjeDescuento))
            listaParametros.Add(New MySqlParameter("@DesctoImporte", .ImporteDescuento))
            listaParametros.Add(New MySqlParameter("@SubTotalConDesc", .SubTotalConDesc))
            listaParametros.Add(New MySqlParameter("@Total", .Total))
            listaParametros.Add(New MySqlParameter("@Saldo", .Saldo))
            listaParametros.Add(New MySqlParameter("@Status", .Status))
            listaParametros.Add(New MySqlParameter("@NoPasivo", .NoPAsivo))
        End With

        ' The date positions differ from the insert: here @FechaPasivo is at index 1 and
        ' @FechaVencimiento at index 2, because @ProveedorID comes first.
        listaParametros(1).MySqlDbType = MySqlDbType.Date
        listaParametros(2).MySqlDbType = MySqlDbType.Date

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSql, listaParametros)
            objSql.CerrarBD()
        End If
    End Sub
    ''' <summary>
    ''' Deletes only the header row. The lines in pasivosdet are removed separately by
    ''' BorrarDetalleDePasivoHdr.
    ''' </summary>
    Public Sub BorrarPasivoHdr(strLoteID As String)
        Dim strSql As String = "Delete From pasivoshdr where NoPasivo = @NoPasivo"
        Dim objParametro As New MySqlParameter("@NoPasivo", strLoteID)

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSql, objParametro)
            objSql.CerrarBD()
        End If
    End Sub
    ''' <summary>
    ''' Deletes every line of the given payable and leaves its header untouched.
    ''' </summary>
    Public Sub BorrarDetalleDePasivoHdr(strLoteID As String)
        Dim strSql As String = "Delete From pasivosdet where NoPasivo = @NoPasivo"
        Dim objParametro As New MySqlParameter("@NoPasivo", strLoteID)

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSql, objParametro)
            objSql.CerrarBD()
        End If
    End Sub
    ''' <summary>
    ''' Loads a header into a new clsPasivo. With no matching row, or when the connection fails, the
    ''' caller gets a clsPasivo with its default values. If several rows matched, the loop would
    ''' keep the values of the last one.
    ''' </summary>
    Public Function ObtenerDatosDePasivoHdr(strLoteID As String) As clsPasivo
        Dim strSql As String = "Select * From pasivoshdr Where NoPasivo = @NoPasivo"
        Dim objParametro As New MySqlParameter("@NoPasivo", strLoteID)
        Dim dt As New DataTable

        If objSql.ConectarBD Then
            dt = objSql.ObtenerDatos(strSql, objParametro)
            objSql.CerrarBD()

            Dim pasivo As New clsPasivo
            With pasivo
                For Each row As DataRow In dt.Rows
                    .NoPAsivo = row.Item("NoPasivo")
                    .Serie = row.Item("Serie")
                    .VieneDeOS = row.Item("VienedePOS")
                    .ProveedorID = row.Item("ProveedorID")
                    .FechaPasivo = row.Item("FechaPasivo")
                    .FechaVencimiento = row.Item("FechaVencimiento")
                    ' Only Referencia and Comentarios go through ToString, so a NULL in either
                    ' column becomes an empty string. The other columns are assigned with implicit
                    ' conversion.
                    .Referencia = row.Item("Referencia").ToString()
                    .Comentarios = row.Item("Comentarios").ToString()
                    .DiasCredito = row.Item("DiasCredito")
                    .SubTotal = row.Item("SubTotal")
                    .Impuesto = row.Item("Impuesto")
                    .PctjeImpuesto = row.Item("PctjeImpuesto")
                    .PctjeDescuento = row.Item("DesctoPctje")
                    .ImporteDescuento = row.Item("DesctoImporte")
                    .SubTotalConDesc = row.Item("SubTotalConDesc")
                    .Total = row.Item("Total")
                    .TotalPagos = row.Item("TotalPagos")
                    .Saldo = row.Item("Saldo")
                    ' LoteRecep is read here although neither AgregarPasivoHdr nor
                    ' ActualizarPasivoHdr writes it.
                    .LoteRecepcion = row.Item("LoteRecep")
                    .Status = row.Item("Status")
                Next
            End With

            Return pasivo
        Else
            Return New clsPasivo
        End If
    End Function
    ''' <summary>
    ''' Counts the headers with this number. If the connection fails the count stays 0, so the
    ''' result is False, the same answer as for a number that does not exist.
    ''' </summary>
    Public Function ExistePasivoHdr(strLoteID As String) As Boolean
        Dim strSql As String = "Select Count(NoPasivo) as Dato From pasivoshdr Where NoPasivo = @NoPasivo"
        Dim objParametros As New MySqlParameter("@NoPasivo", strLoteID)
        Dim intNumRegistros As Integer

        If objSql.ConectarBD Then
            intNumRegistros = Convert.ToInt32(objSql.ConsultarUnDato(strSql, objParametros))
            objSql.CerrarBD()
        End If

        Return intNumRegistros > 0
    End Function
    Public Sub GrabarDatosDeGridPasivo(tablaRegistros As DataTable, strNumFact As String)
        Dim strSql As String = "Call spIngresaTransaccionPasivo (@NoPasivo, @LineID, @ArticuloID, @Descripcion,    @AlmacenID,      @LocalizacionID,@Cantidad,   @UnidaddeMedida, @PrecioUnitario, @Importe)"

        If objSql.ConectarBD Then
            For Each row As DataRow In tablaRegistros.Rows
                ' Cleared on every row because the same shared list carries each row's ten
                ' parameters in turn.
                listaParametros.Clear()

                listaParametros.Add(New MySqlParameter("@NoPasivo", strNumFact))
                listaParametros.Add(New MySqlParameter("@LineID", row.Item("IDTransaccion")))
                listaParametros.Add(New MySqlParameter("@ArticuloID", row.Item("ArticuloID")))
                listaParametros.Add(New MySqlParameter("@Descripcion", row.Item("Descripcion")))
                listaParametros.Add(New MySqlParameter("@AlmacenID", row.Item("AlmacenID")))
                listaParametros.Add(New MySqlParameter("@LocalizacionID", row.Item("LocalizacionID")))
                listaParametros.Add(New MySqlParameter("@Cantidad", row.Item("Cantidad")))
                listaParametros.Add(New MySqlParameter("@UnidaddeMedida", row.Item("UnidaddeMedida")))
                listaParametros.Add(New MySqlParameter("@PrecioUnitario", row.Item("PrecioUnitario")))
                listaParametros.Add(New MySqlParameter("@Importe", row.Item("Importe")))

                objSql.AgregarModifElimDatos(strSql, listaParametros)
            Next

            objSql.CerrarBD()
        End If
    End Sub
    ''' <summary>
    ''' The match is on the pasivo number, the article and the line ID, so only that line is
    ''' deleted when the same article appears on several lines.
    ''' </summary>
    Public Sub EliminarPartidaPasivo(strPasivoID As String, strArticuloID As String, intLineID As Integer)
        Dim strSql As String = "Delete from pasivosdet where NoPasivo = @NoPasivo and ArticuloID = @ArticuloID and IDTransaccion = @IDTransaccion"

        listaParametros.Clear()
        listaParametros.Add(New MySqlParameter("@NoPasivo", strPasivoID))
        listaParametros.Add(New MySqlParameter("@ArticuloID", strArticuloID))
        listaParametros.Add(New MySqlParameter("@IDTransaccion", intLineID))

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSql, listaParametros)
            objSql.CerrarBD()
        End If
    End Sub
    ''' <summary>
    ''' Returns every line of the payable with all pasivosdet columns. If the connection fails it
    ''' returns a DataTable that has no columns.
    ''' </summary>
    Public Function ObtenerDetalleDeGridPasivo(strLoteID As String) As DataTable
        Dim strSql As String = "select * from pasivosdet where NoPasivo = @NoPasivo"
        Dim objparametro As New MySqlParameter("@NoPasivo", strLoteID)

        If objSql.ConectarBD Then
            Dim dt As DataTable = objSql.ObtenerDatos(strSql, objparametro)
            objSql.CerrarBD()
            Return dt
        Else
            Return New DataTable
        End If
    End Function
    ''' <summary>
    ''' Passes the payable number to spRegistrarPasivoAplicado; all the work of applying it happens
    ''' in that procedure.
    ''' </summary>
    Public Sub AplicarPasivoAProveedor(strFacturaID As String)
        Dim strSql As String = "Call spRegistrarPasivoAplicado(@PasivoID)"
        Dim objParametros As New MySqlParameter("@PasivoID", strFacturaID)

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSql, objParametros)
            objSql.CerrarBD()
        End If
    End Sub
    ''' <summary>
    ''' Reads the stored Saldo of one header. It stays 0 when the connection fails.
    ''' </summary>
    Public Function SaldoDePasivo(strPasivoID As String) As Decimal
        Dim strSql As String = "Select Saldo as dato from pasivoshdr where NoPasivo = @NoPasivo"
        Dim objParametros As New MySqlParameter("@NoPasivo", strPasivoID)
        Dim dblSaldo As Decimal

        If objSql.ConectarBD Then
            dblSaldo = Convert.ToDecimal(objSql.ConsultarUnDato(strSql, objParametros))
            objSql.CerrarBD()
        End If

        Return dblSaldo
    End Function
    ''' <summary>
    ''' Lists the applied supplier payments that include this payable. Only payment headers with
    ''' Status 'Aplicado' count, and each detail line that names the payable gives one row, so a
    ''' payment with two such lines appears twice.
    ''' </summary>
    Public Function ObtenerPagosRealizadosAPasivo(strPasivoID) As DataTable
        Dim strSql As String = "Select H.AplDePagoID, H.FechaDeAplic, D.ImporteAPagar  from aplicpagosprovhdr H " _
                      & " Inner Join aplicpagosprovdet D on H.AplDePagoID = D.AplDePagoID " _
                      & "Where H.Status = 'Aplicado' And D.NoPasivo = @NoPasivo"

        Dim objparametros As New MySqlParameter("@NoPasivo", strPasivoID)

        If objSql.ConectarBD Then
            Dim dt As DataTable = objSql.ObtenerDatos(strSql, objparametros)
            objSql.CerrarBD()
            Return dt
        Else
            Return New DataTable
        End If
    End Function
    'FIN PASIVOS

End Module
