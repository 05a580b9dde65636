''' <summary>
''' The catalogues through their screens, as the menus and module toolbars open them: clients,
''' suppliers, vehicles, brands and models, mechanics, labour, units, categories, articles and
''' warehouses, with their look-up lists. Boxes and dialogs are answered from a timer on the UI
''' thread; the keys the screens generate are read back from them.
''' </summary>
Public Class CatalogosTests

    ''' <summary>
    ''' Exact text of the box the screens show when a record cannot be deleted because other rows
    ''' use it; the asserts compare it with what Responder collects, so it must match character for
    ''' character.
    ''' </summary>
    Private Const NoSeBorra As String = "El registro no puede ser eliminado porque se utlizó para crear otros registros"
    ''' <summary>
    ''' Text of the confirmation shown before a deletion; with Responder's default answer Yes, the
    ''' deletion then goes ahead.
    ''' </summary>
    Private Const SeBorra As String = "El registro se eliminará permanentemente ¿desea continuar?"

    ''' <summary>
    ''' Runs accion while a timer answers each message box with respuesta and hands each other modal
    ''' form to alAbrir (posted, default: closes it). Returns the boxes' texts. The dialogs are
    ''' disposed afterwards: under Mono one left to the finalizer can end the process.
    ''' </summary>
    Private Shared Function Responder(accion As Action, Optional respuesta As DialogResult = DialogResult.Yes, Optional alAbrir As Action(Of Form) = Nothing) As List(Of String)
        ' Box texts in the order the ticks met them; the asserts compare whole arrays, so order
        ' and count both matter (a supplier deletion yields two texts, a client deletion one).
        Dim vistos As New List(Of String)
        ' Forms left open by earlier tests are not this action's.
        Dim atendidas As New List(Of Form)(Application.OpenForms.Cast(Of Form))
        ' atendidas starts with the forms already open, so Skip(propias) in the Finally passes
        ' over exactly those; e.g. one main form open gives propias = 1, and a box plus a list met
        ' later are the two forms disposed.
        Dim propias = atendidas.Count
        ' A Windows Forms timer: its Tick runs on the UI thread, and the message loop of any
        ' ShowDialog started inside accion keeps pumping it, so the timer can answer dialogs while
        ' accion is blocked in them.
        Dim reloj As New Timer With {.Interval = 100}
        AddHandler reloj.Tick, Sub()
                                   ' ToList copies the open forms first, because closing one
                                   ' during the loop would change Application.OpenForms while it
                                   ' is enumerated; forms are added to atendidas before handling,
                                   ' so none is handled twice.
                                   For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso Not atendidas.Contains(x)).ToList
                                       atendidas.Add(f)
                                       ' A form whose type has the private instance field
                                       ' msgbox_text is taken as a message box and its text read
                                       ' by reflection; any other modal form counts as a dialog.
                                       Dim texto = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                       If texto IsNot Nothing Then
                                           vistos.Add(texto.GetValue(f))
                                           ' Setting DialogResult on a modal form ends its
                                           ' ShowDialog with that value, so the code that raised
                                           ' the box continues as if respuesta had been clicked.
                                           f.DialogResult = respuesta
                                       ElseIf alAbrir Is Nothing Then
                                           ' Without alAbrir, a dialog is closed, which ends its
                                           ' ShowDialog with Cancel so accion can go on.
                                           f.Close()
                                       Else
                                           ' Posted with BeginInvoke so alAbrir runs after this
                                           ' tick ends; boxes or lists that alAbrir's clicks open
                                           ' are new modal forms that later ticks answer inside
                                           ' their own nested loops.
                                           f.BeginInvoke(Sub() alAbrir(f))
                                       End If
                                   Next
                               End Sub
        ' Started before accion, since accion only returns after every dialog it opens has been
        ' answered.
        reloj.Start()
        Try
            ' Runs synchronously on the UI thread; nothing in it may wait on another thread, or
            ' the timer would never tick.
            accion()
        Finally
            ' Disposing stops the timer, so no later tick answers forms that belong to the next
            ' call or test.
            reloj.Dispose()
            ' Only the forms met during this call are disposed; the earlier ones stay as the
            ' callers left them.
            atendidas.Skip(propias).ToList.ForEach(Sub(f) f.Dispose())
        End Try
        ' Empty when accion raised no box; callers that ignore the result use Responder only to
        ' get past dialogs.
        Return vistos
    End Function

    ''' <summary>
    ''' Clicks boton, which opens a look-up list, and picks there the row whose first cell is
    ''' strValor. Returns the boxes' texts.
    ''' </summary>
    Private Shared Function Elegir(boton As Object, strValor As String) As List(Of String)
        ' Boxes raised while the list is open, or by the pick, are answered with the default Yes
        ' and returned.
        Return Responder(Sub() boton.PerformClick(), alAbrir:=Sub(f)
                                                                  Dim pv As frmListaDePV = f
                                                                  For Each fila As DataGridViewRow In pv.DataGridView1.Rows
                                                                      ' Every row is set, matching or not, so a row the
                                                                      ' list selected by default does not stay selected
                                                                      ' next to the wanted one.
                                                                      fila.Selected = (fila.Cells(0).Value.ToString = strValor)
                                                                  Next
                                                                  ' The pick hands the selected row back to the
                                                                  ' calling screen; the tests then read its fields
                                                                  ' (the ID, city or plates) to check it was loaded.
                                                                  pv.cmdSeleccionar.PerformClick()
                                                              End Sub)
    End Function

    ''' <summary>
    ''' Selects the grid row whose cell intColumna holds strValor, as a click on it does.
    ''' </summary>
    Private Shared Sub Fila(dgv As DataGridView, strValor As String, Optional intColumna As Integer = 0)
        ' First throws when no row holds strValor, so a missing record fails the test here rather
        ' than at a later click.
        Dim elegida = dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(intColumna).Value.ToString = strValor)
        ' Moving the current cell moves the current row as a click does; the loop after it then
        ' settles the selection.
        dgv.CurrentCell = elegida.Cells(intColumna)
        For Each r As DataGridViewRow In dgv.Rows
            ' Exactly one row ends selected, because the screens and the tests read
            ' SelectedRows(0).
            r.Selected = (r Is elegida)
        Next
    End Sub

    ''' <summary>
    ''' Runs each statement with @k standing for strClave.
    ''' </summary>
    Private Shared Sub Ejecutar(strClave As String, ParamArray sentencias() As String)
        ' Conexion also rewrites the settings file, so each batch reaches the same test database
        ' the screens use.
        Dim objSql = Conexion()
        objSql.ConectarBD()
        For Each strSql In sentencias
            ' Statements run one by one, in the order given, each with @k bound to strClave;
            ' callers list rows that refer to others before the rows they refer to, and those
            ' without @k are called with an empty key.
            objSql.AgregarModifElimDatos(strSql, New MySqlParameter("@k", strClave))
        Next
        ' Closed after the whole batch, so a batch shares one connection.
        objSql.CerrarBD()
    End Sub

    ''' <summary>
    ''' Called first in every test: writes the connection settings that the screens' argumentless
    ''' connections read, and sets the session user the screens run under.
    ''' </summary>
    Private Shared Sub Inicio()
        Conexion()
        strUsuarioDeSesion = "ADMIN"
    End Sub

    ''' <summary>
    ''' Each test cleans its leftovers first, so one that failed halfway does not block the next
    ''' run.
    ''' </summary>
    <Fact>
    Public Sub ClientesAltaEdicionBusquedaYBaja()
        Inicio()
        ' The order that refers to the client is deleted before the client, and the client is
        ' found by name because its key is generated.
        Ejecutar("PRB CLIENTE", "Delete From OrdenesDeServicioHdr Where OrdenDeServicioID = 'PRBCTE'", "Delete From Clientes Where Nombre = @k")
        Dim forma As New frmCLientes
        forma.Show()
        ' An untouched screen is refused with one box and nothing saved, before any field is
        ' filled.
        Assert.Equal({"Datos incompletos, revisar"}, Responder(Sub() forma.cmdGuardar.PerformClick()))
        forma.txtNombre.Text = "PRB CLIENTE"
        forma.txtRegContribuyente.Text = "PRBC800101AA1"
        forma.txtDireccion1.Text = "Av. Juárez 100"
        forma.txtCiudad.Text = "Monterrey"
        forma.txtCodPostal.Text = "64000"
        forma.txtTelefono1.Text = "8181234567"
        forma.numDiasDeCredito.Value = 15
        Assert.Equal({"Los datos han sido guardados"}, Responder(Sub() forma.cmdGuardar.PerformClick()))
        ' The key is created by the screen on the first save and read back from it; later steps
        ' use it to find the record.
        Dim strClienteID = forma.txtClienteID.Text
        ' Expected form: a C followed by six digits.
        Assert.Matches("^C[0-9]{6}$", strClienteID)

        forma.txtCiudad.Text = "Saltillo"
        ' A second save on the same screen updates that client, as the following reads show one
        ' record with the new city.
        Responder(Sub() forma.cmdGuardar.PerformClick())
        Dim objCliente = ObtenerDatosDeCliente(strClienteID)
        ' Status reads back as "Activo" though the screen never set it.
        Assert.Equal({"PRB CLIENTE", "Saltillo", "Activo"}, {objCliente.Nombre, objCliente.Ciudad, objCliente.Status})
        Assert.Equal(15, objCliente.DiasDeCredito)

        ' The look-up list brings the client back onto a cleared screen.
        Responder(Sub() forma.cmdNuevo.PerformClick(), DialogResult.No)
        ' Loads the client back through its look-up list into the cleared screen.
        Elegir(forma.cmdPVClientes, strClienteID)
        Assert.Equal({strClienteID, "Saltillo"}, {forma.txtClienteID.Text, forma.txtCiudad.Text})

        ' An order pointing at the client makes it a used record.
        Ejecutar(strClienteID, "Insert Into OrdenesDeServicioHdr (OrdenDeServicioID, ClienteID) Values ('PRBCTE', @k)")
        ' Clients show only the refusal, with no confirmation first; suppliers differ.
        Assert.Equal({NoSeBorra}, Responder(Sub() forma.cmdBorrar.PerformClick()))
        Assert.True(ExisteCLiente(strClienteID))
        ' The key is empty because this statement does not use @k.
        Ejecutar("", "Delete From OrdenesDeServicioHdr Where OrdenDeServicioID = 'PRBCTE'")
        Assert.Equal({SeBorra}, Responder(Sub() forma.cmdBorrar.PerformClick()))
        Assert.False(ExisteCLiente(strClienteID))
        forma.Close()

        ' A client added without e-mail and other optional data (NULL columns) still loads.
        AgregarCliente(New clsCliente With {.ClienteID = "PRBNULOS", .Nombre = "PRB CLIENTE", .Status = "A"})
        ' Columns left NULL come back as empty strings, so Email reads "".
        Assert.Equal({"PRB CLIENTE", ""}, {ObtenerDatosDeCliente("PRBNULOS").Nombre, ObtenerDatosDeCliente("PRBNULOS").Email})
        BorrarCliente("PRBNULOS")
    End Sub

    <Fact>
    Public Sub ProveedorEnUsoNoSeBorra()
        Inicio()
        ' Other expenses that point at the supplier go before the supplier itself.
        Ejecutar("PRB PROVEEDOR", "Delete From OtrosEgresos Where OtroEgresoID = 'PRBPRV'", "Delete From Proveedores Where Nombre = @k")
        Dim forma As New frmProveedores
        forma.Show()
        forma.txtNombre.Text = "PRB PROVEEDOR"
        forma.txtRegContribuyente.Text = "PRBP800101AA1"
        forma.txtDireccion.Text = "Av. Colón 10"
        forma.txtCiudad.Text = "Monterrey"
        forma.txtCodPostal.Text = "64010"
        forma.txtTelefono.Text = "8183330000"
        Assert.Equal({"Los datos han sido guardados"}, Responder(Sub() forma.cmdGuardar.PerformClick()))
        Dim strProveedorID = forma.txtProveedorID.Text
        ' The address is read back from the database, not from the screen.
        Assert.Equal("Av. Colón 10", ObtenerDatosDeProveedor(strProveedorID).Direccion)

        Ejecutar(strProveedorID, "Insert Into OtrosEgresos (OtroEgresoID, ProveedorID) Values ('PRBPRV', @k)")
        ' Suppliers ask for confirmation first and only then report the record in use; both boxes
        ' are answered Yes.
        Assert.Equal({SeBorra, NoSeBorra}, Responder(Sub() forma.cmdBorrar.PerformClick()))
        Assert.True(ExisteProveedor(strProveedorID))
        Ejecutar("", "Delete From OtrosEgresos Where OtroEgresoID = 'PRBPRV'")
        ' With the expense gone, the same click deletes after one confirmation.
        Assert.Equal({SeBorra}, Responder(Sub() forma.cmdBorrar.PerformClick()))
        Assert.False(ExisteProveedor(strProveedorID))
        forma.Close()
    End Sub

    <Fact>
    Public Sub VehiculosAltaPlacasRepetidasBusquedaConOrdenesYBaja()
        Inicio()
        ' Runs before and after the test: order, vehicle, client, models, brand, each before the
        ' rows it refers to.
        Dim limpiar = {"Delete From OrdenesDeServicioHdr Where OrdenDeServicioID = 'PRBVEH'", "Delete From Vehiculos Where Placas = @k",
                       "Delete From Clientes Where ClienteID = 'PRBVEH'", "Delete From Modelos Where MarcaID = 'PRBVEH'", "Delete From Marcas Where MarcaID = 'PRBVEH'"}
        Ejecutar("PRB7001", limpiar)
        ' The vehicle's client needs only a key and a name here.
        Ejecutar("", "Insert Into Clientes (ClienteID, Nombre) Values ('PRBVEH', 'Cliente del vehículo')")
        AgregarMarca(New clsMarca With {.MarcaID = "PRBVEH", .Marca = "PRB MARCA", .Status = "A"})
        ' Years 2019 to 2021 feed the year list the screen builds for this model.
        AgregarModelo(New clsModelo With {.MarcaID = "PRBVEH", .ModeloID = "PRBVEH", .Modelo = "PRB MODELO", .AnoInicial = "2019", .AnoFinal = "2021", .Status = "A"})

        Dim forma As New frmVehiculos
        forma.Show()
        forma.txtPlacas.Text = "PRB7001"
        forma.cboMarca.SelectedValue = "PRBVEH"
        ' Setting SelectedValue alone does not raise SelectionChangeCommitted, so it is raised by
        ' reflection as a user's choice would; it fills the model list.
        Evento(forma.cboMarca, "OnSelectionChangeCommitted")
        Assert.Equal("PRB MODELO", forma.cboModelo.Text)
        Evento(forma.cboModelo, "OnSelectionChangeCommitted")
        ' The range is inclusive: 2019, 2020 and 2021 give 3 items.
        Assert.Equal(3, forma.cboAno.Items.Count)
        forma.cboAno.SelectedValue = "2020"
        forma.txtColor.Text = "ROJO"
        ' Saving gives the vehicle its key on the screen.
        Assert.Equal({"Los datos han sido guardados"}, Responder(Sub() forma.cmdGuardar.PerformClick()))
        Dim strVehiculoID = forma.txtVehiculoID.Text
        Dim objVehiculo = ObtenerDatosDeVehiculo(strVehiculoID)
        Assert.Equal({"PRB7001", "PRBVEH", "PRBVEH", "2020", "ROJO"}, {objVehiculo.Placas, objVehiculo.MarcaID, objVehiculo.ModeloID, objVehiculo.Ano, objVehiculo.Color})

        ' The box that cmdNuevo raises is answered No, and the screen clears.
        Responder(Sub() forma.cmdNuevo.PerformClick(), DialogResult.No)
        forma.txtPlacas.Text = "PRB7001"
        ' Leaving the plates field with plates already in use shows the box and empties the field,
        ' as the next assert checks.
        Assert.Equal({"Esas placas ya existen asignadas a otro vehículo, revisar"}, Responder(Sub() Evento(forma.txtPlacas, "OnValidated")))
        Assert.Equal("", forma.txtPlacas.Text)

        ' Chosen from the list (TodosLosVehiculosXVehiculoID), the vehicle shows its orders.
        Ejecutar(strVehiculoID, "Insert Into OrdenesDeServicioHdr (OrdenDeServicioID, FechaDeIngreso, Status, ClienteID, VehiculoID) Values ('PRBVEH', '2026-01-14', 'Abierta', 'PRBVEH', @k)")
        ' Choosing the vehicle in its list loads it together with its orders grid.
        Elegir(forma.cmdPVVehiculos, strVehiculoID)
        Assert.Equal({"PRB7001", "PRB MARCA", "2020"}, {forma.txtPlacas.Text, forma.cboMarca.Text, forma.cboAno.Text})
        ' Column 0 of the orders grid holds the order key and column 3 the client's name.
        Assert.Equal({"PRBVEH", "Cliente del vehículo"}, {forma.dgvOrdenesDeServicio.Rows(0).Cells(0).Value, forma.dgvOrdenesDeServicio.Rows(0).Cells(3).Value})
        ' Opened for a given vehicle, as from an order, the form shows that vehicle.
        Dim consulta As New frmVehiculos With {.RegistroAConsultar = strVehiculoID}
        ' Show loads the vehicle set in RegistroAConsultar, with brand, model and year filled.
        consulta.Show()
        Assert.Equal({"PRB7001", "PRB MARCA", "PRB MODELO", "2020"}, {consulta.txtPlacas.Text, consulta.cboMarca.Text, consulta.cboModelo.Text, consulta.cboAno.Text})
        ' Disposed at once so it is not left for the finalizer.
        consulta.Dispose()
        ' The order inserted above keeps the vehicle from being deleted.
        Assert.Equal({NoSeBorra}, Responder(Sub() forma.cmdBorrar.PerformClick()))
        Ejecutar("", "Delete From OrdenesDeServicioHdr Where OrdenDeServicioID = 'PRBVEH'")
        Assert.Equal({SeBorra}, Responder(Sub() forma.cmdBorrar.PerformClick()))
        Assert.False(ExisteVehiculo(strVehiculoID))
        ' Closing asks a question, answered No, so nothing is saved on the way out.
        Responder(Sub() forma.Close(), DialogResult.No)
        Ejecutar("PRB7001", limpiar)
    End Sub

    <Fact>
    Public Sub MarcasYModelosConSusAnosYBajasEnOrden()
        Inicio()
        ' Models are found through the brand's name because the brand key is generated by the
        ' screen.
        Dim limpiar = {"Delete From Modelos Where MarcaID In (Select MarcaID From Marcas Where Marca = @k)", "Delete From Marcas Where Marca = @k"}
        Ejecutar("PRB MARCA MM", limpiar)
        Dim forma As New frmMarcaModeloAno
        forma.Show()
        ' The first Aceptar with an empty name gives the one box expected; the second, with a
        ' name, saves without any box, so vistos holds only one text.
        Dim vistos = Responder(Sub() forma.cmdAgregarMarca.PerformClick(), alAbrir:=Sub(f)
                                                                                    Dim marca As frmMarca = f
                                                                                    marca.cmdAceptar.PerformClick()
                                                                                    marca.txtmArca.Text = "PRB MARCA MM"
                                                                                    marca.cmdAceptar.PerformClick()
                                                                                End Sub)
        Assert.Equal({"Datos incompletos, revisar"}, vistos)
        ' Brand names are in column 1; the generated key is read from column 0 of the selected
        ' row.
        Fila(forma.dgvMarcas, "PRB MARCA MM", 1)
        Dim strMarcaID As String = forma.dgvMarcas.SelectedRows(0).Cells(0).Value
        ' Expected form: six digits.
        Assert.Matches("^[0-9]{6}$", strMarcaID)

        Responder(Sub() forma.cmdAgregarModelo.PerformClick(), alAbrir:=Sub(f)
                                                                          Dim modelo As frmModelo = f
                                                                          modelo.txtModelo.Text = "PRB MODELO MM"
                                                                          modelo.cmbAnoInicial.Text = "2015"
                                                                          modelo.cmbAnoFinal.Text = "2018"
                                                                          modelo.cmdAceptar.PerformClick()
                                                                      End Sub)
        ' After the model dialog closes, the new model is the selected row; its key is in column
        ' 1.
        Dim strModeloID As String = forma.dgvModelo.SelectedRows(0).Cells(1).Value
        ' 2015 to 2018 inclusive gives 4 year rows.
        Assert.Equal(4, forma.dgvAño.RowCount)
        ' The edit dialog opens with the saved start year; lowering the end year to 2016 leaves
        ' two years.
        Responder(Sub() forma.cmdEditarModelo.PerformClick(), alAbrir:=Sub(f)
                                                                         Dim modelo As frmModelo = f
                                                                         Assert.Equal("2015", modelo.cmbAnoInicial.Text)
                                                                         modelo.cmbAnoFinal.Text = "2016"
                                                                         modelo.cmdAceptar.PerformClick()
                                                                     End Sub)
        Assert.Equal({"2015", "2016"}, ObtenerRangoAnos(strMarcaID, strModeloID).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString))

        ' A brand with models stays; deleted (marked 'B'), they leave the lists.
        Assert.Equal({NoSeBorra}, Responder(Sub() forma.cmdEliminarMarca.PerformClick()))
        ' The model deletion's box is answered with the default Yes.
        Responder(Sub() forma.cmdEliminarModelo.PerformClick())
        ' Selecting the brand again reloads its models, and the deleted one no longer shows.
        Fila(forma.dgvMarcas, "PRB MARCA MM", 1)
        Assert.Equal(0, forma.dgvModelo.RowCount)
        ' The brand confirmation names the brand, unlike the shared SeBorra text.
        Assert.Equal({"La Marca PRB MARCA MM se eliminará permanentemente ¿desea continuar?"}, Responder(Sub() forma.cmdEliminarMarca.PerformClick()))
        Assert.DoesNotContain("PRB MARCA MM", forma.dgvMarcas.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value.ToString))
        ' The brand leaves the grid but ExisteMarca still finds its key in the database.
        Assert.True(ExisteMarca(strMarcaID))
        forma.Close()
        ' Removes the marked model and brand rows for good.
        Ejecutar("PRB MARCA MM", limpiar)
    End Sub

    <Fact>
    Public Sub MecanicoEnUnaOrdenNoSeBorra()
        Inicio()
        ' The service-order row that points at the mechanic is removed before the mechanic.
        Ejecutar("PRB MECANICO", "Delete From OrdenesDeServicioMec Where OrdenDeServicioID = 'PRBMEC'", "Delete From Mecanicos Where Nombre = @k")
        Dim forma As New frmMecanicos
        forma.Show()
        forma.txtNombre.Text = "PRB MECANICO"
        forma.txtIdContribuyente.Text = "PRBM800101XX1"
        forma.txtDireccion1.Text = "Calle 5 de Mayo 12"
        forma.txtCiudad.Text = "Monterrey"
        forma.txtCodPostal.Text = "64000"
        forma.txtTelefono1.Text = "8112223344"
        ' Choosing pay per job stores FormaPago "TR" and the amount in ImporteXTrabajo, as checked
        ' below.
        forma.rbImporteTrabajo.Checked = True
        forma.numImporteTrab.Value = 250
        Assert.Equal({"Los datos han sido guardados"}, Responder(Sub() forma.cmdGuardar.PerformClick()))
        Dim strMecanicoID = forma.txtMecanicoID.Text
        Dim objMecanico = ObtenerDatosDeMecanico(strMecanicoID)
        Assert.Equal({"PRB MECANICO", "TR"}, {objMecanico.Nombre, objMecanico.FormaPago})
        Assert.Equal(250D, objMecanico.ImporteXTrabajo)

        Ejecutar(strMecanicoID, "Insert Into OrdenesDeServicioMec (OrdenDeServicioID, MecanicosID) Values ('PRBMEC', @k)")
        ' The mechanic is loaded through its list before the deletion is tried.
        Elegir(forma.cmdPVMecanicos, strMecanicoID)
        Assert.Equal({NoSeBorra}, Responder(Sub() forma.cmdBorrar.PerformClick()))
        Ejecutar("", "Delete From OrdenesDeServicioMec Where OrdenDeServicioID = 'PRBMEC'")
        Assert.Equal({SeBorra}, Responder(Sub() forma.cmdBorrar.PerformClick()))
        Assert.False(ExisteMecanico(strMecanicoID))
        ' The closing question is answered No.
        Responder(Sub() forma.Close(), DialogResult.No)
    End Sub

    <Fact>
    Public Sub ManoDeObraConClaveRepetidaSeActualiza()
        Inicio()
        ' Order details that use the key go before the labour record itself.
        Ejecutar("PRBMO", "Delete From OrdenesDeServicioDet Where CveDeRecurso = @k", "Delete From ManoDeObra Where ManoDeObraID = @k")
        Dim forma As New frmManoDeObra
        forma.Show()
        ' Each call opens a fresh capture dialog; when Aceptar leaves it open after a refusal,
        ' Cancel closes it so that cmdNuevo's ShowDialog returns.
        Dim capturar = Function(strDescripcion As String, decCosto As Decimal) Responder(Sub() forma.cmdNuevo.PerformClick(), alAbrir:=Sub(f)
                                                                                                                                       Dim captura As frmCapturaManoDeObra = f
                                                                                                                                       captura.txtManoDeObraID.Text = "PRBMO"
                                                                                                                                       captura.txtDescripcion.Text = strDescripcion
                                                                                                                                       captura.numCosto.Value = decCosto
                                                                                                                                       captura.cmdAceptar.PerformClick()
                                                                                                                                       If captura.Visible Then captura.cmdCancelar.PerformClick()
                                                                                                                                   End Sub)
        ' An empty description and a zero cost are refused, and the next assert shows nothing
        ' stored.
        Assert.Equal({"Datos incompletos, revisar"}, capturar("", 0))
        Assert.False(ExisteManoDeObra("PRBMO"))
        Assert.Equal({"Los datos han sido guardados"}, capturar("Afinación mayor", 850))
        ' The same key captured again updates the existing record instead of adding one.
        capturar("Afinación menor", 400)
        ' A single grid row holds PRBMO, carrying the values from the second capture.
        Assert.Equal(1, forma.DataGridView1.Rows.Cast(Of DataGridViewRow).Count(Function(r) r.Cells(0).Value = "PRBMO"))
        Dim objManoDeObra = ObtenerDatosDeManoDeObra("PRBMO")
        Assert.Equal("Afinación menor", objManoDeObra.Descripcion)
        Assert.Equal(400D, objManoDeObra.Costo)

        ' An order detail of type 'Mano de Obra' with this key makes the labour record used.
        Ejecutar("PRBMO", "Insert Into OrdenesDeServicioDet (OrdenDeServicioID, TipoDeRecurso, CveDeRecurso) Values ('PRBMO', 'Mano de Obra', @k)")
        ' The row is selected before each button that acts on the grid's selection.
        Fila(forma.DataGridView1, "PRBMO")
        Assert.Equal({NoSeBorra}, Responder(Sub() forma.cmdBorrar.PerformClick()))
        Ejecutar("PRBMO", "Delete From OrdenesDeServicioDet Where CveDeRecurso = @k")
        ' The confirmation is answered with the default Yes, so the deletion goes ahead.
        Responder(Sub() forma.cmdBorrar.PerformClick())
        Assert.False(ExisteManoDeObra("PRBMO"))
        forma.Close()
    End Sub

    <Fact>
    Public Sub UnidadDeMedidaSeEditaYEnUsoNoSeBorra()
        Inicio()
        ' The article that uses the unit goes before the unit.
        Ejecutar("PRBU", "Delete From Articulos Where ArticuloID = @k", "Delete From UnidadesDeMedida Where UnidadDeMedidaID = @k")
        Dim forma As New frmUnidadesDeMedida
        forma.Show()
        Dim vistos = Responder(Sub() forma.cmdNuevo.PerformClick(), alAbrir:=Sub(f)
                                                                   Dim captura As frmAgregarEditarUnidadDeMedida = f
                                                                   captura.txtUnidadDeMedidaID.Text = "PRBU"
                                                                   ' Leaving the key field is raised by hand, then
                                                                   ' focus moves to the description before Aceptar.
                                                                   Evento(captura.txtUnidadDeMedidaID, "OnValidated")
                                                                   captura.txtDescripcion.Focus()
                                                                   captura.txtDescripcion.Text = "Caja"
                                                                   captura.cmdAceptar.PerformClick()
                                                               End Sub)
        ' The save shows exactly one box.
        Assert.Equal({"Los datos han sido guardados"}, vistos)
        Fila(forma.DataGridView1, "PRBU")
        ' The edit dialog opens on the selected unit with its stored description.
        Responder(Sub() forma.cmdEditar.PerformClick(), alAbrir:=Sub(f)
                                                                    Dim captura As frmAgregarEditarUnidadDeMedida = f
                                                                    Assert.Equal("Caja", captura.txtDescripcion.Text)
                                                                    captura.txtDescripcion.Text = "Caja chica"
                                                                    captura.cmdAceptar.PerformClick()
                                                                End Sub)
        Assert.Equal("Caja chica", ObtenerDatosDeUnidadDeMedida("PRBU").Descripcion)

        ' The article uses PRBU both as its own key and as its unit.
        Ejecutar("PRBU", "Insert Into Articulos (ArticuloID, Descripcion, UnidadDeMedidaID) Values (@k, 'Artículo en cajas', @k)")
        Fila(forma.DataGridView1, "PRBU")
        ' The unit used by the article cannot be deleted.
        Assert.Equal({NoSeBorra}, Responder(Sub() forma.cmdBorrar.PerformClick()))
        Ejecutar("PRBU", "Delete From Articulos Where ArticuloID = @k")
        Fila(forma.DataGridView1, "PRBU")
        Responder(Sub() forma.cmdBorrar.PerformClick())
        ' With the article removed, the unit is deleted.
        Assert.False(ExisteUnidadDeMedida("PRBU"))
        forma.Close()
    End Sub

    <Fact>
    Public Sub CategoriaDeCuatroLetrasYEnUsoNoSeBorra()
        Inicio()
        ' Articles in the category go before the category.
        Ejecutar("PRBC", "Delete From Articulos Where CategoriaID = @k", "Delete From CategoriasDeArticulos Where CategoriaID = @k")
        Dim forma As New frmCategoriasDeArticulos
        forma.Show()
        Dim vistos = Responder(Sub() forma.cmdNuevo.PerformClick(), alAbrir:=Sub(f)
                                                                                Dim captura As frmCapturaCategoriaArt = f
                                                                                ' A three-letter key is refused with a box, and the
                                                                                ' dialog stays open for the second try with PRBC.
                                                                                captura.txtCategoriaID.Text = "PRB"
                                                                                captura.txtDescripcion.Focus()
                                                                                captura.txtDescripcion.Text = "Frenos"
                                                                                captura.cmdAceptar.PerformClick()
                                                                                captura.txtCategoriaID.Text = "PRBC"
                                                                                captura.numPctjeUtilidad.Focus()
                                                                                captura.txtDescripcion.Text = "Frenos"
                                                                                captura.numPctjeUtilidad.Value = 40
                                                                                captura.cmdAceptar.PerformClick()
                                                                            End Sub)
        ' Both boxes come from one dialog, in the order of the two Aceptar clicks.
        Assert.Equal({"La Categoria debe ser de 4 letras, revisar", "Los datos han sido guardados"}, vistos)
        ' The header text is checked character for character, accent included.
        Assert.Equal("Categoría", forma.DataGridView1.Columns(0).HeaderText)
        Fila(forma.DataGridView1, "PRBC")
        Responder(Sub() forma.cmdEditar.PerformClick(), alAbrir:=Sub(f)
                                                                    Dim captura As frmCapturaCategoriaArt = f
                                                                    ' The edit dialog opens on the selected category;
                                                                    ' only the percentage changes.
                                                                    captura.numPctjeUtilidad.Value = 45
                                                                    captura.cmdAceptar.PerformClick()
                                                                End Sub)
        ' The stored profit percentage now reads 45.
        Assert.Equal(45D, obtenerPorcentajeUtilidad("PRBC"))

        ' The article with this category makes it used, so deletion is refused.
        Ejecutar("PRBC", "Insert Into Articulos (ArticuloID, Descripcion, CategoriaID) Values (@k, 'Balata', @k)")
        Fila(forma.DataGridView1, "PRBC")
        Assert.Equal({NoSeBorra}, Responder(Sub() forma.cmdBorrar.PerformClick()))
        Ejecutar("PRBC", "Delete From Articulos Where CategoriaID = @k")
        Fila(forma.DataGridView1, "PRBC")
        Responder(Sub() forma.cmdBorrar.PerformClick())
        ' With the article removed, the category is deleted.
        Assert.False(ExisteCategoria("PRBC"))
        forma.Close()
    End Sub

    <Fact>
    Public Sub ArticulosDesdeSusListasConImagenesYExistencias()
        Inicio()
        ' Stock, images, articles, category, unit, locations and warehouse, each before the rows
        ' it refers to.
        Dim limpiar = {"Delete From ExistenciasDeInventarios Where AlmacenID = @k", "Delete From ArticulosImg Where ArticuloID Like 'PRBA%'",
                       "Delete From Articulos Where CategoriaID = @k", "Delete From CategoriasDeArticulos Where CategoriaID = @k",
                       "Delete From UnidadesDeMedida Where UnidadDeMedidaID = @k", "Delete From Localizaciones Where AlmacenID = @k", "Delete From Almacenes Where AlmacenID = @k"}
        Ejecutar("PRBA", limpiar)
        ' The location row is added directly, under the key the warehouse gets next.
        Ejecutar("PRBA", "Insert Into Localizaciones (AlmacenID, LocalizacionID, Descripcion) Values (@k, 'L1', 'Anaquel 1')")
        AgregarCategoria(New clsCategoria With {.CategoriaID = "PRBA", .Descripcion = "Frenos de prueba", .PorcentajeUT = 50})
        AgregarUnidadDeMedida(New ClsUnidadDeMedida With {.UnidadID = "PRBA", .Descripcion = "Pieza"})
        AgregarAlmacen(New clsAlmacen("PRBA", "Almacén de prueba", "Activo"))

        Dim forma As New frmArticulos
        forma.Show()
        ' Fills the description and picks category, unit, warehouse and location from their lists;
        ' the location is picked after its warehouse.
        Dim capturar = Sub(strDescripcion As String)
                           forma.txtDescripcion.Text = strDescripcion
                           Elegir(forma.cmdPVCategorias, "PRBA")
                           Elegir(forma.cmdPVUnidadDeMedida, "PRBA")
                           Elegir(forma.cmdPVAlmacenes, "PRBA")
                           Elegir(forma.cmdPVLocalizaciones, "L1")
                           forma.numCosto.Value = 100
                       End Sub
        Assert.Equal({"Datos incompletos, revisar"}, Responder(Sub() forma.cmdGuardar.PerformClick()))
        capturar("Balata delantera")
        Assert.Equal({"Frenos de prueba", "Anaquel 1"}, {forma.lblNombreDeCategoria.Text, forma.lblNombreLocalizacionDefault.Text})
        ' Cost 100 with the category's 50 percent gives a price of 100 × 1.5 = 150.
        Assert.Equal(150D, forma.numPrecio.Value)
        Assert.Equal({"Los datos han sido guardados"}, Responder(Sub() forma.cmdGuardar.PerformClick()))
        ' Keys start with the category code and count up: 000001 here, 000002 for the next save.
        Assert.Equal("PRBA000001", forma.txtArticuloID.Text)
        ' The box that cmdNuevo raises is answered No, and the screen clears.
        Responder(Sub() forma.cmdNuevo.PerformClick(), DialogResult.No)
        capturar("Disco de freno")
        Responder(Sub() forma.cmdGuardar.PerformClick())
        Assert.Equal("PRBA000002", forma.txtArticuloID.Text)
        Dim objArticulo = ObtenerDatosDeArticulo("PRBA000001")
        Assert.Equal({"Balata delantera", "PRBA", "PRBA", "L1"}, {objArticulo.Descripcion, objArticulo.UnidadDeMedidaID, objArticulo.AlmacenDefault, objArticulo.LocalizacionDefault})
        Assert.Equal(150D, objArticulo.Precio)

        ' The images as the image button records them: the file <article>_<n> and its title.
        For Each strTitulo In {"Vista frontal", "Vista lateral"}
            ' The next image number plus one: 1 for the first title, 2 for the second, which gives
            ' the file names checked below.
            Dim intImagen = ObtenerSigNumImagenArticulo("PRBA000001") + 1
            AgregarImagenArticulo("PRBA000001", "PRBA000001_" & intImagen & ".png", "C:\\Users\\Public\\ImagenesCSM\\Articulos\\" & strTitulo, strTitulo)
        Next
        ' Seven units in stock at L1 make the article used.
        Ejecutar("PRBA", "Insert Into ExistenciasDeInventarios Values ('PRBA000001', @k, 'L1', 7)")
        Elegir(forma.cmdPVArticulos, "PRBA000001")
        ' The images grid lists the file names in the order they were added.
        Assert.Equal({"PRBA000001_1.png", "PRBA000001_2.png"}, forma.dgvImagenes.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("NombreDeArchivo").Value.ToString))
        ' The total stock shows the 7 units inserted above.
        Assert.Equal(7D, forma.numExistenciasTotales.Value)
        ' The stock row keeps the article from being deleted.
        Assert.Equal({NoSeBorra}, Responder(Sub() forma.cmdBorrar.PerformClick()))

        Ejecutar("PRBA", "Delete From ExistenciasDeInventarios Where AlmacenID = @k")
        ' With the stock gone, the deletion proceeds after the confirmation.
        Responder(Sub() forma.cmdBorrar.PerformClick())
        Assert.False(ExisteArticulo("PRBA000001"))

        ' Closed with only a description typed and Yes to saving, the form stays open and saves
        ' nothing.
        Dim strClaveIncompleta = SigNumDeArticulo("")
        ' Only the description is typed, so a save lacks the required fields.
        forma.txtDescripcion.Text = "Balata suelta"
        ' Yes to saving tries the save, which is refused; the form stays open and shows both boxes
        ' in this order.
        Assert.Equal({"¿Desea guardar los cambios pendientes?", "Datos incompletos, revisar"}, Responder(Sub() forma.Close()))
        ' The key that SigNumDeArticulo returned for an empty category must not exist after the
        ' refused save.
        Assert.False(ExisteArticulo(strClaveIncompleta))
        ' Answering No lets the form close without saving.
        Responder(Sub() forma.Close(), DialogResult.No)
        Ejecutar("PRBA", limpiar)
    End Sub

    <Fact>
    Public Sub AlmacenConLocalizacionesQueSeRenombranYBorran()
        Inicio()
        ' Locations go before their warehouse.
        Dim limpiar = {"Delete From Localizaciones Where AlmacenID = @k", "Delete From Almacenes Where AlmacenID = @k"}
        Ejecutar("PRBW", limpiar)
        Dim forma As New frmAlmacenes
        forma.Show()
        ' An empty screen is refused before any field is filled.
        Assert.Equal({"Datos incompletos, revisar"}, Responder(Sub() forma.cmdGuardar.PerformClick()))
        forma.txtAlmacenID.Text = "PRBW"
        forma.txtNombre.Text = "Bodega de prueba"
        ' In edit mode the key box is disabled, so the ID is left alone, which is why the edit
        ' passes an empty ID; Cancel closes the dialog when Aceptar refused.
        Dim localizacion = Function(boton As ToolStripItem, strID As String, strNombre As String) Responder(Sub() boton.PerformClick(), alAbrir:=Sub(f)
                                                                                                                                                   Dim captura As frmAgregaLoc = f
                                                                                                                                                   If captura.txtLocID.Enabled Then captura.txtLocID.Text = strID
                                                                                                                                                   captura.txtNombre.Text = strNombre
                                                                                                                                                   captura.cmdAceptar.PerformClick()
                                                                                                                                                   If captura.Visible Then captura.cmdCancelar.PerformClick()
                                                                                                                                               End Sub)
        ' The location dialog has its own refusal text, distinct from the screens' one.
        Assert.Equal({"Datos Incompletos.. Revisar"}, localizacion(forma.cmdAgregarLoc, "L1", ""))
        localizacion(forma.cmdAgregarLoc, "L1", "Anaquel 1")
        localizacion(forma.cmdAgregarLoc, "L2", "Anaquel 2")
        ' Saving the warehouse stores it with the two locations added in the grid.
        Responder(Sub() forma.cmdGuardar.PerformClick())
        ' Sorted before comparing, so the order the query returns does not matter.
        Assert.Equal({"L1:Anaquel 1", "L2:Anaquel 2"}, ObtenerDatosLocalizaciones("PRBW").Rows.Cast(Of DataRow).Select(Function(r) r("LocalizacionID") & ":" & r("Descripcion")).OrderBy(Function(s) s))

        ' The location to rename is selected first.
        Fila(forma.dgvLocalizaciones, "L2")
        localizacion(forma.cmdEditarRecurso, "", "Anaquel dos")
        Responder(Sub() forma.cmdGuardar.PerformClick())
        ' The new name is in the database after the save.
        Assert.Equal("Anaquel dos", fnDescripcionDeLocalizacion("PRBW", "L2"))

        ' Found again from its list, a warehouse with locations stays; a location deleted from the
        ' grid is gone at once.
        Elegir(forma.cmdPVAlmacenes, "PRBW")
        ' Loaded again from its list, the warehouse shows both locations.
        Assert.Equal(2, forma.dgvLocalizaciones.RowCount)
        Assert.Equal({NoSeBorra}, Responder(Sub() forma.cmdBorrar.PerformClick()))
        Fila(forma.dgvLocalizaciones, "L1")
        ' Called without Responder: the test expects no box here, and one would block the test,
        ' since nothing answers it.
        forma.cmdBorrarRecurso.PerformClick()
        ' The location is gone without the warehouse being saved.
        Assert.False(ExisteLocalizacion("PRBW", "L1"))

        ' Closed with only a name typed and Yes to saving, no warehouse without code is saved.
        Responder(Sub() forma.cmdNuevo.PerformClick(), DialogResult.No)
        ' Only a name is typed; the warehouse key is left empty.
        forma.txtNombre.Text = "Bodega sin clave"
        ' Yes to saving meets the refusal, and the form stays open.
        Assert.Equal({"¿Desea guardar los cambios pendientes?", "Datos incompletos, revisar"}, Responder(Sub() forma.Close()))
        ' No warehouse with an empty key was stored.
        Assert.False(ExisteAlmacen(""))
        Responder(Sub() forma.Close(), DialogResult.No)
        ' Removes the remaining locations and the warehouse.
        Ejecutar("PRBW", limpiar)
    End Sub

End Class
