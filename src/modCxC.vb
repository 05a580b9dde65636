''' <summary>
''' Reads and writes invoice headers and invoice detail lines in a MySQL database through the single
''' shared helper objSql. Each routine opens the connection with ConectarBD, runs one statement or
''' stored procedure with named parameters, and closes it with CerrarBD. When ConectarBD does not
''' return True, the statement is skipped without an error, and functions return an empty or default
''' value. Headers are in datosenfacturahdr and detail lines in datosenfacturadet, both keyed by
''' NoFactura, and each delete statement here touches only one of those tables. Applied payments are
''' read from the aplicpagosHdr and aplicpagosdet tables.
''' </summary>
Public Module modCxC

    ''' <summary>
    ''' One helper instance shared by every routine in the module; routines do not pass connections
    ''' to each other, they reconnect through this object each time.
    ''' </summary>
    Private objSql As New clsConexionABaseDeDatos

#Region "Facturas"

    ''' <summary>
    ''' The next invoice number is produced by the database function SigIDDeFactura rather than
    ''' computed here; if the connection cannot be opened the result is an empty string.
    ''' </summary>
    Public Function SigNumDeLoteDeFactura() As String
        Dim strLoteSalida As String = ""
        If objSql.ConectarBD = True Then
            strLoteSalida = objSql.ConsultarUnDato("Select SigIDDeFactura() as Dato").ToString
            objSql.CerrarBD()
        End If
        Return strLoteSalida
    End Function

    Public Sub AgregarFacturaHdr(ByVal factura As clsFactura)
        Dim strSQL As String = "Call spIngresaDatosFacturaNueva (@NoFactura, @Serie, @VieneOs, @ClienteID, @FechaFactura, @FechaVenc, @Referencia, @Comentarios, @DiasCredito, @Subtotal1, @IMpuesto, @PctjeImpuesto, @DesctoPctje, @DesctoImporte, @SubTotalCDcto, @Subtotal2, @Total, @TotalPagos, @Saldo, @strStatus)"

        Dim Registro As New List(Of MySql.Data.MySqlClient.MySqlParameter)

        With factura

            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@NoFactura", .FacturaID))
            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@Serie", .Serie))
            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@VieneOs", .VieneDeOS))
            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@ClienteID", .ClienteID))
            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@FechaFactura", .Fecha))
            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@FechaVenc", .FechaVencimiento))
            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@Referencia", .Referencia))
            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@Comentarios", .Comentarios))
            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@DiasCredito", .DiasCredito))
            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@Subtotal1", .SubTotal))
            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@IMpuesto", .Impuesto))
            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@PctjeImpuesto", .PctjeImpuesto))

            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@DesctoPctje", .PctjeDescuento))
            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@DesctoImporte", .ImporteDescuento))
            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@SubTotalCDcto", .SubTotalConDesc))

            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@Subtotal2", .SubTotal))

            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@Total", .Total))

            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@TotalPagos", .TotalPagos))
            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@Saldo", .Saldo))
            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@strStatus", .Status))
        End With

        ' Indexes 4 and 5 are @FechaFactura and @FechaVenc in the order added above, and typing
        ' them as Date sends them as dates rather than date-times; adding a parameter earlier in
        ' the list would shift these indexes onto the wrong fields.
        Registro(4).MySqlDbType = MySql.Data.MySqlClient.MySqlDbType.Date
        Registro(5).MySqlDbType = MySql.Data.MySqlClient.MySqlDbType.Date

        If objSql.ConectarBD = True Then
            objSql.AgregarModifElimDatos(strSQL, Registro)
            objSql.CerrarBD()
        End If
    End Sub

    ''' <summary>
    ''' Rewrites the stored header row whose NoFactura equals factura.FacturaID; if no row has that
    ''' number, the UPDATE matches nothing and no row is created.
    ''' </summary>
    Public Sub ActualizarFacturaHdr(ByRef factura As clsFactura)
        Dim strSQL As String = "Update datosenfacturahdr Set  Serie = @Serie, VienedeOS = @VieneOs, ClienteID = @ClienteID, FechaFactura = @FechaFactura, FechaVencimiento = @FechaVenc, Referencia = @Referencia, Comentarios = @Comentarios, DiasCredito = @DiasCredito, SubTotal = @Subtotal, Impuesto = @IMpuesto, PctjeImpuesto = @PctjeImpuesto, DesctoPctje = @DesctoPctje, DesctoImporte = @DesctoImporte, SubTotalConDesc = @SubTotalCDcto, Total = @Total, Saldo = @Saldo, Status = @strStatus where NoFactura = @NoFactura"
        Dim Registro As New List(Of MySql.Data.MySqlClient.MySqlParameter)

        With factura

            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@Serie", .Serie))
            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@VieneOs", .VieneDeOS))
            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@ClienteID", .ClienteID))
            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@FechaFactura", .Fecha))
            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@FechaVenc", .FechaVencimiento))
            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@Referencia", .Referencia))
            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@Comentarios", .Comentarios))
            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@DiasCredito", .DiasCredito))
            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@Subtotal", .SubTotal))
            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@IMpuesto", .Impuesto))
            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@PctjeImpuesto", .PctjeImpuesto))

            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@DesctoPctje", .PctjeDescuento))
            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@DesctoImporte", .ImporteDescuento))
            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@SubTotalCDcto", .SubTotalConDesc))

            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@Total", .Total))

            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@TotalPagos", .TotalPagos))
            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@Saldo", .Saldo))
            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@strStatus", .Status))
            ' @NoFactura is added last here and serves only the WHERE clause, which is why the
            ' date indexes below differ from those in AgregarFacturaHdr.
            Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@NoFactura", .FacturaID))

        End With

        ' Serie comes first in this list, so @FechaFactura and @FechaVenc sit at indexes 3 and 4;
        ' keep these in step with the Add order above.
        Registro(3).MySqlDbType = MySql.Data.MySqlClient.MySqlDbType.Date
        Registro(4).MySqlDbType = MySql.Data.MySqlClient.MySqlDbType.Date

        If objSql.ConectarBD = True Then
            objSql.AgregarModifElimDatos(strSQL, Registro)
            objSql.CerrarBD()
        End If
    End Sub

    ''' <summary>
    ''' Removes only the header row; detail lines in datosenfacturadet are removed separately
    ''' through BorrarDetalleDeFacturaHdr.
    ''' </summary>
    Public Sub BorrarFacturaioHdr(ByVal strLoteID As String)
        Dim strSQL As String = "Delete From datosenfacturahdr where NoFactura = @NoFactura"
        Dim MyParametros As New MySql.Data.MySqlClient.MySqlParameter("@NoFactura", strLoteID)

        If objSql.ConectarBD = True Then
            objSql.AgregarModifElimDatos(strSQL, MyParametros)
            objSql.CerrarBD()
        End If
    End Sub

    ''' <summary>
    ''' Despite its name, this deletes every detail line of the invoice from datosenfacturadet and
    ''' leaves the header untouched.
    ''' </summary>
    Public Sub BorrarDetalleDeFacturaHdr(ByVal strLoteID As String)
        Dim strSQL As String = "Delete From datosenfacturadet where NoFactura = @NoFactura"
        Dim MyParametros As New MySql.Data.MySqlClient.MySqlParameter("@NoFactura", strLoteID)

        If objSql.ConectarBD = True Then
            objSql.AgregarModifElimDatos(strSQL, MyParametros)
            objSql.CerrarBD()
        End If
    End Sub

    ''' <summary>
    ''' Builds a clsFactura from the header row matching strLoteID; the connection is closed before
    ''' the rows are read, since ObtenerDatos has already returned them as a DataTable.
    ''' </summary>
    Public Function ObtenerDatosDeFacturaHdr(ByVal strLoteID As String) As clsFactura
        Dim strSQL As String = "Select * From datosenfacturahdr Where NoFactura = @NoFactura"
        Dim MyParametros As New MySql.Data.MySqlClient.MySqlParameter("@NoFactura", strLoteID)
        If objSql.ConectarBD = True Then
            Dim dtDatos = objSql.ObtenerDatos(strSQL, MyParametros)
            objSql.CerrarBD()
            If dtDatos.Rows.Count > 0 Then
                Dim factura As New clsFactura
                With factura
                    ' Each matching row is copied in turn into the same object, so if more than
                    ' one row matched, the values of the last one remain.
                    For Each MiDataRow As DataRow In dtDatos.Rows
                        .FacturaID = MiDataRow("NoFactura")
                        .Serie = MiDataRow("Serie")
                        .VieneDeOS = MiDataRow("VienedeOS")
                        .ClienteID = MiDataRow("ClienteID")
                        .Fecha = MiDataRow("FechaFactura")
                        .FechaVencimiento = MiDataRow("FechaVencimiento")
                        ' Only Referencia and Comentarios pass through ToString, which turns a
                        ' database null into an empty string; the other columns are assigned as
                        ' they come.
                        .Referencia = MiDataRow("Referencia").ToString()
                        .Comentarios = MiDataRow("Comentarios").ToString()
                        .DiasCredito = MiDataRow("DiasCredito")
                        .SubTotal = MiDataRow("SubTotal")
                        .Impuesto = MiDataRow("Impuesto")
                        .PctjeImpuesto = MiDataRow("PctjeImpuesto")
                        .PctjeDescuento = MiDataRow("DesctoPctje")
                        .ImporteDescuento = MiDataRow("DesctoImporte")
                        .SubTotalConDesc = MiDataRow("SubTotalConDesc")
                        .Total = MiDataRow("Total")
                        .TotalPagos = MiDataRow("TotalPagos")
                        .Saldo = MiDataRow("Saldo")
                        .LoteSalida = MiDataRow("LoteSalida")
                        .Status = MiDataRow("Status")
                    Next
                End With
                Return factura
            End If
        End If
        ' Nothing is never returned: a missing invoice or a failed connection both give a fresh,
        ' empty clsFactura.
        Return New clsFactura
    End Function

    ''' <summary>
    ''' Count returns 0 rather than no row when the invoice is absent, and Dato also stays 0 if the
    ''' connection fails, so both cases give False.
    ''' </summary>
    Public Function ExisteFacturaHdr(ByVal strLoteID As String) As Boolean
        Dim strSQL As String = "Select Count(NoFactura) as Dato From datosenfacturahdr Where NoFactura = @NoFactura"
        Dim MyParametros As New MySql.Data.MySqlClient.MySqlParameter("@NoFactura", strLoteID)
        Dim Dato As Integer
        If objSql.ConectarBD = True Then
            Dato = Convert.ToInt32(objSql.ConsultarUnDato(strSQL, MyParametros))
            objSql.CerrarBD()
        End If
        Return Dato > 0
    End Function

    ''' <summary>
    ''' Replaces the whole detail of an invoice with the rows shown in the grid, keeping one
    ''' connection open for the delete and all the inserts, which run as separate statements.
    ''' </summary>
    Public Sub GrabarDatosDeGridFactura(ByVal tablaRegistros As System.Windows.Forms.DataGridView, ByVal strNumFact As String)
        Dim strSQL As String

        If objSql.ConectarBD = True Then
            ' The invoice number is trimmed here and in every insert, so "F-10 " and "F-10"
            ' address the same detail lines.
            objSql.AgregarModifElimDatos("Delete From datosenfacturadet where NoFactura = @NoFactura", New MySql.Data.MySqlClient.MySqlParameter("@NoFactura", Trim(strNumFact)))

            ' Every row counted by RowCount is sent to spIngresaTransaccionFactura, one call per
            ' row.
            For Row As Integer = 0 To tablaRegistros.RowCount - 1
                If Row <= tablaRegistros.RowCount - 1 Then
                    With tablaRegistros.Rows(Row)
                        strSQL = "Call spIngresaTransaccionFactura (@NoFactura, @ArticuloID, @Descripcion, @AlmacenID, @LocalizacionID, @Cantidad, @UnidaddeMedida, @CostoUnitario, @PrecioUnitario, @Importe)"
                        Dim Registro As New List(Of MySql.Data.MySqlClient.MySqlParameter)
                        Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@NoFactura", Trim(strNumFact)))
                        ' Cell values are converted to String and trimmed before binding, so
                        ' numbers travel as text; for example a Cantidad of 5 is sent as "5", and
                        ' an empty cell (Nothing) becomes "" after Trim.
                        Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@ArticuloID", Trim(CType(.Cells("ArticuloID").Value, String))))
                        Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@Descripcion", Trim(CType(.Cells("Descripcion").Value, String))))
                        Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@AlmacenID", Trim(CType(.Cells("AlmacenID").Value, String))))
                        Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@LocalizacionID", Trim(CType(.Cells("LocalizacionID").Value, String))))
                        Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@Cantidad", Trim(CType(.Cells("Cantidad").Value, String))))
                        Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@UnidaddeMedida", Trim(CType(.Cells("UnidaddeMedida").Value, String))))
                        Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@CostoUnitario", Trim(CType(.Cells("CostoUnitario").Value, String))))
                        Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@PrecioUnitario", Trim(CType(.Cells("PrecioUnitario").Value, String))))
                        Registro.Add(New MySql.Data.MySqlClient.MySqlParameter("@Importe", Trim(CType(.Cells("Importe").Value, String))))
                        objSql.AgregarModifElimDatos(strSQL, Registro)
                    End With
                End If
            Next

            objSql.CerrarBD()
        End If
    End Sub

    ''' <summary>
    ''' Returns the detail lines of one invoice; when there are none, or the connection fails, the
    ''' result is a new DataTable with no columns, so callers cannot rely on column names in that
    ''' case.
    ''' </summary>
    Public Function LlenarDetalleDeGridFactura(ByVal strLoteID As String) As System.Data.DataTable
        Dim strSQL As String = "select * from datosenfacturadet where NoFactura = @NoFactura"
        Dim MyParametros As New MySql.Data.MySqlClient.MySqlParameter("@NoFactura", strLoteID)
        If objSql.ConectarBD = True Then
            Dim dtDatos = objSql.ObtenerDatos(strSQL, MyParametros)
            objSql.CerrarBD()
            If dtDatos.Rows.Count > 0 Then
                Return dtDatos
            End If
        End If
        Return New DataTable
    End Function

    ''' <summary>
    ''' Passes the invoice ID to spRegistrarFacturaAplicada; what gets recorded against the customer
    ''' is decided inside that procedure.
    ''' </summary>
    Public Sub AplicarFacturaACliente(ByVal strFacturaID As String)
        Dim strSQL As String = "Call spRegistrarFacturaAplicada(@FacturaID)"
        Dim MyParametros As New MySql.Data.MySqlClient.MySqlParameter("@FacturaID", strFacturaID)

        If objSql.ConectarBD = True Then
            objSql.AgregarModifElimDatos(strSQL, MyParametros)
            objSql.CerrarBD()
        End If
    End Sub

    ''' <summary>
    ''' Reads the stored Saldo column rather than recomputing it from payments; if the connection
    ''' fails the Decimal default of 0 is returned.
    ''' </summary>
    Public Function SaldoDeFactura(ByVal strFacturaID As String) As Decimal
        Dim strSQL As String = "Select Saldo as dato from datosenfacturahdr where NoFactura = @NoFactura"
        Dim MyParametros As New MySql.Data.MySqlClient.MySqlParameter("@NoFactura", strFacturaID)
        Dim dblSaldo As Decimal
        If objSql.ConectarBD = True Then
            dblSaldo = CType(objSql.ConsultarUnDato(strSQL, MyParametros), Decimal)
            objSql.CerrarBD()
        End If
        Return dblSaldo
    End Function

    Public Function ObtenerPagosRealizadosAFactura(ByVal strFacturaID As String) As System.Data.DataTable

        Dim MyParametros As New MySql.Data.MySqlClient.MySqlParameter("@NoFactura", strFacturaID)
        ' Gives one row per payment detail line that names this invoice, and only from
        ' applications whose header Status is 'Aplicado'; an application paying the invoice on two
        ' lines therefore yields two rows.
        Dim strSQL As String = "Select H.AplDePagoID, H.FechaDeAplic, D.ImporteAPagar from aplicpagosHdr H Inner Join aplicpagosdet D on H.AplDePagoID = D.AplDePagoID Where H.Status = 'Aplicado' And D.NoFactura = @NoFactura"
        If objSql.ConectarBD = True Then
            Dim dtDatos = objSql.ObtenerDatos(strSQL, MyParametros)
            objSql.CerrarBD()
            ' Unlike LlenarDetalleDeGridFactura, this returns the query result even when it has no
            ' rows, so its columns are present; only a failed connection gives an empty DataTable.
            Return dtDatos
        End If
        Return New DataTable
    End Function

#End Region ' Facturas

End Module
