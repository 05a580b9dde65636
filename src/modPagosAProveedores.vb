' Stores and reads supplier payment applications as one header row in AplicPagosProvHdr plus
' detail rows in aplicpagosprovdet. Insert and update first write the header, then hand the
' payment's detail list to GuardarDetallePagosProv. That method deletes every detail row for the
' payment and then writes each detail again through a stored procedure, so saving twice replaces
' the details instead of duplicating them. Every database step opens its own connection on the
' shared objSql and closes it before the next step opens one. The module-level ListaParametros is
' cleared and refilled by each method that uses it.
Imports MySql.Data.MySqlClient


Module modPagosAProveedores
    ''' <summary>
    ''' One connection object is shared by every method in the module, so each method opens it, runs
    ''' its statements and closes it before returning or before calling another method that opens it
    ''' again.
    ''' </summary>
    Private objSql As New clsConexionABaseDeDatos
    ''' <summary>
    ''' Shared parameter buffer. Each user clears it before adding parameters, so after
    ''' AgregarPagoProveedor it holds the last detail's parameters rather than the header's.
    ''' </summary>
    Dim ListaParametros As New List(Of MySqlParameter)

    ''' <summary>
    ''' The next payment number comes from the database function SigIDDePagoProveedor, read back as
    ''' the single value aliased Dato. If ConectarBD returns False, the string assigned on the next
    ''' line is returned unchanged.
    ''' </summary>
    Friend Function SigNumDePagoProveedor() As String
        Dim strBuferNuevoNumPago As String = "strNuevoNumPagoProv"

        If objSql.ConectarBD() Then
            strBuferNuevoNumPago = objSql.ConsultarUnDato("Select SigIDDePagoProveedor() as Dato")
            objSql.CerrarBD()
        End If

        Return strBuferNuevoNumPago
    End Function

    Friend Sub AgregarPagoProveedor(ByRef buferPago As ClsPagosAProveedor)
        Dim strSql As String

        ' Dates are sent as yyyy-MM-dd strings. Every other value is bound as it is on the payment
        ' object.
        strSql = "Insert Into AplicPagosProvHdr " & _
                 "(AplDePagoID, FechaDeAplic, ProveedorID, TipoDeAplic, AnticipoID, FechaAnticipo, ImpAnticipo, SaldoAnticipo, FormaDePago, Referencia, ImpPorAplicar, TotalAplicado, Status, SetupID) " & _
                 "Values (@AplDePagoID, @FechaDeAplic, @ProveedorID, @TipoDeAplic, @AnticipoID, @FechaAnticipo, @ImpAnticipo, @SaldoAnticipo, @FormaDePago, @Referencia, @ImpPorAplicar, @TotalAplicado, @Status, @SetupID)"
        ' Cleared so that parameters left by an earlier call, such as the detail loop's, are not
        ' sent with this insert.
        ListaParametros.Clear()

        With buferPago
            ListaParametros.Add(New MySqlParameter("@AplDePagoID", .PagoID))
            ListaParametros.Add(New MySqlParameter("@FechaDeAplic", .Fecha.ToString("yyyy-MM-dd")))
            ListaParametros.Add(New MySqlParameter("@ProveedorID", .ProveedorID))
            ListaParametros.Add(New MySqlParameter("@TipoDeAplic", .TipoAplicacion))
            ListaParametros.Add(New MySqlParameter("@AnticipoID", .AnticipoID))
            ListaParametros.Add(New MySqlParameter("@FechaAnticipo", .FechaAnticipo.ToString("yyyy-MM-dd")))
            ListaParametros.Add(New MySqlParameter("@ImpAnticipo", .ImporteAnticipo))
            ListaParametros.Add(New MySqlParameter("@SaldoAnticipo", .SaldoAnticipo))
            ListaParametros.Add(New MySqlParameter("@FormaDePago", .FormaDePago))
            ListaParametros.Add(New MySqlParameter("@Referencia", .Referencia))
            ListaParametros.Add(New MySqlParameter("@ImpPorAplicar", .ImportePorAplicar))
            ListaParametros.Add(New MySqlParameter("@TotalAplicado", .TotalAplicado))
            ListaParametros.Add(New MySqlParameter("@Status", .Status))
            ListaParametros.Add(New MySqlParameter("@SetupID", .SetupID))
        End With


        ' The header is written before the details, under a connection that is closed before
        ' GuardarDetallePagosProv opens its own.
        If objSql.ConectarBD() Then
            objSql.AgregarModifElimDatos(strSql, ListaParametros)
            objSql.CerrarBD()
        End If


        'guardamos el detalle de los pagos
        GuardarDetallePagosProv(buferPago.PagoID, buferPago.DatellesPago)

    End Sub

    ''' <summary>
    ''' Replaces every detail row of strPagoID with the rows in listaDetalles. With an empty list,
    ''' the existing details are only deleted.
    ''' </summary>
    Private Sub GuardarDetallePagosProv(strPagoID As String, listaDetalles As List(Of ClsPagosAProveedor.ClsPagosProvDet))
        Dim strSql As String

        'Primero borramos los detalles
        BorrarDetallesProv(strPagoID)

        ' One stored procedure call per detail row. The procedure receives the payment id, invoice
        ' number, reference, invoice date, invoice amount, balance and amount to pay.
        strSql = "Call spIngresaTransaccionPagoProveedor (@PagoId, @Factura, @Referencia, @FechaFactura, @ImporteFactura, @Saldo, @ImporteAPagar)"

        ' BorrarDetallesProv has already opened and closed its own connection, so this connection
        ' is opened only after the old rows are gone.
        If objSql.ConectarBD() Then
            For Each detalle As ClsPagosAProveedor.ClsPagosProvDet In listaDetalles
                ' Cleared on every pass so each call carries only the current detail's seven
                ' parameters.
                ListaParametros.Clear()
                ListaParametros.Add(New MySqlParameter("@PagoId", strPagoID))
                ListaParametros.Add(New MySqlParameter("@Factura", detalle.NoFactura))
                ListaParametros.Add(New MySqlParameter("@Referencia", detalle.Refer))
                ListaParametros.Add(New MySqlParameter("@FechaFactura", detalle.FechaFactura.ToString("yyyy-MM-dd")))
                ListaParametros.Add(New MySqlParameter("@ImporteFactura", detalle.ImporteFactura))
                ListaParametros.Add(New MySqlParameter("@Saldo", detalle.SaldoFactura))
                ListaParametros.Add(New MySqlParameter("@ImporteAPagar", detalle.ImportePagar))

                objSql.AgregarModifElimDatos(strSql, ListaParametros)
            Next

            objSql.CerrarBD()
        End If


    End Sub

    Private Sub BorrarDetallesProv(strPagoID As String)
        Dim strSql As String

        ' Deletes by payment id alone, so all detail rows of that payment go, whatever their
        ' invoice.
        strSql = "Delete From aplicpagosprovdet where AplDePagoID = @AplDePagoID"

        Dim unParam As New MySqlParameter("@AplDePagoID", strPagoID)

        If objSql.ConectarBD() Then
            objSql.AgregarModifElimDatos(strSql, unParam)
            objSql.CerrarBD()
        End If
    End Sub

    Friend Sub BorrarPagoProveedor(ststrAplDePagoID As String)
        Dim strSql As String

        ' Only the header table is touched by this statement.
        strSql = "Delete From AplicPagosProvHdr where AplDePagoID = @AplDePagoID"

        Dim unParam As New MySqlParameter("@AplDePagoID", ststrAplDePagoID)

        If objSql.ConectarBD() Then
            objSql.AgregarModifElimDatos(strSql, unParam)
            objSql.CerrarBD()
        End If
    End Sub

    ''' <summary>
    ''' Builds a payment from its header row and detail rows. Both queries reuse the same parameter
    ''' object. If the connection cannot be opened, a new empty ClsPagosAProveedor is returned
    ''' instead.
    ''' </summary>
    Friend Function ObtenerDatosDePagoProveedor(strAplDePagoID As String) As ClsPagosAProveedor
        Dim strSql As String
        Dim dtbBufer As New DataTable
        Dim dtbDetalle As New DataTable

        strSql = "Select * From AplicPagosProvHdr Where AplDePagoID = @AplDePagoID"

        Dim strSqlDetalle As String = "Select * From aplicpagosprovdet Where AplDePagoID = @AplDePagoID"

        Dim parAplDePagoID = New MySqlParameter("@AplDePagoID", strAplDePagoID)

        If objSql.ConectarBD Then
            dtbBufer = objSql.ObtenerDatos(strSql, parAplDePagoID)
            dtbDetalle = objSql.ObtenerDatos(strSqlDetalle, parAplDePagoID)
            objSql.CerrarBD()

            Dim buferPagosAProveedor As New ClsPagosAProveedor
            With buferPagosAProveedor
                ' With no matching header row, the properties keep their defaults. With more than
                ' one, the last row's values win.
                For Each RowBufer As DataRow In dtbBufer.Rows
                    .PagoID = RowBufer.Item("AplDePagoID")
                    .Fecha = RowBufer.Item("FechaDeAplic")
                    .ProveedorID = RowBufer.Item("ProveedorID")
                    .TipoAplicacion = RowBufer.Item("TipoDeAplic")
                    .AnticipoID = RowBufer.Item("AnticipoID")
                    .FechaAnticipo = RowBufer.Item("FechaAnticipo")
                    .ImporteAnticipo = RowBufer.Item("ImpAnticipo")
                    .SaldoAnticipo = RowBufer.Item("SaldoAnticipo")
                    .FormaDePago = RowBufer.Item("FormaDePago")
                    .Referencia = RowBufer.Item("Referencia")
                    .ImportePorAplicar = RowBufer.Item("ImpPorAplicar")
                    .TotalAplicado = RowBufer.Item("TotalAplicado")
                    .Status = RowBufer.Item("Status")
                Next

                'agragamos los detalles
                If dtbDetalle.Rows.Count > 0 Then
                    ' Detail columns map onto the detail object under different names: NoPasivo
                    ' becomes NoFactura, FechaPasivo becomes FechaFactura, and so on.
                    For Each RowBufer As DataRow In dtbDetalle.Rows
                        Dim buferDetalle As New ClsPagosAProveedor.ClsPagosProvDet
                        buferDetalle.PagoID = RowBufer.Item("AplDePagoID")
                        buferDetalle.NoFactura = RowBufer.Item("NoPasivo")
                        buferDetalle.FechaFactura = RowBufer.Item("FechaPasivo")
                        buferDetalle.Refer = RowBufer.Item("Referencia")
                        buferDetalle.ImporteFactura = RowBufer.Item("ImporteDeFactura")
                        buferDetalle.SaldoFactura = RowBufer.Item("SaldoDeFactura")
                        buferDetalle.ImportePagar = RowBufer.Item("ImporteAPagar")

                        .DatellesPago.Add(buferDetalle)
                    Next
                End If


            End With

            Return buferPagosAProveedor
        End If

        Return New ClsPagosAProveedor
    End Function

    Friend Function ExistePagoProveedor(strAplDePagoID As String) As Boolean
        Dim strSql As String
        Dim intNumFilas As Integer

        ' Count returns 0 when the id is absent, so the converted value is always a number
        ' whenever the query runs.
        strSql = "Select Count(AplDePagoID) as Dato From AplicPagosProvHdr Where AplDePagoID = @AplDePagoID"

        Dim parAplDePagoID = New MySqlParameter("@AplDePagoID", strAplDePagoID)

        ' Stays 0 when the connection fails, so the function then reports that the payment does
        ' not exist.
        intNumFilas = 0

        If objSql.ConectarBD Then
            intNumFilas = Convert.ToInt32(objSql.ConsultarUnDato(strSql, parAplDePagoID))
            objSql.CerrarBD()
        End If

        If intNumFilas > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Friend Sub ActualizarPagoProveedor(ByRef buferPago As ClsPagosAProveedor)
        Dim strSql As String

        ' Every header column except the key is overwritten. AplDePagoID appears only in the WHERE
        ' clause.
        strSql = "Update aplicpagosprovhdr " & _
                 "Set FechaDeAplic = @FechaDeAplic, ProveedorID = @ProveedorID, TipoDeAplic = @TipoDeAplic, AnticipoID = @AnticipoID, " & _
                 "FechaAnticipo = @FechaAnticipo, ImpAnticipo = @ImpAnticipo, SaldoAnticipo = @SaldoAnticipo, FormaDePago = @FormaDePago, " & _
                 "Referencia = @Referencia, ImpPorAplicar = @ImpPorAplicar, TotalAplicado = @TotalAplicado, Status = @Status, SetupID = @SetupID " & _
                 "where AplDePagoID = @AplDePagoID"

        ListaParametros.Clear()

        With buferPago
            ListaParametros.Add(New MySqlParameter("@FechaDeAplic", .Fecha.ToString("yyyy-MM-dd")))
            ListaParametros.Add(New MySqlParameter("@ProveedorID", .ProveedorID))
            ListaParametros.Add(New MySqlParameter("@TipoDeAplic", .TipoAplicacion))
            ListaParametros.Add(New MySqlParameter("@AnticipoID", .AnticipoID))
            ListaParametros.Add(New MySqlParameter("@FechaAnticipo", .FechaAnticipo.ToString("yyyy-MM-dd")))
            ListaParametros.Add(New MySqlParameter("@ImpAnticipo", .ImporteAnticipo))
            ListaParametros.Add(New MySqlParameter("@SaldoAnticipo", .SaldoAnticipo))
            ListaParametros.Add(New MySqlParameter("@FormaDePago", .FormaDePago))
            ListaParametros.Add(New MySqlParameter("@Referencia", .Referencia))
            ListaParametros.Add(New MySqlParameter("@ImpPorAplicar", .ImportePorAplicar))
            ListaParametros.Add(New MySqlParameter("@TotalAplicado", .TotalAplicado))
            ListaParametros.Add(New MySqlParameter("@Status", .Status))
            ListaParametros.Add(New MySqlParameter("@SetupID", .SetupID))
            ' The key parameter is added last. MySqlParameter values are bound by name, so their
            ' position in the list does not affect the statement.
            ListaParametros.Add(New MySqlParameter("@AplDePagoID", .PagoID))
        End With


        If objSql.ConectarBD() Then
            objSql.AgregarModifElimDatos(strSql, ListaParametros)
            objSql.CerrarBD()
        End If

        'guardamos el detalle de los pagos
        GuardarDetallePagosProv(buferPago.PagoID, buferPago.DatellesPago)

    End Sub

    Friend Sub AplicarPagoAProveedor(strAplDePagoID As String)
        Dim strSql As String

        ' Applying the payment is done entirely by the stored procedure spAplicarPagoAProveedor;
        ' this method only passes it the payment id.
        strSql = "Call spAplicarPagoAProveedor(@PagoID)"

        Dim unParam As New MySqlParameter("@PagoID", strAplDePagoID)

        If objSql.ConectarBD() Then
            objSql.AgregarModifElimDatos(strSql, unParam)
            objSql.CerrarBD()
        End If
    End Sub

End Module
