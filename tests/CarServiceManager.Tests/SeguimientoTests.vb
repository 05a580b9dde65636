Imports System.Net
Imports System.Net.Sockets
Imports System.Text.RegularExpressions

''' <summary>
''' Customer follow-up through its screens and modules: periods, sequences with their e-mail texts,
''' the preview, programmed lots with their list and viewer, the order's sequence on closing, and the
''' sending that the main window's timer runs (modSeguimientoClientes, clsEnvioCorreo) against a
''' small SMTP server of the test. Boxes and dialogs are answered from a timer on the UI thread.
''' </summary>
Public Class SeguimientoTests

    ''' <summary>
    ''' Runs accion while a timer answers each message box with OK and hands each other modal form to
    ''' alAbrir (or closes it). Returns the boxes' texts.
    ''' </summary>
    Private Shared Function Responder(accion As Action, Optional alAbrir As Action(Of Form) = Nothing) As List(Of String)
        ' Collects the text of each modal form that has a private instance field named
        ' msgbox_text, in the order the ticks find them, and is what Responder returns.
        Dim vistos As New List(Of String)
        ' Each modal form is handled only once, so a form still open on a later tick, such as one
        ' whose alAbrir call is still queued, is not answered or closed a second time.
        Dim atendidas As New HashSet(Of Form)
        ' The ticks run on the UI thread while ShowDialog inside accion pumps messages, so every
        ' 150 ms the timer can reach the dialog that is blocking accion.
        Dim reloj As New Timer With {.Interval = 150}
        AddHandler reloj.Tick, Sub()
                                   For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso Not atendidas.Contains(x)).ToList
                                       atendidas.Add(f)
                                       ' A form counts as a message box only because it has this
                                       ' field, found by reflection; any other modal form goes to
                                       ' the Else branches.
                                       Dim texto = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                       If texto IsNot Nothing Then
                                           vistos.Add(texto.GetValue(f))
                                           ' Setting DialogResult on a modal form ends its
                                           ' ShowDialog, so the code that opened the box goes on
                                           ' as if OK had been pressed.
                                           f.DialogResult = DialogResult.OK
                                       ElseIf alAbrir Is Nothing Then
                                           ' With no handler given, any other modal form is closed
                                           ' at once, so accion cannot hang waiting on it.
                                           f.Close()
                                       Else
                                           ' BeginInvoke runs alAbrir after this tick returns,
                                           ' once the form has finished opening; Close then ends
                                           ' its modal loop so accion can continue.
                                           f.BeginInvoke(Sub()
                                                             alAbrir(f)
                                                             f.Close()
                                                         End Sub)
                                       End If
                                   Next
                               End Sub
        ' The timer must be running before accion, because accion does not return until the timer
        ' has answered its dialogs.
        reloj.Start()
        Try
            accion()
        Finally
            ' Disposing in Finally stops the ticks even when accion throws, so they do not answer
            ' dialogs opened later.
            reloj.Dispose()
        End Try
        Return vistos
    End Function

    Private Shared Function Ejecutar(strSql As String, ParamArray valores() As Object) As DataTable
        Dim objSql = Conexion()
        objSql.ConectarBD()
        Dim parametros As New List(Of MySqlParameter)
        For i = 0 To valores.Length - 1
            parametros.Add(New MySqlParameter("@p" & i, valores(i)))
        Next
        Dim dt = objSql.ObtenerDatos(strSql, parametros)
        objSql.CerrarBD()
        Return dt
    End Function

    ''' <summary>
    ''' A key of this run, so that each test's rows are its own.
    ''' </summary>
    Private Shared Function Clave(strPrefijo As String) As String
        ' Keeps the last eight digits of the clock's ticks, zero padded; for example, ticks ending
        ' in 00012345 with prefix "P" give "P00012345".
        Return strPrefijo & (DateTime.Now.Ticks Mod 100000000).ToString("00000000")
    End Function

    Private Shared Sub Cliente(strClienteID As String, strNombre As String, strCiudad As String)
        Ejecutar("Insert Into Clientes (ClienteID, Nombre, Email, RegContribuyente, SetupID, Status, Contacto, Direccion1, Direccion2, Ciudad, Estado, CodigoPostal, Pais, Telefono1, Telefono2, PctjeDescuento, DiasDeCredito, LimiteDeCredito, CreditoDisponible, Comentarios) " &
                 "Values (@p0, @p1, Concat(Lower(@p0), '@clientes.com'), 'RFC', 'CSM', 'Activo', '', 'Calle 1', '', @p2, 'Puebla', '72000', 'Mexico', '2221234567', '', 0, 0, 0, 0, '')", strClienteID, strNombre, strCiudad)
    End Sub

    ''' <summary>
    ''' A sequence of strTipo with one e-mail per entry of dias (days before the reference date, or
    ''' after closing when negative), each with the given subject and body.
    ''' </summary>
    Private Shared Function Secuencia(strTipo As String, strAsunto As String, strCuerpo As String, ParamArray dias() As Integer) As String
        ' Each sequence gets the next number from SigNumSecuencia, status "AC" and description
        ' "Prueba".
        Dim buf As New bufferSecuencias With {.strSecuenciaID = SigNumSecuencia(), .strDescripcion = "Prueba", .strTipoSecuencia = strTipo, .strStatus = "AC"}
        AgregarSecuencia(buf)
        For Each n In dias
            Dim cor As New bufferCorreos With {.strCorreoID = SigNumCorreo(), .strSecuenciaID = buf.strSecuenciaID, .strTituloCorreo = "Correo " & n,
                                              .intEnvDiasDespuesCierre = Math.Max(-n, 0), .intEnviarDiasAntesSigSer = Math.Max(n, 0)}
            AgregarSecuenciaDetalle(cor)
            ' Subject and body are stored after the detail row exists, with the same text for
            ' every e-mail of the sequence.
            ActualizaAsuntoDeCorreo(cor.strCorreoID, buf.strSecuenciaID, strAsunto)
            ActualizaCuerpoCorreo(cor.strCorreoID, buf.strSecuenciaID, strCuerpo)
        Next
        Return buf.strSecuenciaID
    End Function

    <Fact>
    Public Sub PeriodoSeCapturaYNoSeBorraSiLoUsaUnaOrden()
        Conexion()
        strUsuarioDeSesion = "ADMIN"
        Dim p = Clave("P")
        Dim forma As New frmAgregarEditarPeriodosSeg
        forma.Show()
        forma.txtPeriodoID.Text = p
        ' With only the ID typed, accepting shows the incomplete-data box and the form stays open.
        Assert.Equal({"Datos incompletos, revisar"}, Responder(Sub() forma.cmdAceptar.PerformClick()))
        Assert.False(forma.IsDisposed)
        forma.txtDescripcion.Text = "Tres meses"
        forma.numDiasEnPeriodo.Value = 90
        ' Once description and days are filled in, saving shows one box and the form disposes
        ' itself, which the next assertion checks.
        Assert.Equal({"Los datos han sido guardados"}, Responder(Sub() forma.cmdAceptar.PerformClick()))
        Assert.True(forma.IsDisposed)
        Assert.Equal(90.0, ObtenerDatosDePeriodoDeSeguimiento(p).intNumDias)
        Assert.False(PeriodoReferenciadoEnOtrasTablas(p))
        ' An order whose SigServicioEn holds the period's key, here reusing p as the order ID, is
        ' enough to make the period count as referenced.
        Ejecutar("Insert Into OrdenesDeServicioHdr (OrdenDeServicioID, SigServicioEn) Values (@p0, @p0)", p)
        Assert.True(PeriodoReferenciadoEnOtrasTablas(p))
        ' The order row is removed first so the period is no longer referenced when it is deleted.
        Ejecutar("Delete From OrdenesDeServicioHdr Where OrdenDeServicioID = @p0", p)
        BorrarPeriodoDeSeguimiiento(p)
        Assert.False(ExistePeriodoDeSeguimiento(p))
    End Sub

    ''' <summary>
    ''' The sequence dialog, two e-mails from the e-mail dialog, their texts typed and a field inserted
    ''' in the module's editor, and the preview filled from a client chosen in its list.
    ''' </summary>
    <Fact>
    Public Sub SecuenciaConDosCorreosTextosCamposYVistaPrevia()
        Conexion()
        strUsuarioDeSesion = "ADMIN"
        Dim c = Clave("SV")
        Cliente(c, "Vista " & c, "Cholula")
        Dim sec As New frmSecuenciasDeSeguimiento
        sec.Show()
        sec.txtDescripcion.Text = "Secuencia " & c
        ' Index 1 of the type list gives the "CL" type that the assertion reads back.
        sec.cboTipoDeSecuencia.SelectedIndex = 1
        sec.cmdAceptar.PerformClick()
        Assert.True(sec.IsDisposed)
        ' ValorDeRetorno can still be read after the dialog is disposed, and it holds the new
        ' sequence's ID.
        Dim s = sec.ValorDeRetorno
        Assert.Equal("CL", ObtenerTipoSecuencia(s))
        ' The e-mails are added with 2 days and then 1 day; the query below orders by days, so
        ' correos row 0 is the 1-day e-mail.
        For Each n In {2, 1}
            Dim cor As New frmAgregarEditarCorreoElectronico
            cor.setSecuencia(s)
            cor.setTipoSecuencia("Para Envio directo a Clientes")
            cor.Show()
            cor.txtTituloCorr.Text = "Aviso " & n
            cor.numDiasAntesDeFecRef.Value = n
            cor.cmdAceptar.PerformClick()
            Assert.True(cor.IsDisposed)
        Next
        Dim correos = Ejecutar("Select CorreoID, EnvDiasAntesFecRef From SecuenciaSegClientesDet Where SecuenciaID = @p0 Order by EnvDiasAntesFecRef", s)
        Assert.Equal({1, 2}, correos.Rows.Cast(Of DataRow).Select(Function(r) CInt(r(1))))
        ' A sequence with no days given, and so with no e-mails, used at the end for the empty
        ' preview.
        Dim vacia = Secuencia("CL", "", "")

        Dim marco As New Form With {.Width = 1200, .Height = 800}
        Dim modulo As New uctlSeguimientoDeClientes With {.Dock = DockStyle.Fill}
        marco.Controls.Add(modulo)
        marco.Show()
        ' Making a cell of the row whose first column is s current loads that sequence's e-mails
        ' into dgvCorreos.
        modulo.dgvSecuencias.CurrentCell = modulo.dgvSecuencias.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(0).Value = s).Cells(1)
        Assert.Equal(2, modulo.dgvCorreos.RowCount)
        modulo.txtAsuntoDeCorreo.Text = "Hola"
        modulo.rtxtCuerpoCorreo.Text = "Estimado(a)"
        modulo.tscboCampo.SelectedItem = "Nombre"
        ' Focus decides which box gets the field; SelectionStart 4 and 11 are the ends of "Hola"
        ' and "Estimado(a)", and the saved texts below show where each field landed.
        modulo.txtAsuntoDeCorreo.Focus()
        modulo.txtAsuntoDeCorreo.SelectionStart = 4
        modulo.tsbtnInsertarCampo.PerformClick()
        modulo.rtxtCuerpoCorreo.Focus()
        modulo.rtxtCuerpoCorreo.SelectionStart = 11
        modulo.tscboCampo.SelectedItem = "Ciudad"
        modulo.tsbtnInsertarCampo.PerformClick()
        ' The saved texts are checked on the 1-day e-mail, correos row 0.
        Dim id = correos.Rows(0)(0).ToString
        Assert.Equal("Hola [Nombre]", ObtenerAsuntoCorreo(id))
        Assert.Equal("Estimado(a) [Ciudad]", ObtenerCuerpoCorreo(id))

        Dim vista = ""
        ' The preview opens as a modal form; alAbrir selects client c in its field list and reads
        ' both texts, with trailing whitespace trimmed.
        Responder(Sub() modulo.tsbVistaPrevia.PerformClick(),
                  Sub(f)
                      Dim previa As frmVistaPreviaDeCorreo = f
                      previa.dgvListaDeCampos.CurrentCell = previa.dgvListaDeCampos.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(0).Value = c).Cells(1)
                      vista = previa.txtAsuntoDeCorreo.Text.TrimEnd & "|" & previa.rtxtVistaPrevia.Text.TrimEnd
                  End Sub)
        ' The preview replaces [Nombre] and [Ciudad] with client c's name and its city, Cholula.
        Assert.Equal("Hola Vista " & c & "|Estimado(a) Cholula", vista)
        ' A sequence without e-mails has nothing to preview: the button does nothing.
        modulo.dgvSecuencias.CurrentCell = modulo.dgvSecuencias.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(0).Value = vacia).Cells(1)
        Assert.Equal(0, modulo.dgvCorreos.RowCount)
        ' No box and no form is answered, so the list of texts comes back empty.
        Assert.Empty(Responder(Sub() modulo.tsbVistaPrevia.PerformClick()))
        marco.Close()
    End Sub

    ''' <summary>
    ''' A lot for two of three clients: only the ticked ones get the sequence's e-mails, each its days
    ''' before the reference date; the list shows them, the viewer fills them, and one is cancelled.
    ''' </summary>
    <Fact>
    Public Sub LoteProgramadoParaDosClientesSeVeYSeCancela()
        Conexion()
        strUsuarioDeSesion = "ADMIN"
        Dim c = Clave("SL")
        For Each n In {"1", "2", "3"}
            Cliente(c & n, "Cliente " & n & c, "Puebla")
        Next
        Dim s = Secuencia("CL", "Promocion para [Nombre]", "Hola [Nombre] de [Ciudad]", 2, 1)
        Dim lote As New frmProgEnvDeCorreoACtes
        lote.Show()
        ' The reference date is five days ahead, so the e-mails 2 and 1 days before it fall on
        ' today plus 3 and plus 4, as checked below.
        lote.dtpFechaEspecifica.Value = Today.AddDays(5)
        ' Nuevo with changes pending and no sequence chosen saves nothing.
        Assert.Equal({"¿Desea guardar los cambios pendientes?", "Datos incompletos, revisar"}, BaseDeDatosDePrueba.Responder(Sub() lote.cmdNuevo.PerformClick(), DialogResult.Yes))
        Assert.Equal("", lote.txtLoteDeEnvio.Text)
        lote.cboSecDeSeguimiento.SelectedValue = s
        ' Column 0 is the check box and column 1 the client ID; only clients 1 and 2 are ticked,
        ' and client 3 is left out.
        For Each fila As DataGridViewRow In lote.dgvClientesSeleccionados.Rows
            If fila.Cells(1).Value = c & "1" OrElse fila.Cells(1).Value = c & "2" Then fila.Cells(0).Value = True
        Next
        Assert.Equal({"Los datos han sido guardados"}, Responder(Sub() lote.cmdGuardar.PerformClick()))
        ' Read again, the saved clients show ticked in the check box column.
        lote.radVerCtesSelecc.Checked = True
        lote.radVerTodosLosCtes.Checked = True
        ' FormattedValue is compared with True so that only ticked rows are kept.
        Assert.Equal({c & "1", c & "2"}, lote.dgvClientesSeleccionados.Rows.Cast(Of DataGridViewRow).Where(Function(r) True.Equals(r.Cells(0).FormattedValue)).Select(Function(r) r.Cells(1).Value.ToString))
        ' Programming the lot shows two boxes; only their count is checked.
        Assert.Equal(2, Responder(Sub() lote.cmdProgramarEnvio.PerformClick()).Count)
        Dim l = lote.txtLoteDeEnvio.Text
        Assert.Equal("Programado", lote.cboStatus.Text)
        lote.Close()
        ' Two clients times two e-mails give four pending rows, ordered by client and then by send
        ' date.
        Dim filas = Ejecutar("Select ClienteID, FechaEnvio, CuentaDeCorreo From CorreosPorEnviar Where LoteOrigen = @p0 And StatusEnvio = 'PE' Order by ClienteID, FechaEnvio", l)
        Assert.Equal({c & "1", c & "1", c & "2", c & "2"}, filas.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString))
        ' For client 1: today plus 5 minus 2 gives plus 3, and minus 1 gives plus 4.
        Assert.Equal({Today.AddDays(3), Today.AddDays(4)}, filas.Rows.Cast(Of DataRow).Take(2).Select(Function(r) CDate(r(1))))

        ' A mail of the lot already sent, which the list's default filter (Pendientes) hides.
        Ejecutar("Insert Into CorreosPorEnviar (LoteOrigen, ClienteID, FechaEnvio, StatusEnvio) Values (@p0, @p1, @p2, 'EN')", l, c & "1", Today.AddDays(3))

        Dim lista As New frmVerCorreosProgramados
        lista.Show()
        ' Re-reads the grid on each call, keeping only rows whose column 8 holds the lot, because
        ' the grid is reloaded after a deletion.
        Dim propias = Function() lista.dgvCorreosDeSeguimiento.Rows.Cast(Of DataGridViewRow).Where(Function(r) r.Cells(8).Value = l).ToList
        ' Four pending rows show; the sent row added above is hidden by the default filter.
        Assert.Equal(4, propias().Count)
        lista.dgvCorreosDeSeguimiento.CurrentCell = propias()(0).Cells(1)
        Dim asunto = ""
        ' The viewer opens as a modal form, and its subject has [Nombre] replaced by the client
        ' name shown in column 4.
        Responder(Sub() lista.cmdVerCorreoSeleccionado.PerformClick(), Sub(f) asunto = CType(f, frmVisorDeCorreos).txtAsunto.Text)
        Assert.Equal("Promocion para " & propias()(0).Cells(4).Value, asunto.TrimEnd)
        ' The deletion's boxes are answered with OK, and the list reloads.
        Responder(Sub() lista.cmdEliminarCorreoSeleccionado.PerformClick())
        ' The reload keeps the filter: the sent mail stays hidden.
        Assert.Equal(3, propias().Count)
        Assert.DoesNotContain(propias(), Function(r) r.Cells(2).Value = "Enviado")
        lista.Close()
        Ejecutar("Delete From CorreosPorEnviar Where LoteOrigen = @p0", l)
    End Sub

    ''' <summary>
    ''' Closing an order queues its sequence: an e-mail with days after closing from FechaDeCierre,
    ''' the other its days before FechaProxServicio; calling again adds nothing; the viewer fills the
    ''' order's and client's fields.
    ''' </summary>
    <Fact>
    Public Sub SecuenciaDeOrdenCerradaSeProgramaUnaVez()
        Conexion()
        Dim c = Clave("OS")
        Cliente(c, "Orden " & c, "Atlixco")
        ' Day -3 queues an e-mail 3 days after closing; day 5 queues one 5 days before the next
        ' service.
        Dim s = Secuencia("OR", "Su auto [Placas] [Marca]", "[Nombre]: servicio [FechaProxServicio]", -3, 5)
        ' The order ID is the same key c as its client, and the rows it queues carry that ID as
        ' LoteOrigen, which the query below uses.
        Ejecutar("Insert Into OrdenesDeServicioHdr (OrdenDeServicioID, FechaDeIngreso, FechaDeCierre, FechaDeEntrega, Status, ClienteID, Placas, MarcaID, ModeloID, Ano, Color, NombrePlantillaOS, DescripDeServicio, SeguimientoCte, SigServicioEn, TipoDeSecuenciaSeg, FechaProxServicio, Observaciones) " &
                 "Values (@p0, '2027-01-10', '2027-01-10', '2027-01-10', 'Cerrada', @p0, 'ABC-123', '000000', '000000', '2020', 'Rojo', '', '', 1, 'NINGUNO', @p1, '2027-07-10', '')", c, s)
        ' The procedure is called twice, but the assertions expect two rows, so the second call
        ' adds nothing.
        For i = 1 To 2
            Ejecutar("Call spProgramarSecuenciaDeSeguimientoDeOrdenDeServicio(@p0)", c)
        Next
        Dim filas = Ejecutar("Select LineID, FechaEnvio, FechaDeReferencia, EnviarNDias From CorreosPorEnviar Where LoteOrigen = @p0 Order by FechaEnvio", c)
        ' 2027-01-10 plus 3 days gives 1/13/2027; 2027-07-10 minus 5 days gives 7/5/2027.
        Assert.Equal({#1/13/2027#, #7/5/2027#}, filas.Rows.Cast(Of DataRow).Select(Function(r) CDate(r(1))))
        ' Each row keeps its reference date: the closing date for the after-closing e-mail and
        ' FechaProxServicio for the other.
        Assert.Equal({#1/10/2027#, #7/10/2027#}, filas.Rows.Cast(Of DataRow).Select(Function(r) CDate(r(2))))
        ' The viewer loads by LineID, here that of the after-closing e-mail, which sorts first.
        Dim visor As New frmVisorDeCorreos With {.RegistroAConsultar = filas.Rows(0)(0).ToString}
        visor.Show()
        Assert.Equal("Su auto ABC-123 Ninguna", visor.txtAsunto.Text.TrimEnd)
        ' The body appears in lblStatus with [Nombre] filled and FechaProxServicio shown day first
        ' as 10/07/2027.
        Assert.StartsWith("Orden " & c & ": servicio 10/07/2027", visor.lblStatus.Text)
        visor.Close()
        Ejecutar("Delete From CorreosPorEnviar Where LoteOrigen = @p0", c)
        Ejecutar("Delete From OrdenesDeServicioHdr Where OrdenDeServicioID = @p0", c)
    End Sub

    ''' <summary>
    ''' The timer's steps (tareaEnvioCorreos): every due pending row is sent through the options' SMTP
    ''' server with its fields filled and marked sent; a row not yet due and one already sent are not
    ''' sent; with the server stopped the row stays pending and the status says why.
    ''' </summary>
    <Fact>
    Public Sub EnvioMarcaEnviadosYUnFalloQuedaPendiente()
        Conexion()
        Dim c = Clave("SE")
        Cliente(c, "Envio " & c, "Tlaxcala")
        Dim servidor As New ServidorSMTP
        ' The current SMTP settings are read so that Finally can put them back.
        Dim setup = Ejecutar("Select SMTP_ActivarSeguimiento, SMTP_Email, SMTP_TipoDeCuenta, SMTP_Puerto From Setup Where SetupID = 'CSM'").Rows(0)
        ' Sending is switched on and pointed at the test server: SMTP_TipoDeCuenta gets the
        ' loopback address and SMTP_Puerto gets the server's port.
        Ejecutar("Update Setup Set SMTP_ActivarSeguimiento = 'True', SMTP_Email = 'taller@taller.com', SMTP_TipoDeCuenta = '127.0.0.1', SMTP_Puerto = @p0 Where SetupID = 'CSM'", servidor.Puerto)
        Try
            ' @p0 is the client, @p1 the send date, @p2 the status and @p3 the subject.
            Dim strAlta = "Insert Into CorreosPorEnviar (LoteOrigen, ClienteID, FechaEnvio, StatusEnvio, CuentaDeCorreo, AsuntoCorreo, CuerpoCorreo) Values ('PRG', @p0, @p1, @p2, Concat(Lower(@p0), '@clientes.com'), @p3, 'Hola [Nombre] de [Ciudad]')"
            Ejecutar(strAlta, c, Today, "PE", "Hoy [ClienteID]")
            Ejecutar(strAlta, c, Today.AddDays(1), "PE", "Manana [ClienteID]")
            Ejecutar(strAlta, c, Today.AddDays(-1), "EN", "Ayer [ClienteID]")
            modSeguimientoClientes.EstablecerDatosCuentaCorreo()
            Assert.True(modSeguimientoClientes.validarActivacionEnvioCorreo)
            ' Each step fetches a due e-mail and sends it, as the timer would; the loop stops when
            ' the status bar reports waiting, and rows due for other clients may be sent too.
            For i = 1 To 50
                modSeguimientoClientes.ObtenerDatosCorreoCliente()
                modSeguimientoClientes.EnviarCorreoSeguimiento()
                If modSeguimientoClientes.getMensajeStatusBar = "Envio de correo: En espera" Then Exit For
                Assert.StartsWith("Correo enviado correctamente ", modSeguimientoClientes.getMensajeStatusBar)
            Next
            ' Only messages addressed to this client count; other due rows in the database may
            ' also reach the server.
            Dim propios = servidor.Mensajes.Where(Function(m) m.Contains(c.ToLower & "@clientes.com")).ToList
            Assert.Single(propios)
            Assert.Contains("Hoy " & c, propios(0))
            Assert.Contains("Hola Envio " & c & " de Tlaxcala", propios(0))
            ' In insertion order: today's row is now sent, tomorrow's is still pending, and
            ' yesterday's keeps its earlier sent status.
            Assert.Equal({"EN", "PE", "EN"}, Ejecutar("Select StatusEnvio From CorreosPorEnviar Where ClienteID = @p0 Order by LineID", c).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString))

            ' With the listener stopped, the connection fails, and the new due row is expected to
            ' stay pending.
            servidor.Detener()
            Ejecutar(strAlta, c, Today, "PE", "Otro")
            modSeguimientoClientes.ObtenerDatosCorreoCliente()
            modSeguimientoClientes.EnviarCorreoSeguimiento()
            Assert.StartsWith("Error al enviar correo", modSeguimientoClientes.getMensajeStatusBar)
            Assert.Equal({"EN", "PE", "EN", "PE"}, Ejecutar("Select StatusEnvio From CorreosPorEnviar Where ClienteID = @p0 Order by LineID", c).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString))
        Finally
            servidor.Detener()
            ' Finally puts the saved SMTP settings back and deletes this client's rows, even when
            ' an assertion fails.
            Ejecutar("Update Setup Set SMTP_ActivarSeguimiento = @p0, SMTP_Email = @p1, SMTP_TipoDeCuenta = @p2, SMTP_Puerto = @p3 Where SetupID = 'CSM'", setup(0), setup(1), setup(2), setup(3))
            Ejecutar("Delete From CorreosPorEnviar Where ClienteID = @p0", c)
        End Try
    End Sub

    ''' <summary>
    ''' An SMTP server on a free local port that keeps each message's text, with the UTF-8 subject
    ''' and base64 body that SmtpClient writes decoded.
    ''' </summary>
    Private Class ServidorSMTP
        ''' <summary>
        ''' Port 0 lets the system pick a free port; Puerto reads the chosen one after Start.
        ''' </summary>
        Private ReadOnly escucha As New TcpListener(IPAddress.Loopback, 0)
        Public ReadOnly Mensajes As New System.Collections.Concurrent.ConcurrentQueue(Of String)

        Public Sub New()
            escucha.Start()
            ' The thread is a background thread, so it does not keep the test process alive.
            Dim hilo As New Threading.Thread(AddressOf Atender) With {.IsBackground = True}
            hilo.Start()
        End Sub

        Public ReadOnly Property Puerto As String
            Get
                Return CType(escucha.LocalEndpoint, IPEndPoint).Port.ToString
            End Get
        End Property

        Public Sub Detener()
            escucha.Stop()
        End Sub

        ''' <summary>
        ''' Serves one connection at a time: it greets with 220, answers each command with 250, and
        ''' answers DATA with 354, reading lines up to a lone "." before its 250.
        ''' </summary>
        Private Sub Atender()
            Try
                Do
                    Using cliente = escucha.AcceptTcpClient(), flujo = cliente.GetStream(),
                          lector As New IO.StreamReader(flujo), escritor As New IO.StreamWriter(flujo) With {.AutoFlush = True, .NewLine = vbCrLf}
                        escritor.WriteLine("220 prueba")
                        Dim linea = lector.ReadLine()
                        Do While linea IsNot Nothing AndAlso Not linea.StartsWith("QUIT")
                            If linea.StartsWith("DATA") Then
                                escritor.WriteLine("354 datos")
                                Dim texto As New Text.StringBuilder
                                linea = lector.ReadLine()
                                Do While linea <> "."
                                    texto.Append(linea).Append(vbCrLf)
                                    linea = lector.ReadLine()
                                Loop
                                Mensajes.Enqueue(Decodificar(texto.ToString))
                            End If
                            escritor.WriteLine("250 OK")
                            linea = lector.ReadLine()
                        Loop
                        ' 221 is sent only when the client ended with QUIT and not when the
                        ' connection closed.
                        If linea IsNot Nothing Then escritor.WriteLine("221 adios")
                    End Using
                Loop
            Catch ex As Exception
            End Try
        End Sub

        Private Shared Function Decodificar(strMensaje As String) As String
            ' Headers and body are split at the first blank line.
            Dim partes = strMensaje.Split({vbCrLf & vbCrLf}, 2, StringSplitOptions.None)
            ' Each =?utf-8?B?...?= header word is replaced by its base64-decoded UTF-8 text; the
            ' match ignores case.
            Dim encabezado = Regex.Replace(partes(0), "=\?utf-8\?B\?([^?]*)\?=", Function(m) Text.Encoding.UTF8.GetString(Convert.FromBase64String(m.Groups(1).Value)), RegexOptions.IgnoreCase)
            Dim cuerpo = partes(1)
            ' If the headers mention base64, the body is decoded after its line breaks are
            ' removed; otherwise it is kept as it arrived.
            If partes(0).Contains("base64") Then cuerpo = Text.Encoding.UTF8.GetString(Convert.FromBase64String(cuerpo.Replace(vbCrLf, "")))
            Return encabezado & vbCrLf & cuerpo
        End Function
    End Class

End Class
