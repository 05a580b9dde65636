''' <summary>
''' Runs the main window of a service-shop application, with a panel that holds one module user
''' control at a time, menus that open modal maintenance forms or reports, a status bar, and a timer
''' that drives a concurrent-user register and customer follow-up mail. Module buttons and report
''' items first ask modUsuarios whether the session user holds an access code, and the maintenance
''' forms report their own blnTienePermiso. Opening a module creates it, docks it and adds it to
''' pnlPrincipal, and picBackToMainMnu_Click removes and disposes whichever modules exist. Load
''' fills the title and status bar from modOpciones, and the timer tick runs its network checks on
''' the UI thread before handing mail work to a separate thread that reports back through
''' BeginInvoke. Closing asks for confirmation, FormClosing drops the register entry only when the
''' close goes ahead, and Closed sets FinDeSesion.
''' </summary>
Public Class frmMarcoDeTrabajo

    ''' <summary>
    ''' Each of these six fields holds the one live instance of a module control, or Nothing while
    ''' that module is closed. The click handlers treat Nothing as "not open", so every place that
    ''' removes a module must also reset its field to Nothing, or the next click would try to remove
    ''' a disposed control instead of building a new one.
    ''' </summary>
    Private dynctlOrdsServicio As uctlOrdenesDeServicio
    Private dynctlInventarios As uctInventarios
    Private dynctlSeguimientoDeCtes As uctlSeguimientoDeClientes
    Private dynctlCuentasPorCobrar As uctlCuentasPorCobrar
    Private dynctlCuentasPorPagar As uctlCuentasPorPagar
    Private dynctlCompras As uctlCompras

    ''' <summary>
    ''' Both MostrarNombreDeEmpresaEnTituloDemarcoDeTrabajo and ActualizarStatusBar overwrite this
    ''' with freshly fetched option data, so it reflects the stored options only as of the last of
    ''' those calls. Inside mnuopOpciones_Click a local variable with the same name hides this
    ''' field.
    ''' </summary>
    Private objOpciones As clsOpciones

    ''' <summary>
    ''' Backing field for FinDeSesion. It starts as False, and within this class it is set only by
    ''' the Closed handler, which sets it to True.
    ''' </summary>
    Private blnFinDeSesion As Boolean

    ''' <summary>
    ''' Lets the code that created this window find out, after the window has closed, that the
    ''' session ended. The setter is public, so outside code can also change the value.
    ''' </summary>
    Public Property FinDeSesion() As Boolean
        Get
            Return blnFinDeSesion
        End Get
        Set(ByVal value As Boolean)
            blnFinDeSesion = value
        End Set
    End Property
    

    Private Sub MostrarNombreDeEmpresaEnTituloDemarcoDeTrabajo()
        ' The options are fetched again on every call rather than reused, so the title shows what
        ' is stored at the moment the window loads.
        objOpciones = modOpciones.ObtenerDatosDeOpciones()

        ' If the name is empty or contains only spaces, the title keeps its designer value.
        ' Otherwise the trimmed name is appended after a fixed prefix. For example, "  Taller Sur
        ' " is shown as the prefix, a dash and "Taller Sur".
        If Trim(objOpciones.Nombre) <> "" Then

            Me.Text = "CarService Manager - " & Trim(objOpciones.Nombre)

        End If
    End Sub

    Private Sub ActualizarStatusBar()
        Dim stringActivadoODesactivado As String

        objOpciones = modOpciones.ObtenerDatosDeOpciones()

        ' The setting is compared as text after trimming. Only the string "True", with any
        ' surrounding spaces, produces the activated label. Any other value, including an empty
        ' one, falls to the deactivated label.
        If Trim(objOpciones.SMTP_ActivarSeguimiento) = "True" Then
            stringActivadoODesactivado = "ACTIVADO"

        Else
            stringActivadoODesactivado = "DESACTIVADO"
        End If

        ' Only items 0, 2 and 4 of the status strip are written, and the items between them keep
        ' their designer contents. Reordering the strip's items in the designer therefore changes
        ' which text lands in which slot.
        stsStatusBar.Items(0).Text = "Seguimiento de Clientes: " & Trim(stringActivadoODesactivado)
        stsStatusBar.Items(2).Text = "Usuario: " & Trim(modDatosDeSesion.strUsuarioDeSesion)
        stsStatusBar.Items(4).Text = "Versión: " & Trim(modFuncionesDeUsoGeneral.VersionDeBaseDeDatos)


    End Sub

    ''' <summary>
    ''' Runs on its own thread, started from tm_Seguimiento_Tick. It loads the recipient data, sends
    ''' the follow-up mail, then passes the module's status text to the UI thread. A Thread created
    ''' this way is a foreground thread, so the process keeps running until the send returns.
    ''' </summary>
    Private Sub tareaEnvioCorreos()
        modSeguimientoClientes.ObtenerDatosCorreoCliente()
        modSeguimientoClientes.EnviarCorreoSeguimiento()
        ' The message is read only after both module calls have returned, so it describes the run
        ' that just finished.
        Dim strMensaje As String = modSeguimientoClientes.getMensajeStatusBar
        Try
            ' Controls may only be changed from the thread that created them, so the label update
            ' is queued to the UI thread instead of being assigned here. BeginInvoke returns at
            ' once, without waiting for the label to change.
            Me.BeginInvoke(New MethodInvoker(Sub() Me.lblSegCliEstatus.Text = strMensaje))
        Catch ex As InvalidOperationException
            ' The window was closed while the mail was being sent, so there is no status bar left.
        End Try
    End Sub

    Private Sub picBackToMainMnu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBackToMainMnu.Click

        ' Puts the window back in its main-menu state, starting by clearing the active-module
        ' label and showing the main tool strip.
        lblModuloActivo.Text = ""

        tlsMainToolBar.Visible = True

        ' Every module is torn down in the same three steps. Removing it from the panel stops
        ' layout and drawing, disposing it releases its window handle and child controls, and
        ' resetting the field lets the next button click build a fresh instance. Fields that are
        ' already Nothing are skipped, so a call with no module open only resets the labels and
        ' toolbars.
        If Not dynctlOrdsServicio Is Nothing Then

            pnlPrincipal.Controls.Remove(dynctlOrdsServicio)
            dynctlOrdsServicio.Dispose()
            dynctlOrdsServicio = Nothing
        End If

        If Not dynctlInventarios Is Nothing Then

            pnlPrincipal.Controls.Remove(dynctlInventarios)
            dynctlInventarios.Dispose()
            dynctlInventarios = Nothing
        End If



        If Not dynctlSeguimientoDeCtes Is Nothing Then

            pnlPrincipal.Controls.Remove(dynctlSeguimientoDeCtes)
            dynctlSeguimientoDeCtes.Dispose()
            dynctlSeguimientoDeCtes = Nothing
        End If


        If Not dynctlCuentasPorCobrar Is Nothing Then

            pnlPrincipal.Controls.Remove(dynctlCuentasPorCobrar)
            dynctlCuentasPorCobrar.Dispose()
            dynctlCuentasPorCobrar = Nothing
        End If

        If Not dynctlCuentasPorPagar Is Nothing Then

            pnlPrincipal.Controls.Remove(dynctlCuentasPorPagar)
            dynctlCuentasPorPagar.Dispose()
            dynctlCuentasPorPagar = Nothing
        End If

        If Not dynctlCompras Is Nothing Then

            pnlPrincipal.Controls.Remove(dynctlCompras)
            dynctlCompras.Dispose()
            dynctlCompras = Nothing
        End If

        ' The header, the button panel and the back arrow are reset after all removals, so the
        ' main menu reappears over an empty panel.
        lblEncabezadoModuloActivo.Text = "Principal"

        pnlToolBar.Visible = True
        picBackToMainMnu.Visible = False

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        Dim objArticulos As New frmArticulos()
        objArticulos.ShowDialog()

    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim objCategoriaDeArticulos As New frmCategoriasDeArticulos()
        objCategoriaDeArticulos.ShowDialog()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        ' Passes its arguments to the back-arrow handler, so the result is identical to clicking
        ' the back arrow.
        picBackToMainMnu_Click(sender, e)

    End Sub

    Private Sub cmdOrdenesDeServicio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOrdenesDeServicio.Click

        ' A return value of 0 from UsuarioTieneAccesoA means no access, and the click is ignored
        ' without touching the panel. Any other value lets the module open. The access code is
        ' passed as a string.
        If modUsuarios.UsuarioTieneAccesoA(modDatosDeSesion.strUsuarioDeSesion, "300") = 0 Then
            Exit Sub
        End If


        ' The button works as a toggle. With no instance, the module is created and shown. If an
        ' instance already exists, the second branch closes it.
        If dynctlOrdsServicio Is Nothing Then
            dynctlOrdsServicio = New uctlOrdenesDeServicio

            With dynctlOrdsServicio

                .Name = "dynctlOrdsServicio"
                .Text = "Some Text"
                .Dock = DockStyle.Fill

            End With
            ' Dock is set to Fill before the control is added, so the control takes the whole
            ' panel from its first layout pass.
            pnlPrincipal.Controls.Add(dynctlOrdsServicio)

            dynctlOrdsServicio.Visible = True

            ' The main button panel stays hidden while a module is open, and the back arrow
            ' becomes the way out. picBackToMainMnu_Click reverses both of these.
            pnlToolBar.Visible = False

            lblEncabezadoModuloActivo.Text = "Ordenes de Servicio"

            picBackToMainMnu.Visible = True

        Else

            ' This branch removes and disposes the module and hides the back arrow. It leaves
            ' pnlToolBar and the header text as they were, and restoring those is done by
            ' picBackToMainMnu_Click.
            pnlPrincipal.Controls.Remove(dynctlOrdsServicio)
            dynctlOrdsServicio.Dispose()
            dynctlOrdsServicio = Nothing

            picBackToMainMnu.Visible = False

        End If

    End Sub

    Private Sub cmdInventarios_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInventarios.Click

        ' Uses the same check-then-toggle sequence as the service-orders button, with its own
        ' access code.
        If modUsuarios.UsuarioTieneAccesoA(modDatosDeSesion.strUsuarioDeSesion, "400") = 0 Then
            Exit Sub
        End If

        ' The field being Nothing is the only sign that the inventory module is closed. The else
        ' branch below resets it so the next click builds a new control.
        If dynctlInventarios Is Nothing Then
            dynctlInventarios = New uctInventarios

            With dynctlInventarios

                .Name = "dynctlInventarios"

                .Dock = DockStyle.Fill

            End With
            pnlPrincipal.Controls.Add(dynctlInventarios)

            dynctlInventarios.Visible = True

            pnlToolBar.Visible = False

            lblEncabezadoModuloActivo.Text = "Inventarios"

            picBackToMainMnu.Visible = True

        Else

            pnlPrincipal.Controls.Remove(dynctlInventarios)
            dynctlInventarios.Dispose()
            dynctlInventarios = Nothing

            picBackToMainMnu.Visible = False

        End If

    End Sub

   
    Private Sub frmMarcoDeTrabajo_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Runs only after the close has actually happened. FinDeSesion therefore becomes True only
        ' when the user confirmed exit in the Closing handler.
        FinDeSesion = True
    End Sub

    Private Sub ClientesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClientesToolStripMenuItem1.Click

        ' Every report handler has the same two steps: an access check in which 0 ends the
        ' handler, then a single MostrarReporte call.
        If modUsuarios.UsuarioTieneAccesoA(modDatosDeSesion.strUsuarioDeSesion, "354") = 0 Then
            Exit Sub
        End If

        ' MostrarReporte receives, in this order, a new report instance, the window caption, the
        ' SQL text that selects the rows, a view name and an identifier string. The query text is
        ' fixed and contains no user input.
        modReportes.MostrarReporte(New rptClientes, "Clientes", "Select * From vwrptClientes Order by ClienteID ", "vwrptClientes", "1")

    End Sub

    Private Sub mnuopOpciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuopOpciones.Click

        ' This local variable of type frmOpciones hides the clsOpciones field of the same name for
        ' the rest of this handler.
        Dim objOpciones As New frmOpciones

        ' The options form sets blnTienePermiso itself when it is constructed. When the flag is
        ' False, the dialog is neither shown nor disposed here.
        If objOpciones.blnTienePermiso = True Then

            objOpciones.ShowDialog()
            objOpciones.Dispose()
        End If

        ' The status bar is rebuilt whether or not the dialog was shown, so a changed follow-up
        ' setting appears as soon as the dialog closes.
        ActualizarStatusBar()

    End Sub

    Private Sub frmMarcoDeTrabajo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The title is set first and the status bar second. Each of the two calls fetches the
        ' options separately.
        MostrarNombreDeEmpresaEnTituloDemarcoDeTrabajo()

        ActualizarStatusBar()

    End Sub

    Private Sub cmdSeguimientoDeCtes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSeguimientoDeCtes.Click

        If modUsuarios.UsuarioTieneAccesoA(modDatosDeSesion.strUsuarioDeSesion, "600") = 0 Then
            Exit Sub
        End If

        ' Uses the same toggle as the other module buttons, with one difference in ordering,
        ' described at the Visible assignment below.
        If dynctlSeguimientoDeCtes Is Nothing Then
            dynctlSeguimientoDeCtes = New uctlSeguimientoDeClientes

            With dynctlSeguimientoDeCtes
                ' The control stays hidden while it is configured and added to the panel. It
                ' becomes visible only after the toolbar, header and back arrow have been set.
                .Visible = False
                .Name = "dynctlSeguimientoDeCtes"
                .Text = "Some Text"
                .Dock = DockStyle.Fill

            End With

            pnlPrincipal.Controls.Add(dynctlSeguimientoDeCtes)

            pnlToolBar.Visible = False

            lblEncabezadoModuloActivo.Text = "Seguimiento de Clientes"

            picBackToMainMnu.Visible = True
            dynctlSeguimientoDeCtes.Visible = True

        Else

            pnlPrincipal.Controls.Remove(dynctlSeguimientoDeCtes)
            dynctlSeguimientoDeCtes.Dispose()
            dynctlSeguimientoDeCtes = Nothing

            picBackToMainMnu.Visible = False

        End If
    End Sub

    Private Sub cmdCuentasPorPagar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCuentasPorPagar.Click

        If modUsuarios.UsuarioTieneAccesoA(modDatosDeSesion.strUsuarioDeSesion, "700") = 0 Then
            Exit Sub
        End If

        ' Toggles the payables module in the same way as the other module buttons, behind its own
        ' access code.
        If dynctlCuentasPorPagar Is Nothing Then
            dynctlCuentasPorPagar = New uctlCuentasPorPagar

            With dynctlCuentasPorPagar

                .Name = "dynctlCuentasPorCobrar"
                .Text = "Some Text"
                .Dock = DockStyle.Fill

            End With
            pnlPrincipal.Controls.Add(dynctlCuentasPorPagar)

            dynctlCuentasPorPagar.Visible = True

            pnlToolBar.Visible = False

            lblEncabezadoModuloActivo.Text = "Cuentas por Pagar"

            picBackToMainMnu.Visible = True

        Else

            pnlPrincipal.Controls.Remove(dynctlCuentasPorPagar)
            dynctlCuentasPorPagar.Dispose()
            dynctlCuentasPorPagar = Nothing

            picBackToMainMnu.Visible = False

        End If


    End Sub

    Private Sub cmdCuentasPorCobrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCuentasPorCobrar.Click

        If modUsuarios.UsuarioTieneAccesoA(modDatosDeSesion.strUsuarioDeSesion, "500") = 0 Then
            Exit Sub
        End If

        ' Toggles the receivables module in the same way as the other module buttons, behind its
        ' own access code.
        If dynctlCuentasPorCobrar Is Nothing Then
            dynctlCuentasPorCobrar = New uctlCuentasPorCobrar

            With dynctlCuentasPorCobrar

                .Name = "dynctlCuentasPorCobrar"
                .Text = "Some Text"
                .Dock = DockStyle.Fill

            End With
            pnlPrincipal.Controls.Add(dynctlCuentasPorCobrar)

            dynctlCuentasPorCobrar.Visible = True

            pnlToolBar.Visible = False

            lblEncabezadoModuloActivo.Text = "Cuentas por Cobrar"

            picBackToMainMnu.Visible = True

        Else

            pnlPrincipal.Controls.Remove(dynctlCuentasPorCobrar)
            dynctlCuentasPorCobrar.Dispose()
            dynctlCuentasPorCobrar = Nothing

            picBackToMainMnu.Visible = False

        End If
    End Sub

    Private Sub mnuopImportarExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuopImportarExportar.Click

        ' The import/export form decides access in its constructor, and the dialog is shown only
        ' when its flag is True.
        Dim objExportarImportarBD As New frmExportarImportarBD

        If objExportarImportarBD.blnTienePermiso = True Then

            objExportarImportarBD.ShowDialog()
            objExportarImportarBD.Dispose()
        End If

        ' This runs even when the dialog was not shown. Choosing this menu item therefore always
        ' closes any open module and returns to the main menu.
        picBackToMainMnu_Click(sender, e)

    End Sub

   
    Private Sub CatálogoDeArtículosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CatálogoDeArtículosToolStripMenuItem.Click

        If modUsuarios.UsuarioTieneAccesoA(modDatosDeSesion.strUsuarioDeSesion, "451") = 0 Then
            Exit Sub
        End If

        ' Follows the same report pattern. Each report has its own access code, caption, query,
        ' view name and identifier string.
        modReportes.MostrarReporte(New rptArticulos, "Artículos", "Select * From vwrptArticulos Order by ArticuloID ", "vwrptArticulos", "5")

    End Sub

    Private Sub CatalogoDeVehículosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CatalogoDeVehículosToolStripMenuItem.Click

        If modUsuarios.UsuarioTieneAccesoA(modDatosDeSesion.strUsuarioDeSesion, "351") = 0 Then
            Exit Sub
        End If

        modReportes.MostrarReporte(New rptVehiculos, "Vehiculos", "Select * From vwrptVehiculos Order by Placas ", "vwrptVehiculos", "2")

    End Sub

    Private Sub OrdenDeServicioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrdenDeServicioToolStripMenuItem.Click

        If modUsuarios.UsuarioTieneAccesoA(modDatosDeSesion.strUsuarioDeSesion, "352") = 0 Then
            Exit Sub
        End If

        modReportes.MostrarReporte(New rptOrdenServicioCli, "Orden de Servicio", "Select * From vwrptordenserviciocli Order by OrdenDeServicioID ", "vwrptordenserviciocli", "3")

    End Sub


    Private Sub EntradasAInventarioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EntradasAInventarioToolStripMenuItem.Click

        If modUsuarios.UsuarioTieneAccesoA(modDatosDeSesion.strUsuarioDeSesion, "452") = 0 Then
            Exit Sub
        End If

        ' The entries, exits and transfers reports each select from their own view but pass the
        ' same fourth argument to MostrarReporte.
        modReportes.MostrarReporte(New rptEntradasInv, "Entradas a Inventario", "Select * From vwrptentradas Order by LoteID, AlmacenID, LocalizacionID, ArticuloID", "vwTansaccionesInv", "6")

    End Sub

    Private Sub ExistenciasDeInventariosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExistenciasDeInventariosToolStripMenuItem.Click

        If modUsuarios.UsuarioTieneAccesoA(modDatosDeSesion.strUsuarioDeSesion, "455") = 0 Then
            Exit Sub
        End If

        modReportes.MostrarReporte(New rptExistenciaInventarios, "Existencias de Inventario", "Select * From vwrptExistenciasInventario Order by  AlmacenID, LocalizacionID, ArticuloID", "vwrptExistenciasInventario", "9")

    End Sub

    Private Sub ConsumoDeRefaccionesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConsumoDeRefaccionesToolStripMenuItem.Click

        If modUsuarios.UsuarioTieneAccesoA(modDatosDeSesion.strUsuarioDeSesion, "456") = 0 Then
            Exit Sub
        End If

        modReportes.MostrarReporte(New rptConsumoRefacXPeriodo, "Consumo de Refacciones", "Select * From vwrptConsumoRefacxPeriodo Order by  CategoriaID, ArticuloID", "vwrptConsumoRefacxPeriodo", "10")

    End Sub


    Private Sub SalidasDeInventarioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalidasDeInventarioToolStripMenuItem.Click

        If modUsuarios.UsuarioTieneAccesoA(modDatosDeSesion.strUsuarioDeSesion, "453") = 0 Then
            Exit Sub
        End If

        modReportes.MostrarReporte(New rptSalidas, "Salidas a Inventario", "Select * From vwrptSalidas Order by LoteID, AlmacenID, LocalizacionID, ArticuloID", "vwTansaccionesInv", "7")

    End Sub

    Private Sub TransferenciasDeInventarioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransferenciasDeInventarioToolStripMenuItem.Click

        If modUsuarios.UsuarioTieneAccesoA(modDatosDeSesion.strUsuarioDeSesion, "454") = 0 Then
            Exit Sub
        End If

        modReportes.MostrarReporte(New rptTransferenciasInv, "Transferencias de Inventario", "Select * From vwrptTransferencias Order by LoteID, AlmacenID, LocalizacionID, ArticuloID", "vwTansaccionesInv", "8")

    End Sub

    Private Sub UtilidadesPorPeriodoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UtilidadesPorPeriodoToolStripMenuItem.Click

        If modUsuarios.UsuarioTieneAccesoA(modDatosDeSesion.strUsuarioDeSesion, "353") = 0 Then
            Exit Sub
        End If

        modReportes.MostrarReporte(New rptUtilidadXPeriodo, "Utilidades por Período", "Select * From vwrptUtilidadXPeriodo Order by OrdenDeServicioID ", "vwrptUtilidadXPeriodo", "4")

    End Sub

    Private Sub CirculaciónDeRefaccionesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CirculaciónDeRefaccionesToolStripMenuItem.Click

        If modUsuarios.UsuarioTieneAccesoA(modDatosDeSesion.strUsuarioDeSesion, "457") = 0 Then
            Exit Sub
        End If

        modReportes.MostrarReporte(New rptCirculacionRefacciones, "Circulación de Refacciones", "Select * From vwrptCirculacionRefacciones Order by ArticuloID ", "vwrptCirculacionRefacciones", "11")

    End Sub

    Private Sub UsuariosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsuariosToolStripMenuItem.Click
        ' Forms opened from the menus check access in their own constructor. The handler reads
        ' blnTienePermiso and shows the dialog only when the flag is True.
        Dim objUsuarios As New frmUsuarios

        If objUsuarios.blnTienePermiso = False Then

            Exit Sub
        End If

        objUsuarios.ShowDialog()
        objUsuarios.Dispose()

    End Sub

    Private Sub RentabilidadPorClienteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RentabilidadPorClienteToolStripMenuItem.Click

        If modUsuarios.UsuarioTieneAccesoA(modDatosDeSesion.strUsuarioDeSesion, "552") = 0 Then
            Exit Sub
        End If

        modReportes.MostrarReporte(New rptRentabilidadPorCliente, "Rentabilidad por CLiente", "Select * From vwrptRentabilidadPorCliente Order by ClienteID ", "vwrptRentabilidadPorCliente", "14")

    End Sub

    Private Sub RentabilidadPorRefacciónToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RentabilidadPorRefacciónToolStripMenuItem.Click

        If modUsuarios.UsuarioTieneAccesoA(modDatosDeSesion.strUsuarioDeSesion, "458") = 0 Then
            Exit Sub
        End If

        modReportes.MostrarReporte(New rptRentabilidadPorArticulo, "Rentabilidad por Refacción", "Select * From vwrptRentabilidadPorArticulo Order by CategoriaID, ArticuloID ", "vwrptRentabilidadPorArticulo", "12")

    End Sub

    Private Sub PermisosAUsuariosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PermisosAUsuariosToolStripMenuItem.Click
        Dim objPermisosAUsuarios As New frmPermisosAUsuarios

        If objPermisosAUsuarios.blnTienePermiso = False Then

            Exit Sub
        End If

        objPermisosAUsuarios.ShowDialog()
        objPermisosAUsuarios.Dispose()

    End Sub

    Private Sub AntiguedadDeSaldosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AntiguedadDeSaldosToolStripMenuItem.Click

        If modUsuarios.UsuarioTieneAccesoA(modDatosDeSesion.strUsuarioDeSesion, "551") = 0 Then
            Exit Sub
        End If

        ' Unlike most report queries here, this one has no ORDER BY clause, so the row order
        ' depends on the view and the database.
        modReportes.MostrarReporte(New rptAntigSaldosCliente, "Antiguedad de Saldos de Clientes", "Select * From vwrptantiguedadsaldosclientes", "vwrptAntigSaldosClientes", "13")

    End Sub

    Private Sub AcercaDeCarServiceManagerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AcercaDeCarServiceManagerToolStripMenuItem.Click
        Dim objAcerca As New frmAcercaDe
        objAcerca.ShowDialog()
        objAcerca.Dispose()
    End Sub

    Private Sub CLientesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CLientesToolStripMenuItem.Click

        ' The form decides access when it is constructed and exposes the result in
        ' blnTienePermiso. A form that is never shown is disposed here so its resources are
        ' released at once. A form shown with ShowDialog is disposed here after it closes.
        Dim objCLientes As New frmCLientes

        If objCLientes.blnTienePermiso = False Then
            objCLientes.Dispose()
            Exit Sub
        End If

        objCLientes.ShowDialog()
        objCLientes.Dispose()

    End Sub

    Private Sub MarcaModeloAñoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarcaModeloAñoToolStripMenuItem.Click
        ' Follows the same create, check, show, dispose sequence as the customers form. Dispose
        ' runs on both the denied path and the shown path.
        Dim objMarcaModeloAno As New frmMarcaModeloAno

        If objMarcaModeloAno.blnTienePermiso = False Then
            objMarcaModeloAno.Dispose()
            Exit Sub
        End If

        objMarcaModeloAno.ShowDialog()
        objMarcaModeloAno.Dispose()
    End Sub

    Private Sub VehículosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VehículosToolStripMenuItem.Click
        Dim objVehículos As New frmVehiculos

        If objVehículos.blnTienePermiso = False Then
            objVehículos.Dispose()
            Exit Sub
        End If

        objVehículos.ShowDialog()
        objVehículos.Dispose()
    End Sub

    Private Sub MecánicosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MecánicosToolStripMenuItem.Click
        Dim objMecánicos As New frmMecanicos

        If objMecánicos.blnTienePermiso = False Then
            objMecánicos.Dispose()
            Exit Sub
        End If

        objMecánicos.ShowDialog()
        objMecánicos.Dispose()
    End Sub

    Private Sub ManoDeObraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManoDeObraToolStripMenuItem.Click
        Dim objManoDeObra As New frmManoDeObra

        If objManoDeObra.blnTienePermiso = False Then
            objManoDeObra.Dispose()
            Exit Sub
        End If
        objManoDeObra.ShowDialog()
        objManoDeObra.Dispose()
    End Sub

    Private Sub PlantillasDeORdenesDeServicioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlantillasDeORdenesDeServicioToolStripMenuItem.Click

        Dim objPlantillasDeOrdDeServicio As New frmPlantillasDeOrdDeServicio

        If objPlantillasDeOrdDeServicio.blnTienePermiso = False Then
            objPlantillasDeOrdDeServicio.Dispose()
            Exit Sub
        End If

        objPlantillasDeOrdDeServicio.ShowDialog()
        objPlantillasDeOrdDeServicio.Dispose()

    End Sub

    Private Sub NuevaOrdenDeServicioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevaOrdenDeServicioToolStripMenuItem.Click
        Dim objOrdenDeServicio As New frmOrdenDeServicio

        If objOrdenDeServicio.blnTienePermiso = False Then
            objOrdenDeServicio.Dispose()
            Exit Sub
        End If
        objOrdenDeServicio.ShowDialog()
        objOrdenDeServicio.Dispose()
    End Sub

    Private Sub ArtículosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArtículosToolStripMenuItem.Click
        Dim objArticulos As New frmArticulos

        If objArticulos.blnTienePermiso = False Then
            objArticulos.Dispose()
            Exit Sub
        End If
        objArticulos.ShowDialog()
        objArticulos.Dispose()
    End Sub

    Private Sub CategoriasDeArtículosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CategoriasDeArtículosToolStripMenuItem.Click
        Dim objCategoriaDeArticulos As New frmCategoriasDeArticulos

        If objCategoriaDeArticulos.blnTienePermiso = False Then
            objCategoriaDeArticulos.Dispose()
            Exit Sub
        End If
        objCategoriaDeArticulos.ShowDialog()
        objCategoriaDeArticulos.Dispose()
    End Sub

    Private Sub AlmacenesLocalizacionesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlmacenesLocalizacionesToolStripMenuItem.Click
        Dim objAlmacenes As New frmAlmacenes

        If objAlmacenes.blnTienePermiso = False Then
            objAlmacenes.Dispose()
            Exit Sub
        End If
        objAlmacenes.ShowDialog()
        objAlmacenes.Dispose()
    End Sub

    Private Sub EntradasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EntradasToolStripMenuItem.Click
        Dim objEntradas As New frmEntradasDeInventario

        If objEntradas.blnTienePermiso = False Then
            objEntradas.Dispose()
            Exit Sub
        End If
        objEntradas.ShowDialog()
        objEntradas.Dispose()
    End Sub

    Private Sub SalidasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalidasToolStripMenuItem.Click
        Dim objSalidas As New frmSalidasDeInventario

        If objSalidas.blnTienePermiso = False Then
            objSalidas.Dispose()
            Exit Sub
        End If
        objSalidas.ShowDialog()
        objSalidas.Dispose()
    End Sub

    Private Sub TransferenciasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransferenciasToolStripMenuItem.Click
        Dim objTransferencias As New frmTransferDeInventario

        If objTransferencias.blnTienePermiso = False Then
            objTransferencias.Dispose()
            Exit Sub
        End If
        objTransferencias.ShowDialog()
        objTransferencias.Dispose()
    End Sub



    Private Sub ClientesToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClientesToolStripMenuItem2.Click
        ' Opens the same customers form as CLientesToolStripMenuItem_Click, from a second menu
        ' entry, with the same permission handling.
        Dim objCLientes As New frmCLientes

        If objCLientes.blnTienePermiso = False Then
            objCLientes.Dispose()
            Exit Sub
        End If

        objCLientes.ShowDialog()
        objCLientes.Dispose()
    End Sub

    Private Sub FacturasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FacturasToolStripMenuItem.Click
        Dim objFacturas As New frmFactura

        If objFacturas.blnTienePermiso = False Then
            objFacturas.Dispose()
            Exit Sub
        End If

        objFacturas.ShowDialog()
        objFacturas.Dispose()
    End Sub

    Private Sub RegistrarAnticiposToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistrarAnticiposToolStripMenuItem.Click
        Dim objRegAnticipos As New frmRegAnticipos

        If objRegAnticipos.blnTienePermiso = False Then
            objRegAnticipos.Dispose()
            Exit Sub
        End If

        objRegAnticipos.ShowDialog()
        objRegAnticipos.Dispose()
    End Sub

    Private Sub AplicarPagosAnticiposToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AplicarPagosAnticiposToolStripMenuItem.Click
        Dim objPagos As New frmPagos

        If objPagos.blnTienePermiso = False Then
            objPagos.Dispose()
            Exit Sub
        End If

        objPagos.ShowDialog()
        objPagos.Dispose()
    End Sub

    Private Sub PeriodosDeSeguimientoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PeriodosDeSeguimientoToolStripMenuItem.Click
        Dim objPeriodosDeSeguimiento As New frmPeriodosDeSeguimiento

        If objPeriodosDeSeguimiento.blnTienePermiso = False Then
            objPeriodosDeSeguimiento.Dispose()
            Exit Sub
        End If

        objPeriodosDeSeguimiento.ShowDialog()
        objPeriodosDeSeguimiento.Dispose()
    End Sub

    Private Sub SecuenciasDeSeguimentoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim objSecuenciaSeg As New frmSecuenciasDeSeguimiento

        If objSecuenciaSeg.blnTienePermiso = False Then
            objSecuenciaSeg.Dispose()
            Exit Sub
        End If

        objSecuenciaSeg.ShowDialog()
    End Sub

    Private Sub ProgramarEnvioDeCorreoAClientesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgramarEnvioDeCorreoAClientesToolStripMenuItem.Click
        Dim objProgEnvDeCorreoACtes As New frmProgEnvDeCorreoACtes

        If objProgEnvDeCorreoACtes.blnTienePermiso = False Then
            objProgEnvDeCorreoACtes.Dispose()
            Exit Sub
        End If

        objProgEnvDeCorreoACtes.ShowDialog()
        objProgEnvDeCorreoACtes.Dispose()
    End Sub

    Private Sub CorreosProgramadosParaEnvioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CorreosProgramadosParaEnvioToolStripMenuItem.Click
        Dim objVerCorreos As New frmVerCorreosProgramados
        If objVerCorreos.blnTienePermiso = False Then
            objVerCorreos.Dispose()
            Exit Sub
        End If

        objVerCorreos.ShowDialog()
        objVerCorreos.Dispose()
    End Sub

    Private Sub frmMarcoDeTrabajo_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim Response As MsgBoxResult

        ' Only OK lets the close go ahead. Cancel stops it, and the message box also returns
        ' Cancel when it is dismissed with Escape or its close box.
        Response = MsgBox("¿Desea salir de CarService Manager?", vbQuestion + vbOKCancel, "Pregunta")

        If Response = MsgBoxResult.Cancel Then
            ' Setting Cancel keeps the window open. The FormClosing handler sees the same flag and
            ' leaves the concurrent-user entry in place.
            e.Cancel = True
            Exit Sub
        End If

    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click

        ' Close goes through the same Closing confirmation and FormClosing cleanup as the window's
        ' own close button.
        Me.Close()

    End Sub

    Private Sub CalculadoraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalculadoraToolStripMenuItem.Click
        ' Starts the system calculator by name, which is resolved through the executable search
        ' path. No handle to the new process is kept.
        System.Diagnostics.Process.Start("calc")
    End Sub

    ''' <summary>
    ''' Runs on the UI thread at every tick of tm_Seguimiento. Each tick refreshes this session's
    ''' concurrent-user record and starts the concurrency check. It then passes three gates in turn:
    ''' a server check, network presence and a reachable Internet host. Only after all three pass
    ''' does it load the mail account and possibly start sending. The first gate that fails writes
    ''' its reason to lblSegCliEstatus and ends the tick, and the next tick tries again.
    ''' </summary>
    Private Sub tm_Seguimiento_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm_Seguimiento.Tick

        '1. Actualiza el registro del usuario en concurrentes
        modUsuarios.ActualizarRegistroUsuarioConcurrente(modDatosDeSesion.strUsuarioDeSesion)
        '2. Valida usuarios concurrentes
        Dim thrdUsuariosConcurrentes As New System.Threading.Thread(AddressOf modUsuarios.VerificarUsuariosConcurrentes)
        ' The concurrency check runs on a new thread that is never awaited, so the tick moves on
        ' to the mail checks at once. This session's own record was refreshed synchronously just
        ' before.
        thrdUsuariosConcurrentes.Start()

        'VALIDAR QUE LA APLICACION SEA EJECUTADA EN EL SERVIDOR
        If modFuncionesDeUsoGeneral.ValidarAplicacionServidor = False Then
            ' Client installations stop at this point on every tick. Mail is therefore sent only
            ' from a machine where ValidarAplicacionServidor returns True.
            Me.lblSegCliEstatus.Text = "Envio de correo: Sin envío de Correos desde Aplicación Cliente"
            Exit Sub
        End If

        '3. Valida acceso a internet y envía correos
        If My.Computer.Network.IsAvailable = False Then
            ' IsAvailable reports only whether some network connection exists. Whether the
            ' Internet can be reached is tested by the ping that follows.
            Me.lblSegCliEstatus.Text = "No hay red disponible.. Sin envíos de correos"
            Exit Sub
        End If

        Try
            ' The ping runs on the UI thread, so the window stops responding until the host
            ' answers or the call gives up. A thrown exception or an unanswered ping counts as no
            ' Internet access here.
            If My.Computer.Network.Ping("www.google.com.mx") = False Then
                Me.lblSegCliEstatus.Text = "No hay acceso a Internet.. Sin envío de correos"
                Exit Sub
            End If
        Catch ex As Exception
            Me.lblSegCliEstatus.Text = "No hay acceso a Internet.. Sin envío de correos"
            Exit Sub
        End Try


        ' The account data is loaded on the UI thread before the activation check and before the
        ' sending thread starts, so that thread uses the account set up on this tick.
        modSeguimientoClientes.EstablecerDatosCuentaCorreo()

        If modSeguimientoClientes.validarActivacionEnvioCorreo = True Then

            ' A new sending thread is started on every tick that passes all the checks. Nothing
            ' here waits for, or looks at, a thread started on an earlier tick.
            Dim thrdSeguimientoClientesCorreos As New System.Threading.Thread(AddressOf tareaEnvioCorreos)
            thrdSeguimientoClientesCorreos.Start()

        End If

    End Sub

    Private Sub CapacitaciónEnVideoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CapacitaciónEnVideoToolStripMenuItem.Click
        ' Process.Start given a web address opens it in the user's default browser and returns
        ' without waiting.
        System.Diagnostics.Process.Start("http://www.soporte-taller.example/capacitacion-en-video/")
    End Sub

    Private Sub ContactanosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContactanosToolStripMenuItem.Click
        System.Diagnostics.Process.Start("http://www.soporte-taller.example/forma-de-contacto/")
    End Sub


    Private Sub cmdCompras_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCompras.Click
        ' Toggles the purchases module like the other module buttons, but this handler opens it
        ' without a UsuarioTieneAccesoA check.
        If dynctlCompras Is Nothing Then
            dynctlCompras = New uctlCompras

            With dynctlCompras

                .Name = "dynctlCompras"
                .Text = "Some Text"
                .Dock = DockStyle.Fill

            End With
            pnlPrincipal.Controls.Add(dynctlCompras)

            dynctlCompras.Visible = True

            pnlToolBar.Visible = False

            lblEncabezadoModuloActivo.Text = "Compras"

            picBackToMainMnu.Visible = True

        Else

            pnlPrincipal.Controls.Remove(dynctlCompras)
            dynctlCompras.Dispose()
            dynctlCompras = Nothing

            picBackToMainMnu.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Removes this session's entry from the concurrent-user register when the window really closes.
    ''' A close cancelled in frmMarcoDeTrabajo_Closing keeps the entry.
    ''' </summary>
    Private Sub frmMarcoDeTrabajo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If e.Cancel Then
            Exit Sub
        End If
        ' Runs for every close that is not cancelled, including a close started from the Salir
        ' menu item.
        modUsuarios.EliminarRegistroUsuariosConcurrentes(modDatosDeSesion.strUsuarioDeSesion)
    End Sub


    Private Sub ProveedoresToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProveedoresToolStripMenuItem.Click
        Dim objProveedores As New frmProveedores

        If objProveedores.blnTienePermiso = False Then
            objProveedores.Dispose()
            Exit Sub
        End If

        objProveedores.ShowDialog()
        objProveedores.Dispose()
    End Sub

    Private Sub FacturasToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FacturasToolStripMenuItem1.Click
        Dim objPasivos As New frmPasivos

        If objPasivos.blnTienePermiso = False Then
            objPasivos.Dispose()
            Exit Sub
        End If

        objPasivos.ShowDialog()
        objPasivos.Dispose()
    End Sub

    Private Sub RegistroDeAnticiposToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistroDeAnticiposToolStripMenuItem.Click
        Dim objRegistroAnticipos As New frmRegistrarAnticiposProveedores

        If objRegistroAnticipos.blnTienePermiso = False Then
            objRegistroAnticipos.Dispose()
            Exit Sub
        End If

        objRegistroAnticipos.ShowDialog()
        objRegistroAnticipos.Dispose()
    End Sub

    Private Sub AplicarPagosAnticiposAProveedoresToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AplicarPagosAnticiposAProveedoresToolStripMenuItem.Click
        Dim objPagosProveedores As New frmPagosAProveedores

        If objPagosProveedores.blnTienePermiso = False Then
            objPagosProveedores.Dispose()
            Exit Sub
        End If

        objPagosProveedores.ShowDialog()
        objPagosProveedores.Dispose()
    End Sub

    Private Sub RegistrarOtrosEgresosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistrarOtrosEgresosToolStripMenuItem.Click
        Dim objOtrosEgresos As New frmRegOtrosEgresos

        If objOtrosEgresos.blnTienePermiso = False Then
            objOtrosEgresos.Dispose()
            Exit Sub
        End If

        objOtrosEgresos.ShowDialog()
        objOtrosEgresos.Dispose()
    End Sub

    Private Sub RegistrarOtrosIngresosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistrarOtrosIngresosToolStripMenuItem.Click
        Dim frmOtrosIngresosAplicacion As New frmRegOtrosIngresos

        If frmOtrosIngresosAplicacion.blnTienePermiso = False Then
            frmOtrosIngresosAplicacion.Dispose()
            Exit Sub
        End If

        frmOtrosIngresosAplicacion.ShowDialog()
        frmOtrosIngresosAplicacion.Dispose()
    End Sub

    Private Sub IngreosVsEgresosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IngreosVsEgresosToolStripMenuItem.Click

        If modUsuarios.UsuarioTieneAccesoA(modDatosDeSesion.strUsuarioDeSesion, "752") = 0 Then
            Exit Sub
        End If

        ' Rows are sorted by Fecha with the newest first.
        modReportes.MostrarReporte(New rptIngresosEgresos, "Ingresos vs Egresos", "Select * From vwrptIngresosEgresos Order by Fecha desc", "vwrptIngresosEgresos", "15")

    End Sub

    Private Sub AntiguedadDeSaldosToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AntiguedadDeSaldosToolStripMenuItem1.Click

        If modUsuarios.UsuarioTieneAccesoA(modDatosDeSesion.strUsuarioDeSesion, "751") = 0 Then
            Exit Sub
        End If

        ' This query has no ORDER BY clause, so the row order depends on the view and the
        ' database.
        modReportes.MostrarReporte(New rptAntigSaldosProveedor, "Antiguedad de Saldos con Proveedores", "Select * From vwrptantiguedadsaldosproveedores", "vwrptAntiguedadSaldosProveedores", "16")

    End Sub

    Private Sub EstadoDeCuentaDeClientesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EstadoDeCuentaDeClientesToolStripMenuItem.Click

        If modUsuarios.UsuarioTieneAccesoA(modDatosDeSesion.strUsuarioDeSesion, "553") = 0 Then
            Exit Sub
        End If

        modReportes.MostrarReporte(New rptEstadoCuentaCliente, "Estado de Cuenta de Clientes", "Select * From vwrptEstadoDeCuentaCliente", "vwrptEstadoDeCuentaCliente", "17")

    End Sub

    Private Sub EstadoDeCuentaDeProveedoresToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EstadoDeCuentaDeProveedoresToolStripMenuItem.Click

        If modUsuarios.UsuarioTieneAccesoA(modDatosDeSesion.strUsuarioDeSesion, "753") = 0 Then
            Exit Sub
        End If
        modReportes.MostrarReporte(New rptEstadoCuentaProveedor, "Estado de Cuenta de Proveedores", "Select * From vwrptestadodecuentaproveedores", "vwrptEstadoDeCuentaProveedores", "18")

    End Sub

    Private Sub RenovarLicenciaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RenovarLicenciaToolStripMenuItem.Click
        Dim objLicencia As New frmActivarAplicacion

        ' The activation form's customer and e-mail fields are filled from Licencia before the
        ' dialog opens, so the user starts from the current license details.
        objLicencia.txtUsuario.Text = Licencia.Cliente
        objLicencia.txtCorreo.Text = Licencia.Email

        objLicencia.ShowDialog()
    End Sub

End Class
