Imports System.IO
Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Options, users and permissions through their forms, as the main window opens them. The boxes
''' and dialogs that the forms open are answered from a timer on the UI thread (Responder).
''' </summary>
Public Class AdministracionTests

    ''' <summary>
    ''' Runs accion while a timer answers each message box with respuesta and hands each other modal
    ''' form to alAbrir (default: closes it). Returns the boxes' texts and the forms' type names.
    ''' </summary>
    Private Shared Function Responder(accion As Action, Optional respuesta As DialogResult = DialogResult.OK, Optional alAbrir As Action(Of Form) = Nothing) As List(Of String)
        ' Keeps what the timer saw, in order. It stays empty when nothing modal opened, which is
        ' what the tests check with Assert.Empty.
        Dim vistos As New List(Of String)
        ' Each form is handled once. Without this, a form that is still open on the next 150 ms
        ' tick would be answered and counted again.
        Dim atendidas As New HashSet(Of Form)
        ' The forms timer's ticks are delivered only while a message loop runs. While accion
        ' blocks in a message box or ShowDialog, they arrive through that modal loop on the same
        ' thread.
        Dim reloj As New Timer With {.Interval = 150}
        AddHandler reloj.Tick, Sub()
                                   ' ToList takes a snapshot, because closing a form changes
                                   ' Application.OpenForms during the loop.
                                   For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso Not atendidas.Contains(x)).ToList
                                       atendidas.Add(f)
                                       ' A form with a private msgbox_text field is taken to be a
                                       ' message box. Setting its DialogResult ends the box with
                                       ' respuesta.
                                       Dim texto = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                       If texto IsNot Nothing Then
                                           vistos.Add(texto.GetValue(f))
                                           f.DialogResult = respuesta
                                       Else
                                           vistos.Add(f.GetType.Name)
                                           ' Closing a modal form ends its ShowDialog, so the
                                           ' action under test can go on.
                                           If alAbrir Is Nothing Then f.Close() Else alAbrir(f)
                                       End If
                                   Next
                               End Sub
        reloj.Start()
        Try
            accion()
        Finally
            ' Disposing the timer in Finally stops it even when accion throws, so a later
            ' Responder is not answered by an earlier timer.
            reloj.Dispose()
        End Try
        Return vistos
    End Function

    ''' <summary>
    ''' Takes one SMTP conversation on a free local port and keeps what the client sent.
    ''' </summary>
    Private Class BuzonSmtp
        ''' <summary>
        ''' Port 0 lets the system choose a free port, and the port actually given is read back from
        ''' LocalEndpoint.
        ''' </summary>
        Private ReadOnly escucha As New TcpListener(IPAddress.Loopback, 0)
        Public ReadOnly Hilo As New Threading.Thread(AddressOf Atender)
        Public Recibido As String = ""
        Public ReadOnly Puerto As Integer

        Public Sub New()
            escucha.Start()
            Puerto = CType(escucha.LocalEndpoint, IPEndPoint).Port
            ' A background thread does not keep the test process alive if no client ever connects.
            Hilo.IsBackground = True
            Hilo.Start()
        End Sub

        Private Sub Atender()
            ' Only one client is accepted. AutoFlush sends each reply at once, and replies end in
            ' CRLF as SMTP expects.
            Using cliente = escucha.AcceptTcpClient(), lector As New StreamReader(cliente.GetStream), escritor As New StreamWriter(cliente.GetStream) With {.AutoFlush = True, .NewLine = vbCrLf}
                escritor.WriteLine("220 buzon")
                Dim enDatos = False
                Dim linea = lector.ReadLine()
                Do While linea IsNot Nothing
                    ' Every line is kept with LF appended, the message body included. The test
                    ' reads this only after Hilo.Join, once this thread has finished.
                    Recibido &= linea & vbLf
                    If enDatos Then
                        ' Inside DATA, a line holding only "." ends the message and is answered
                        ' with 250.
                        enDatos = (linea <> ".")
                        If Not enDatos Then escritor.WriteLine("250 ok")
                    ElseIf linea.StartsWith("DATA") Then
                        enDatos = True
                        escritor.WriteLine("354 sigue")
                    ElseIf linea.StartsWith("QUIT") Then
                        escritor.WriteLine("221 adios")
                        Exit Do
                    Else
                        ' Every other command, such as MAIL FROM or RCPT TO, gets 250 without any
                        ' check.
                        escritor.WriteLine("250 ok")
                    End If
                    linea = lector.ReadLine()
                Loop
            End Using
            ' The listener stops after the one conversation, so a later connection to Puerto is
            ' refused. The last click in the mail test relies on this.
            escucha.Stop()
        End Sub
    End Class

    ''' <summary>
    ''' Deletes the user's permission rows, then the user. A name of "" leaves it deleted, which
    ''' serves as cleanup; any other name adds the user anew with no permissions.
    ''' </summary>
    Private Shared Sub NuevoUsuario(strUsuarioID As String, strNombre As String, strPassword As String)
        Dim objSql = Conexion()
        objSql.ConectarBD()
        objSql.AgregarModifElimDatos("Delete From PermisosAUsuarios Where UsuarioID = @id", New MySqlParameter("@id", strUsuarioID))
        objSql.AgregarModifElimDatos("Delete From Usuarios Where UsuarioID = @id", New MySqlParameter("@id", strUsuarioID))
        objSql.CerrarBD()
        If strNombre <> "" Then AgregarUsuario(New clsUsuario With {.UsuarioID = strUsuarioID, .Nombre = strNombre, .Password = strPassword})
    End Sub

    <Fact>
    Public Sub OpcionesSeGuardanYElMarcoLasMuestra()
        Conexion()
        strUsuarioDeSesion = "ADMIN"
        ' The options in force are kept and written back in Finally, so the shared database ends
        ' as it started.
        Dim previas = modOpciones.ObtenerDatosDeOpciones()
        Try
            Dim forma As New frmOpciones
            forma.Show()
            Assert.Equal(previas.IMP_Nombre, forma.txtNombreImpuesto.Text)
            ' A name made only of a space counts as incomplete, and the next assert checks that
            ' nothing was saved.
            forma.txtNombre.Text = " "
            Assert.Equal({"Datos incompletos, revisar"}, Responder(Sub() forma.cmdAceptar.PerformClick()))
            Assert.Equal(previas.Nombre, modOpciones.ObtenerDatosDeOpciones().Nombre)

            forma.txtNombre.Text = "Taller Mecánico López"
            forma.txtIdContribuyente.Text = "LOPJ800101ABC"
            forma.txtNombreImpuesto.Text = "IVA FRONTERA"
            forma.numPctjeImpuesto.Value = 8.5D
            forma.chkActivarSeguimiento.Checked = True
            forma.cboTipoDeCuenta.Text = "email-smtp.us-east-1.amazonaws.com"
            forma.txtPuerto.Text = "587"
            ' VB does not escape backslashes, so this text holds doubled ones. The test expects
            ' them back single, as C:\Respaldos\CSM.
            forma.txtRutaRespaldo.Text = "C:\\Respaldos\\CSM"
            Assert.Equal({"Los datos han sido guardados"}, Responder(Sub() forma.cmdAceptar.PerformClick()))
            Dim leidas = modOpciones.ObtenerDatosDeOpciones()
            Assert.Equal({"Taller Mecánico López", "LOPJ800101ABC", "IVA FRONTERA", "True", "email-smtp.us-east-1.amazonaws.com", "587", "C:\Respaldos\CSM"},
                         {leidas.Nombre, leidas.ContribuyenteID, leidas.IMP_Nombre, leidas.SMTP_ActivarSeguimiento, leidas.SMTP_TipoDeCuenta, leidas.SMTP_Puerto, leidas.RutaRespaldo})
            Assert.Equal(8.5D, leidas.IMP_Porcentaje)

            Dim marco As New frmMarcoDeTrabajo
            marco.Show()
            ' The frame is expected to build its title and its first status item from the options
            ' just saved.
            Assert.Equal("CarService Manager - Taller Mecánico López", marco.Text)
            Assert.Equal("Seguimiento de Clientes: ACTIVADO", marco.stsStatusBar.Items(0).Text)
            marco.Dispose()
        Finally
            modOpciones.ActualizarOpciones(previas)
        End Try
    End Sub

    <Fact>
    Public Sub CorreoDePruebaLlegaAlServidorOAvisaDelError()
        Conexion()
        strUsuarioDeSesion = "ADMIN"
        Dim previas = modOpciones.ObtenerDatosDeOpciones()
        ' The mailbox thread is already waiting before any click, and the first click must not
        ' reach it.
        Dim buzon As New BuzonSmtp
        Try
            Dim forma As New frmOpciones
            forma.Show()
            forma.txtNombre.Text = "Taller Prueba Correo"
            forma.TabControl1.SelectedTab = forma.tbpCorreo
            forma.cboTipoDeCuenta.Text = "127.0.0.1"
            forma.txtCorreo.Text = "taller@prueba.example"
            forma.txtPassword.Text = ""
            ' An empty port is rejected before any connection is made, so the mailbox still has
            ' its one conversation left.
            forma.txtPuerto.Text = ""
            Assert.Equal({"Datos incompletos, revisar"}, Responder(Sub() forma.cmdCorreoDePrueba.PerformClick()))

            forma.txtPuerto.Text = buzon.Puerto.ToString
            Assert.Equal({"Correo enviado correctamente"}, Responder(Sub() forma.cmdCorreoDePrueba.PerformClick()))
            ' The mailbox thread ends after QUIT. Up to five seconds are allowed for the client to
            ' finish.
            Assert.True(buzon.Hilo.Join(5000))
            Assert.Contains("RCPT TO:<taller@prueba.example>", buzon.Recibido)
            Assert.Contains("Subject: Correo de Prueba", buzon.Recibido)
            ' The sender is expected to carry txtNombre as its display name.
            Assert.Contains("""Taller Prueba Correo"" <taller@prueba.example>", buzon.Recibido)

            ' Nobody listens on that port any more.
            Assert.StartsWith("Error al enviar correo", Responder(Sub() forma.cmdCorreoDePrueba.PerformClick()).Single)
            forma.Close()
        Finally
            modOpciones.ActualizarOpciones(previas)
        End Try
    End Sub

    <Fact>
    Public Sub UsuariosSeAgreganEditanYBorranConSusRechazos()
        Conexion()
        strUsuarioDeSesion = "ADMIN"
        ' Clears what an earlier failed run may have left.
        NuevoUsuario("PRUEBAUSR", "", "")

        Dim alta As New frmAgregarEditarUsuario
        alta.Show()
        alta.txtCveUsuario.Text = "PRUEBAUSR"
        alta.txtContraseña.Text = "clave1"
        Assert.Equal({"Datos incompletos, revisar"}, Responder(Sub() alta.cmdAceptar.PerformClick()))
        Assert.False(ExisteUsuario("PRUEBAUSR"))
        alta.txtNombreUsuario.Text = "Usuario de Prueba"
        Assert.Equal({"Los datos han sido guardados"}, Responder(Sub() alta.cmdAceptar.PerformClick()))
        ' Being asked to confirm the saved password shows the user was created.
        Assert.True(PasswordCorrecto("PRUEBAUSR", "clave1"))

        ' Saved again under the same key: the user is updated, not added twice.
        alta = New frmAgregarEditarUsuario
        alta.Show()
        alta.txtCveUsuario.Text = "PRUEBAUSR"
        alta.txtNombreUsuario.Text = "Usuario Editado"
        alta.txtContraseña.Text = "clave2"
        Responder(Sub() alta.cmdAceptar.PerformClick())
        Assert.Equal("Usuario Editado", NombreDeUsuario("PRUEBAUSR"))
        ' After the second save, the first password no longer works.
        Assert.False(PasswordCorrecto("PRUEBAUSR", "clave1"))

        Dim lista As New frmUsuarios
        lista.Show()
        ' Selects only the first row whose first cell holds the key. First throws if no such row
        ' is shown.
        Dim seleccionar = Sub(strUsuarioID As String)
                              lista.dgvUsuarios.ClearSelection()
                              lista.dgvUsuarios.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(0).Value = strUsuarioID).Selected = True
                          End Sub
        seleccionar("PRUEBAUSR")
        Dim editada As frmAgregarEditarUsuario = Nothing
        ' alAbrir keeps the edit form and cancels it, and its fields are still read afterwards.
        Responder(Sub() lista.cmdEditar.PerformClick(), alAbrir:=Sub(f)
                                                                    editada = f
                                                                    editada.cmdCancelar.PerformClick()
                                                                End Sub)
        Assert.Equal({"PRUEBAUSR", "Usuario Editado", "clave2"}, {editada.txtCveUsuario.Text, editada.txtNombreUsuario.Text, editada.txtContraseña.Text})
        Assert.False(editada.txtCveUsuario.Enabled)

        seleccionar("ADMIN")
        Assert.Equal({"El usuario Administrador no puede ser eliminado"}, Responder(Sub() lista.cmdBorrar.PerformClick()))
        strUsuarioDeSesion = "PRUEBAUSR"
        ' PRUEBAUSR has no rights yet, so editing is refused with a single box.
        Assert.StartsWith("No se tienen privilegios", Responder(Sub() lista.cmdEditar.PerformClick()).Single)
        strUsuarioDeSesion = "ADMIN"

        ' The allowed number of users is set one below the grid's RowCount, and cmdNuevo is
        ' expected to refuse with the licence message.
        intNumUsuariosPermitidos = lista.dgvUsuarios.RowCount - 1
        Assert.StartsWith("La licencia adquirida solo permite", Responder(Sub() lista.cmdNuevo.PerformClick()).Single)

        seleccionar("PRUEBAUSR")
        ' Answering Yes confirms the deletion.
        Assert.Equal({"El Usuario PRUEBAUSR se eliminará permanentemente ¿desea continuar?"}, Responder(Sub() lista.cmdBorrar.PerformClick(), DialogResult.Yes))
        Assert.False(ExisteUsuario("PRUEBAUSR"))
        Assert.False(lista.dgvUsuarios.Columns(2).Visible)
        lista.Close()
    End Sub

    <Fact>
    Public Sub UsuarioConDosPermisosEntraYSeLeNieganLasDemas()
        Conexion()
        strUsuarioDeSesion = "ADMIN"
        NuevoUsuario("PRUEBAPER", "Usuario de Permisos", "clave")
        ' ADMIN is expected to pass even for code 999.
        Assert.True(UsuarioTieneAccesoA("ADMIN", "999"))

        Dim permisos As New frmPermisosAUsuarios
        permisos.Show()
        ' The picker dialog is driven directly: search text, first row, select.
        Responder(Sub() permisos.cmdPVUsuarioID.PerformClick(), alAbrir:=Sub(f)
                                                                            Dim pv As frmListaDePV = f
                                                                            pv.txtTextoABuscar.Text = "PRUEBAPER"
                                                                            pv.DataGridView1.Rows(0).Selected = True
                                                                            pv.cmdSeleccionar.PerformClick()
                                                                        End Sub)
        Assert.Equal("Usuario de Permisos", permisos.txtNombreDeUsario.Text)
        For Each fila As DataGridViewRow In permisos.dgvPermisos.Rows
            ' Ticks only the rows with codes 501 and 403.
            If fila.Cells("Codigo").Value = "501" Or fila.Cells("Codigo").Value = "403" Then fila.Cells(0).Value = True
        Next
        Assert.Equal({"Los datos han sido guardados"}, Responder(Sub() permisos.cmdGuardar.PerformClick()))
        ' Read again, the saved rights, and no other, show ticked in the check box column.
        permisos.cmdCancelar.PerformClick()
        ' The ticked rows are read through FormattedValue and expected in grid order.
        Assert.Equal({"403", "501"}, permisos.dgvPermisos.Rows.Cast(Of DataGridViewRow).Where(Function(r) True.Equals(r.Cells(0).FormattedValue)).Select(Function(r) r.Cells("Codigo").Value.ToString))

        Dim previo = ModLicenciamiento.Licencia.UsNumber
        ' Raising the licence's user count keeps the login from being refused for that count. It
        ' is restored in Finally, together with the concurrent-user record the login left.
        ModLicenciamiento.Licencia.UsNumber = 100
        Dim login As New frmLogin
        login.Show()
        login.txtUsuario.Text = "PRUEBAPER"
        login.txtPassword.Text = "clave"
        Try
            ' A successful login opens no box.
            Assert.Empty(Responder(Sub() login.cmdAceptar.PerformClick()))
        Finally
            ModLicenciamiento.Licencia.UsNumber = previo
            EliminarRegistroUsuariosConcurrentes("PRUEBAPER")
        End Try
        Assert.Equal("PRUEBAPER", strUsuarioDeSesion)

        Dim marco As New frmMarcoDeTrabajo
        marco.Show()
        ' With those two rights, Clientes opens its form, while Proveedores and Opciones are
        ' denied.
        Assert.Equal({"frmCLientes"}, Responder(Sub() marco.ClientesToolStripMenuItem2.PerformClick()))
        Assert.Equal({"No se tiene derecho de acceso"}, Responder(Sub() marco.ProveedoresToolStripMenuItem.PerformClick()))
        Assert.Equal({"No se tiene derecho de acceso"}, Responder(Sub() marco.mnuopOpciones.PerformClick()))
        marco.Dispose()

        ' Unticked and saved again, the right is gone.
        strUsuarioDeSesion = "ADMIN"
        permisos.dgvPermisos.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("Codigo").Value = "501").Cells(0).Value = False
        ' With no connection to the database nothing is saved, and nothing says it was.
        Call New ClsConfiguracionBDXML().crearArchivoConfguracionXML(Servidor, "1", Base, Usuario, Clave)
        ' After the configuration is rewritten, the save shows no box at all.
        Assert.Empty(Responder(Sub() permisos.cmdGuardar.PerformClick()))
        ' Conexion() is called again so the following steps reach the database.
        Conexion()
        ' The right is still present, because the failed save changed nothing.
        Assert.True(UsuarioTieneAccesoA("PRUEBAPER", "501"))
        Responder(Sub() permisos.cmdGuardar.PerformClick())
        ' UsuarioTieneAccesoA shows the denial box itself when it returns False, so the check runs
        ' inside Responder.
        Assert.Equal({"No se tiene derecho de acceso"}, Responder(Sub() Assert.False(UsuarioTieneAccesoA("PRUEBAPER", "501"))))
        Assert.True(UsuarioTieneAccesoA("PRUEBAPER", "403"))
        ' Closing the screen opens a box, which is answered No.
        Responder(Sub() permisos.Close(), DialogResult.No)
        ' Leaves the test user and its rights deleted.
        NuevoUsuario("PRUEBAPER", "", "")
    End Sub

End Class
