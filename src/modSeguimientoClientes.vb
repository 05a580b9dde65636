''' <summary>
''' Manages customer follow-up email sequences: header rows in secuenciasegclienteshdr, per-email
''' detail rows in secuenciasegclientesdet, and the queue of emails waiting to be sent. Every
''' database method opens the shared objSql with ConectarBD, runs its own statement and closes it
''' with CerrarBD, so no connection stays open between calls. Email text carries bracketed tags such
''' as [Nombre] that are filled from the Clientes table or the vwInfoDeOrdenDeServicioYCliente view.
''' Sending relies on module-level state and must run in order: EstablecerDatosCuentaCorreo loads
''' the SMTP settings, ObtenerDatosCorreoCliente loads one due queued email, and
''' EnviarCorreoSeguimiento fills its tags, sends it, and calls ActualizarStatusCorreo after a
''' successful send.
''' </summary>
Module modSeguimientoClientes

    ''' <summary>
    ''' LineID of the queued row last loaded by ObtenerDatosCorreoCliente. ActualizarStatusCorreo
    ''' uses it to choose which correosporenviar row to mark as sent.
    ''' </summary>
    Private client_LineID As Integer

    ''' <summary>
    ''' Shared by every method in the module. Each method opens it before its statements and closes
    ''' it afterwards, so callers never hold an open connection.
    ''' </summary>
    Dim objSql As New clsConexionABaseDeDatos

    ''' <summary>
    ''' The SMTP settings below stay empty until EstablecerDatosCuentaCorreo fills them from the
    ''' setup table. Both send routines read them.
    ''' </summary>
    Private strSMTP_Correo As String = ""
    Private strSMTP_Usuario As String = ""
    Private strSMTP_Password As String = ""
    Private strSMTP_TipoCuenta As String = ""
    Private strSMTP_Puerto As String = ""
    ''' <summary>
    ''' Compared only with the literal "True", in validarActivacionEnvioCorreo and in
    ''' ActualizarStatusCorreo.
    ''' </summary>
    Private strSMTP_ActivarSerguimiento As String = ""
    ''' <summary>
    ''' The client_ fields hold the one queued email last read by ObtenerDatosCorreoCliente.
    ''' EnviarCorreoSeguimiento consumes them.
    ''' </summary>
    Private client_ID As String = ""
    Private client_OS As String = ""
    Private client_Origen As String = ""
    ''' <summary>
    ''' Serves as the "something is due" flag. ObtenerDatosCorreoCliente clears it before each read,
    ''' so an empty value means no pending row was found.
    ''' </summary>
    Private client_correo As String = ""
    Private client_Asunto As String = ""
    Private client_Mensaje As String = ""
    ''' <summary>
    ''' Outcome text of the last EnviarCorreoSeguimiento run, exposed through getMensajeStatusBar.
    ''' </summary>
    Private mensajeStatusBar As String = ""

    ''' <summary>
    ''' Keeps a value inside a single-quoted SQL literal by doubling each backslash and each single
    ''' quote. Nothing becomes an empty string. Example: D'Leon\ becomes D''Leon\\.
    ''' </summary>
    Private Function EscaparSQL(ByVal valor As String) As String
        If valor Is Nothing Then Return ""
        Return valor.Replace("\", "\\").Replace("'", "''")
    End Function

    Public Function getMensajeStatusBar() As String
        Return mensajeStatusBar
    End Function
    ''' <summary>
    ''' Only the description is required. A description that is empty or all spaces shows a warning
    ''' box and returns False. The buffer is passed ByRef but is not changed.
    ''' </summary>
    Friend Function DatosValidosSecuencia(ByRef bufSecuencias As bufferSecuencias) As Boolean
        Dim DatosValidos As Boolean = True   'True - datos validos. False - Datos Inválidos

        If Trim(bufSecuencias.strDescripcion) = "" Then
            DatosValidos = False
            MessageBox.Show("Datos Inválidos. Revisar.", "Mensaje del Sistema", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        DatosValidosSecuencia = DatosValidos

    End Function

    Friend Function DatosValidosDeCorreo(ByRef bufCorreo As bufferCorreos) As Boolean
        Dim DatosValidos As Boolean = True
        ' And binds tighter than Or, so the data is invalid when the title is blank, or when both
        ' day counts are zero. Example: title "Aviso" with 0 days after closing and 5 days before
        ' the next service passes. Or and And do not short-circuit, so both sides are always
        ' evaluated.
        If Trim(bufCorreo.strTituloCorreo) = "" Or bufCorreo.intEnvDiasDespuesCierre = 0 And bufCorreo.intEnviarDiasAntesSigSer = 0 Then
            DatosValidos = False
            MessageBox.Show("Datos Inválidos.. Revisar.", "Mensaje del Sistema", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        DatosValidosDeCorreo = DatosValidos

    End Function

    ''' <summary>
    ''' Asks the database function SigIDDeSecuenciaDeSeg for the next sequence ID. Returns an empty
    ''' string if the connection cannot be opened.
    ''' </summary>
    Friend Function SigNumSecuencia() As String
        Dim strSigID As String = ""

        If objSql.ConectarBD() Then
            strSigID = objSql.ConsultarUnDato("Select SigIDDeSecuenciaDeSeg() as Dato")
            objSql.CerrarBD()
        End If
        Return strSigID
    End Function


    ''' <summary>
    ''' Every text value is trimmed and escaped. SetupID is always written as "CSM", whatever the
    ''' buffer's strSetupID holds. If the connection fails, the method does nothing and raises no
    ''' error.
    ''' </summary>
    Friend Sub AgregarSecuencia(ByRef bufSecuencia As bufferSecuencias)
        Dim strSQL As String = ""

        strSQL = "INSERT INTO secuenciasegclienteshdr (SecuenciaID, Descripcion, TipoSecuencia, Status, SetupID)" &
                 " VALUES ('" & EscaparSQL(Trim(bufSecuencia.strSecuenciaID)) &
                 "','" & EscaparSQL(Trim(bufSecuencia.strDescripcion)) &
                 "','" & EscaparSQL(Trim(bufSecuencia.strTipoSecuencia)) &
                 "','" & EscaparSQL(Trim(bufSecuencia.strStatus)) &
                 "','" & Trim("CSM") &
                 "')"
        If objSql.ConectarBD() Then
            objSql.AgregarModifElimDatos(strSQL)
            objSql.CerrarBD()
        End If

    End Sub

    ''' <summary>
    ''' Matches the row by SecuenciaID, rewrites the other columns and resets SetupID to "CSM". If
    ''' no row matches the ID, nothing changes.
    ''' </summary>
    Friend Sub ActualizarSecuencias(ByRef bufSecuencia As bufferSecuencias)
        Dim strSQL As String = ""

        strSQL = "UPDATE secuenciasegclienteshdr set Descripcion = '" & EscaparSQL(Trim(bufSecuencia.strDescripcion)) &
                 "',TipoSecuencia = '" & EscaparSQL(Trim(bufSecuencia.strTipoSecuencia)) &
                 "',Status = '" & EscaparSQL(Trim(bufSecuencia.strStatus)) &
                 "',SetupID = '" & Trim("CSM") &
                 "' WHERE SecuenciaID = '" & EscaparSQL(Trim(bufSecuencia.strSecuenciaID)) & "'"
        If objSql.ConectarBD() Then
            objSql.AgregarModifElimDatos(strSQL)
            objSql.CerrarBD()
        End If

    End Sub
    ''' <summary>
    ''' Deletes only the header row. Detail rows in secuenciasegclientesdet are not touched here;
    ''' BorrarCorreos(strSecuenciaID) deletes those.
    ''' </summary>
    Friend Sub BorrarSecuencia(ByVal strSecuenciaID As String)
        Dim strSQL As String = ""

        strSQL = "Delete From  secuenciasegclienteshdr where SecuenciaID = '" & EscaparSQL(Trim(strSecuenciaID)) & "'"
        If objSql.ConectarBD() Then
            objSql.AgregarModifElimDatos(strSQL)
            objSql.CerrarBD()
        End If
    End Sub
    ''' <summary>
    ''' Deletes by CorreoID alone, whichever sequence the row belongs to.
    ''' </summary>
    Friend Sub BorrarCorreo(ByVal strCorreoID As String)
        Dim strSQL As String = ""
        strSQL = "Delete From  secuenciasegclientesDet where CorreoID = '" & EscaparSQL(Trim(strCorreoID)) & "'"
        If objSql.ConectarBD() Then
            objSql.AgregarModifElimDatos(strSQL)
            objSql.CerrarBD()
        End If
    End Sub

    ''' <summary>
    ''' The parameter is untyped and is converted with CStr before use. The loop copies each
    ''' returned row into the buffer, so with several rows the last one wins. With no match, the
    ''' buffer comes back with every field set to Nothing.
    ''' </summary>
    Friend Function ObtenerDatosdeSecuencia(ByVal strSecuenciaID) As bufferSecuencias
        Dim bufSecuencias As bufferSecuencias
        Dim dt As DataTable
        If objSql.ConectarBD() Then
            dt = objSql.ObtenerDatos("SELECT * FROM secuenciasegclienteshdr WHERE SecuenciaID ='" & EscaparSQL(CStr(strSecuenciaID)) & "'")
            objSql.CerrarBD()
        End If

        For Each row As DataRow In dt.Rows
            bufSecuencias.strSecuenciaID = row("SecuenciaID")
            bufSecuencias.strDescripcion = row("Descripcion")
            bufSecuencias.strTipoSecuencia = row("TipoSecuencia")
            bufSecuencias.strStatus = row("Status")
            bufSecuencias.strSetupID = row("SetupID")
        Next
        Return bufSecuencias

    End Function

    ''' <summary>
    ''' Returns ClienteID and Nombre for all customers, unfiltered and in the order the database
    ''' returns them.
    ''' </summary>
    Friend Function ObtenerTodoslosClientes() As DataTable
        Dim Tablacapos As DataTable

        If objSql.ConectarBD Then
            Tablacapos = objSql.ObtenerDatos("SELECT ClienteID, Nombre FROM clientes")
            objSql.CerrarBD()
        End If

        Return Tablacapos

    End Function

    ''' <summary>
    ''' Lists every sequence header with only the columns a picker needs.
    ''' </summary>
    Friend Function ObtenerTodasLasSecuencias() As DataTable
        Dim Tablacapos As DataTable

        If objSql.ConectarBD Then
            Tablacapos = objSql.ObtenerDatos("SELECT SecuenciaID, Descripcion, TipoSecuencia FROM secuenciasegclienteshdr")
            objSql.CerrarBD()
        End If

        Return Tablacapos

    End Function
    ''' <summary>
    ''' Any non-empty value from ConsultarUnDato counts as found. If the connection fails, strDato
    ''' stays empty and the method reports False. The ID is escaped but not trimmed, unlike the
    ''' insert path.
    ''' </summary>
    Friend Function ExisteSecuencia(strSecuenciaID As String) As Boolean
        Dim strSQL As String = ""
        Dim strDato As String = ""
        Dim Existe As Boolean = False

        strSQL = "SELECT SecuenciaID as dato FROM secuenciasegclienteshdr WHERE SecuenciaID = '" & EscaparSQL(strSecuenciaID) & "'"
        If objSql.ConectarBD() Then
            strDato = objSql.ConsultarUnDato(strSQL)
            objSql.CerrarBD()
        End If

        If strDato.Length <> 0 Then
            Existe = True
        End If

        Return Existe

    End Function
    ''' <summary>
    ''' Same check as ExisteSecuencia, applied to detail rows by CorreoID.
    ''' </summary>
    Friend Function ExisteSecuenciaDetalle(strCorreoID As String) As Boolean
        Dim strSQL As String = ""
        Dim strDato As String = ""
        Dim Existe As Boolean = False

        strSQL = "SELECT CorreoID as dato FROM secuenciasegclientesdet WHERE CorreoID = '" & EscaparSQL(strCorreoID) & "'"
        If objSql.ConectarBD() Then
            strDato = objSql.ConsultarUnDato(strSQL)
            objSql.CerrarBD()
        End If

        If strDato.Length <> 0 Then
            Existe = True
        End If

        Return Existe

    End Function

    ''' <summary>
    ''' Subject and body are inserted as single-space placeholders. ActualizaAsuntoDeCorreo and
    ''' ActualizaCuerpoCorreo fill them later. Both day counts go in as quoted text. Example: 3 days
    ''' after closing and 0 before the next service are written as '3','0'.
    ''' </summary>
    Friend Sub AgregarSecuenciaDetalle(ByRef bufCorreos As bufferCorreos)


        Dim strSQL As String = ""

        strSQL = "INSERT INTO secuenciasegclientesdet (CorreoID, SecuenciaID, TituloCorreo, EnvDiasDespFecCie, EnvDiasAntesFecRef, AsuntoDeCorreo, CuerpoCorreo, SetupID)" &
                 " VALUES ('" & EscaparSQL(Trim(bufCorreos.strCorreoID)) &
                 "','" & EscaparSQL(Trim(bufCorreos.strSecuenciaID)) &
                 "','" & EscaparSQL(Trim(bufCorreos.strTituloCorreo)) &
                 "','" & EscaparSQL(Trim(bufCorreos.intEnvDiasDespuesCierre.ToString)) &
                 "','" & Trim(bufCorreos.intEnviarDiasAntesSigSer.ToString) &
                 "',' ',' " &
                 "','" & Trim("CSM") &
                 "')"

        If objSql.ConectarBD() Then
            objSql.AgregarModifElimDatos(strSQL)
            objSql.CerrarBD()
        End If

    End Sub

    ''' <summary>
    ''' Updates only the title and the two day counts, matched by CorreoID. Subject and body keep
    ''' their stored values.
    ''' </summary>
    Friend Sub ActualizarSecuenciaDetalle(ByRef bufCorreos As bufferCorreos)
        Dim strSQL As String = ""

        strSQL = "UPDATE secuenciasegclientesdet set TituloCorreo = '" & EscaparSQL(Trim(bufCorreos.strTituloCorreo)) &
                 "', EnvDiasDespFecCie = '" & EscaparSQL(Trim(bufCorreos.intEnvDiasDespuesCierre.ToString)) &
                 "', EnvDiasAntesFecRef = '" & Trim(bufCorreos.intEnviarDiasAntesSigSer.ToString) &
                 "' WHERE CorreoID = '" & EscaparSQL(Trim(bufCorreos.strCorreoID)) & "'"


        If objSql.ConectarBD() Then
            objSql.AgregarModifElimDatos(strSQL)
            objSql.CerrarBD()
        End If

    End Sub

    ''' <summary>
    ''' The row must match both CorreoID and SecuenciaID, so a pair that does not belong together
    ''' updates nothing. CorreoID is trimmed and SecuenciaID is not.
    ''' </summary>
    Friend Sub ActualizaCuerpoCorreo(strCorreoID As String, strSecuenciaID As String, strCuerpoCorr As String)
        Dim strSQL As String = ""

        strSQL = "UPDATE secuenciasegclientesdet set CuerpoCorreo = '" & EscaparSQL(Trim(strCuerpoCorr)) &
                 "' WHERE CorreoID = '" & EscaparSQL(Trim(strCorreoID)) & "' and SecuenciaID = '" & EscaparSQL(strSecuenciaID) & "'"

        If objSql.ConectarBD() Then
            objSql.AgregarModifElimDatos(strSQL)
            objSql.CerrarBD()
        End If

    End Sub

    ''' <summary>
    ''' Same matching rule as ActualizaCuerpoCorreo, applied to the subject column.
    ''' </summary>
    Friend Sub ActualizaAsuntoDeCorreo(strCorreoID As String, strSecuenciaID As String, strAsuntoCorr As String)
        Dim strSQL As String = ""

        strSQL = "UPDATE secuenciasegclientesdet set AsuntoDeCorreo = '" & EscaparSQL(Trim(strAsuntoCorr)) &
                 "' WHERE CorreoID = '" & EscaparSQL(Trim(strCorreoID)) & "' and SecuenciaID = '" & EscaparSQL(strSecuenciaID) & "'"

        If objSql.ConectarBD() Then
            objSql.AgregarModifElimDatos(strSQL)
            objSql.CerrarBD()
        End If

    End Sub

    ''' <summary>
    ''' Lists all detail rows of every sequence. The caller filters by SecuenciaID if it needs to.
    ''' </summary>
    Friend Function ObtenerTodasLasSecuenciasDetalle() As DataTable
        Dim Tablacapos As DataTable

        If objSql.ConectarBD Then
            Tablacapos = objSql.ObtenerDatos("SELECT CorreoID, SecuenciaID, TituloCorreo FROM secuenciasegclientesdet")
            objSql.CerrarBD()
        End If

        Return Tablacapos

    End Function

    ''' <summary>
    ''' Asks the database function SigIDDeCorreo for the next email ID. Returns an empty string if
    ''' the connection cannot be opened.
    ''' </summary>
    Friend Function SigNumCorreo() As String
        Dim strSigID As String = ""

        If objSql.ConectarBD() Then
            strSigID = objSql.ConsultarUnDato("Select SigIDDeCorreo() as Dato")
            objSql.CerrarBD()
        End If
        Return strSigID
    End Function

    ''' <summary>
    ''' Starts from an empty string and keeps it when the connection cannot be opened.
    ''' </summary>
    Friend Function ObtenerCuerpoCorreo(strCorreoID As String) As String
        Dim strCuerpo As String = ""

        If objSql.ConectarBD() Then
            strCuerpo = objSql.ConsultarUnDato("SELECT CuerpoCorreo as dato FROM secuenciasegclientesdet where CorreoID = '" & EscaparSQL(strCorreoID) & "'")
            objSql.CerrarBD()
        End If
        Return strCuerpo
    End Function

    ''' <summary>
    ''' Subject counterpart of ObtenerCuerpoCorreo, with the same empty-string default.
    ''' </summary>
    Friend Function ObtenerAsuntoCorreo(strCorreoID As String) As String
        Dim strAsunto As String = ""

        If objSql.ConectarBD() Then
            strAsunto = objSql.ConsultarUnDato("SELECT AsuntoDeCorreo as dato FROM secuenciasegclientesdet where CorreoID = '" & EscaparSQL(strCorreoID) & "'")
            objSql.CerrarBD()
        End If
        Return strAsunto
    End Function


    ''' <summary>
    ''' Overload that deletes by both the CorreoID and SecuenciaID arguments.
    ''' </summary>
    Friend Sub BorrarCorreos(ByVal strSecuenciaID As String, strCorreoID As String)
        Dim strSQL As String = ""

        strSQL = "Delete From secuenciasegclientesdet where CorreoID = '" & EscaparSQL(strCorreoID) & " " &
                 "' and SecuenciaID = '" & EscaparSQL(strSecuenciaID) & "'"

        If objSql.ConectarBD() Then
            objSql.AgregarModifElimDatos(strSQL)
            objSql.CerrarBD()
        End If
    End Sub
    ''' <summary>
    ''' Overload that deletes every email row belonging to the sequence.
    ''' </summary>
    Friend Sub BorrarCorreos(ByVal strSecuenciaID As String)
        Dim strSQL As String = ""

        strSQL = "Delete From secuenciasegclientesdet where SecuenciaID = '" & EscaparSQL(strSecuenciaID) & "'"

        If objSql.ConectarBD() Then
            objSql.AgregarModifElimDatos(strSQL)
            objSql.CerrarBD()
        End If
    End Sub
    ''' <summary>
    ''' Loads the combo with the column names of the source the tags will be filled from. "CL"
    ''' selects the clientes table; any other type selects the service-order view. The query reads
    ''' whole tables, but only the column list is used. The combo is cleared first so repeated calls
    ''' do not duplicate entries, and the same instance is returned.
    ''' </summary>
    Friend Function LlenarComboCampos(objCombo As ToolStripComboBox, strTipoSecuencia As String) As ToolStripComboBox
        Dim NombresDeCampo As ToolStripComboBox = objCombo
        Dim strSQL As String
        Dim dt As DataTable


        NombresDeCampo.Items.Clear()

        If Trim(strTipoSecuencia) = "CL" Then
            strSQL = "select * From clientes"
        Else
            strSQL = "select * from vwInfoDeOrdenDeServicioYCliente"
        End If


        If objSql.ConectarBD Then
            dt = objSql.ObtenerDatos(strSQL)
            objSql.CerrarBD()
        End If


        ' A DataColumn's Caption defaults to its ColumnName, so each item matches a tag name
        ' written inside brackets.
        For Each c As DataColumn In dt.Columns
            NombresDeCampo.Items.Add(c.Caption.ToString)
        Next

        Return NombresDeCampo
    End Function

    ''' <summary>
    ''' Chooses the source the same way as LlenarComboCampos and returns every row of it for a
    ''' preview grid.
    ''' </summary>
    Friend Function LlenarTablaVistaPrevia(strTipoOrden As String) As DataTable
        Dim strSQL As String
        Dim dt As DataTable

        If Trim(strTipoOrden) = "CL" Then
            strSQL = "select * From clientes"
        Else
            strSQL = "select * From vwinfodeordendeservicioycliente"
        End If

        dt = objSql.ObtenerDatos(strSQL)
        Return dt
    End Function

    ''' <summary>
    ''' Returns the stored TipoSecuencia, which is the value compared with "CL" by the combo and
    ''' preview methods. Returns an empty string when the connection cannot be opened.
    ''' </summary>
    Friend Function ObtenerTipoSecuencia(strSecuenciaID As String) As String

        Dim strSQL As String = "SELECT TipoSecuencia as Dato FROM secuenciasegclienteshdr where SecuenciaID = '" & EscaparSQL(Trim(strSecuenciaID)) & "'"
        Dim strDato As String = ""

        If objSql.ConectarBD Then
            strDato = objSql.ConsultarUnDato(strSQL)
            objSql.CerrarBD()
        End If

        Return strDato

    End Function

    ''' <summary>
    ''' The customer ID must match a row, because Rows(0) throws when none does. Every field that
    ''' can be NULL is rendered with ToString, so a NULL turns into an empty string.
    ''' </summary>
    Friend Function SustituirCamposDeClientes(strTextoOriginal As String, strClienteID As String) As String
        Dim strNuevoTexto As String
        Dim StrLinea As String

        Dim sb As New System.Text.StringBuilder
        ' The TextBox only splits the text through its Lines property. Each line is rebuilt with
        ' AppendLine, so the result uses Environment.NewLine and ends with a trailing newline.
        ' Example: "Hola [Nombre]" with Nombre "Ana " gives "Hola Ana" plus a newline.
        Dim texto As New TextBox

        Dim dt As New DataTable


        If objSql.ConectarBD() Then
            dt = objSql.ObtenerDatos("Select * From Clientes Where ClienteID = '" & EscaparSQL(Trim(strClienteID)) & "'")
            objSql.CerrarBD()
        End If

        texto.Text = strTextoOriginal

        ' Every line is a fresh string from Lines, so each tag is replaced once per line in a
        ' fixed sequence. A value containing a later tag's text would itself be replaced by that
        ' later step.
        For i As Integer = 0 To texto.Lines.Count - 1

            StrLinea = texto.Lines(i)
            StrLinea = StrLinea.Replace("[ClienteID]", Trim(dt.Rows(0).Item("ClienteID")))
            StrLinea = StrLinea.Replace("[Nombre]", Trim(Trim(dt.Rows(0).Item("Nombre").ToString)))
            StrLinea = StrLinea.Replace("[Email]", Trim(dt.Rows(0).Item("Email").ToString))
            StrLinea = StrLinea.Replace("[RegContribuyente]", Trim(dt.Rows(0).Item("RegContribuyente").ToString))
            StrLinea = StrLinea.Replace("[Status]", Trim(dt.Rows(0).Item("Status").ToString))
            StrLinea = StrLinea.Replace("[Contacto]", Trim(dt.Rows(0).Item("Contacto").ToString))
            StrLinea = StrLinea.Replace("[Direccion1]", Trim(dt.Rows(0).Item("Direccion1").ToString))
            StrLinea = StrLinea.Replace("[Direccion2]", Trim(dt.Rows(0).Item("Direccion2").ToString))
            StrLinea = StrLinea.Replace("[Ciudad]", Trim(dt.Rows(0).Item("Ciudad").ToString))
            StrLinea = StrLinea.Replace("[Estado]", Trim(dt.Rows(0).Item("Estado").ToString))
            StrLinea = StrLinea.Replace("[CodigoPostal]", Trim(dt.Rows(0).Item("CodigoPostal").ToString))
            StrLinea = StrLinea.Replace("[Pais]", Trim(dt.Rows(0).Item("Pais").ToString))
            StrLinea = StrLinea.Replace("[Telefono1]", Trim(dt.Rows(0).Item("Telefono1").ToString))
            StrLinea = StrLinea.Replace("[Telefono2]", Trim(dt.Rows(0).Item("Telefono2").ToString))
            ' Numeric credit fields use plain ToString, so they are not trimmed and follow the
            ' current culture's number format.
            StrLinea = StrLinea.Replace("[PctjeDescuento]", dt.Rows(0).Item("PctjeDescuento").ToString)
            StrLinea = StrLinea.Replace("[DiasDeCredito]", dt.Rows(0).Item("DiasDeCredito").ToString)
            StrLinea = StrLinea.Replace("[LimiteDeCredito]", dt.Rows(0).Item("LimiteDeCredito").ToString)
            StrLinea = StrLinea.Replace("[CreditoDisponible]", dt.Rows(0).Item("CreditoDisponible").ToString)
            sb.AppendLine(StrLinea)

        Next
        strNuevoTexto = sb.ToString
        Return strNuevoTexto

    End Function
    ''' <summary>
    ''' Same line-based filling as SustituirCamposDeClientes, except that [Status] and
    ''' [CodigoPostal] are not replaced and stay in the text literally. The customer ID must match a
    ''' row, because Rows(0) throws when none does.
    ''' </summary>
    Friend Function SustituirCamposDeEnvioDirectoAClientes(strTextoOriginal As String, strClienteID As String) As String
        Dim strNuevoTexto As String
        Dim StrLinea As String

        Dim sb As New System.Text.StringBuilder
        Dim texto As New TextBox

        Dim dt As New DataTable


        If objSql.ConectarBD() Then
            dt = objSql.ObtenerDatos("Select * From Clientes Where ClienteID = '" & EscaparSQL(Trim(strClienteID)) & "'")
            objSql.CerrarBD()
        End If

        texto.Text = strTextoOriginal

        For i As Integer = 0 To texto.Lines.Count - 1

            StrLinea = texto.Lines(i)
            StrLinea = StrLinea.Replace("[ClienteID]", Trim(dt.Rows(0).Item("ClienteID")))
            StrLinea = StrLinea.Replace("[Nombre]", Trim(Trim(dt.Rows(0).Item("Nombre").ToString)))
            StrLinea = StrLinea.Replace("[Email]", Trim(dt.Rows(0).Item("Email").ToString))
            StrLinea = StrLinea.Replace("[RegContribuyente]", Trim(dt.Rows(0).Item("RegContribuyente").ToString))
            StrLinea = StrLinea.Replace("[Contacto]", Trim(dt.Rows(0).Item("Contacto").ToString))
            StrLinea = StrLinea.Replace("[Direccion1]", Trim(dt.Rows(0).Item("Direccion1").ToString))
            StrLinea = StrLinea.Replace("[Direccion2]", Trim(dt.Rows(0).Item("Direccion2").ToString))
            StrLinea = StrLinea.Replace("[Ciudad]", Trim(dt.Rows(0).Item("Ciudad").ToString))
            StrLinea = StrLinea.Replace("[Estado]", Trim(dt.Rows(0).Item("Estado").ToString))
            StrLinea = StrLinea.Replace("[Pais]", Trim(dt.Rows(0).Item("Pais").ToString))
            StrLinea = StrLinea.Replace("[Telefono1]", Trim(dt.Rows(0).Item("Telefono1").ToString))
            StrLinea = StrLinea.Replace("[Telefono2]", Trim(dt.Rows(0).Item("Telefono2").ToString))
            StrLinea = StrLinea.Replace("[PctjeDescuento]", dt.Rows(0).Item("PctjeDescuento").ToString)
            StrLinea = StrLinea.Replace("[DiasDeCredito]", dt.Rows(0).Item("DiasDeCredito").ToString)
            StrLinea = StrLinea.Replace("[LimiteDeCredito]", dt.Rows(0).Item("LimiteDeCredito").ToString)
            StrLinea = StrLinea.Replace("[CreditoDisponible]", dt.Rows(0).Item("CreditoDisponible").ToString)
            sb.AppendLine(StrLinea)

        Next
        strNuevoTexto = sb.ToString
        Return strNuevoTexto

    End Function

    ''' <summary>
    ''' Fills service-order tags and customer tags from one view row. The service-order ID must
    ''' match a row, because Rows(0) throws otherwise. Order fields wrapped in Trim without
    ''' ToString must not be NULL; a NULL customer field turns into an empty string.
    ''' </summary>
    Friend Function SustituirCamposDeOrdDeServYClientes(strTextoOriginal As String, strOrdenDerServID As String) As String

        Dim strNuevoTexto As String
        Dim StrLinea As String

        Dim sb As New System.Text.StringBuilder
        Dim texto As New TextBox

        Dim dt As New DataTable


        If objSql.ConectarBD() Then
            dt = objSql.ObtenerDatos("Select * From vwInfoDeOrdenDeServicioYCliente Where OrdenDeServicioID = '" & EscaparSQL(Trim(strOrdenDerServID)) & "'")
            objSql.CerrarBD()
        End If

        texto.Text = strTextoOriginal

        For i As Integer = 0 To texto.Lines.Count - 1

            StrLinea = texto.Lines(i)
            ' Order and vehicle fields are read from the same single view row that later supplies
            ' the customer tags.
            StrLinea = StrLinea.Replace("[OrdenDeServicioID]", Trim(dt.Rows(0).Item("OrdenDeServicioID")))
            StrLinea = StrLinea.Replace("[FechaDeIngreso]", Trim(Trim(dt.Rows(0).Item("FechaDeIngreso"))))
            ' Date fields go through ToString, so a NULL date becomes empty and a set date uses
            ' the current culture's date format.
            StrLinea = StrLinea.Replace("[FechaDeCierre]", dt.Rows(0).Item("FechaDeCierre").ToString)
            StrLinea = StrLinea.Replace("[FechaDeEntrega]", dt.Rows(0).Item("FechaDeEntrega").ToString)
            StrLinea = StrLinea.Replace("[ClienteID]", Trim(dt.Rows(0).Item("ClienteID")))
            StrLinea = StrLinea.Replace("[Placas]", Trim(dt.Rows(0).Item("Placas")))
            StrLinea = StrLinea.Replace("[Marca]", Trim(dt.Rows(0).Item("Marca")))
            StrLinea = StrLinea.Replace("[Modelo]", Trim(dt.Rows(0).Item("Modelo")))
            StrLinea = StrLinea.Replace("[Ano]", Trim(dt.Rows(0).Item("Ano")))
            StrLinea = StrLinea.Replace("[Color]", Trim(dt.Rows(0).Item("Color")))
            StrLinea = StrLinea.Replace("[NombrePlantillaOS]", Trim(dt.Rows(0).Item("NombrePlantillaOS")))
            StrLinea = StrLinea.Replace("[DescripDeServicio]", Trim(dt.Rows(0).Item("DescripDeServicio")))
            StrLinea = StrLinea.Replace("[SeguimientoCte]", Trim(dt.Rows(0).Item("SeguimientoCte")))
            StrLinea = StrLinea.Replace("[SigServicioEn]", dt.Rows(0).Item("SigServicioEn").ToString)
            StrLinea = StrLinea.Replace("[TipoDeSecuenciaSeg]", Trim(dt.Rows(0).Item("TipoDeSecuenciaSeg")))
            StrLinea = StrLinea.Replace("[FechaProxServicio]", dt.Rows(0).Item("FechaProxServicio").ToString)
            StrLinea = StrLinea.Replace("[Gasolina]", dt.Rows(0).Item("Gasolina").ToString)
            StrLinea = StrLinea.Replace("[Kilometraje]", dt.Rows(0).Item("Kilometraje").ToString)
            StrLinea = StrLinea.Replace("[Observaciones]", Trim(dt.Rows(0).Item("Observaciones")))
            StrLinea = StrLinea.Replace("[TotalRefacciones]", dt.Rows(0).Item("TotalRefacciones").ToString)
            StrLinea = StrLinea.Replace("[TotalOtrosGastos]", dt.Rows(0).Item("TotalOtrosGastos").ToString)
            StrLinea = StrLinea.Replace("[TotalManoDeObra]", dt.Rows(0).Item("TotalManoDeObra").ToString)
            StrLinea = StrLinea.Replace("[PctjeDescuento]", dt.Rows(0).Item("PctjeDescuento").ToString)
            StrLinea = StrLinea.Replace("[ImporteDeDscto]", dt.Rows(0).Item("ImporteDeDscto").ToString)
            StrLinea = StrLinea.Replace("[SubTotalConDcto]", dt.Rows(0).Item("SubTotalConDcto").ToString)
            StrLinea = StrLinea.Replace("[Impuestos]", dt.Rows(0).Item("Impuestos").ToString)
            StrLinea = StrLinea.Replace("[TotalOrdDeServicio]", dt.Rows(0).Item("TotalOrdDeServicio").ToString)
            StrLinea = StrLinea.Replace("[Saldo]", dt.Rows(0).Item("Saldo").ToString)

            ' Customer tags come from the view's customer columns. [ClienteID] was already filled
            ' above from the same row.
            StrLinea = StrLinea.Replace("[Nombre]", Trim(Trim(dt.Rows(0).Item("Nombre").ToString)))
            StrLinea = StrLinea.Replace("[Email]", Trim(dt.Rows(0).Item("Email").ToString))
            StrLinea = StrLinea.Replace("[RegContribuyente]", Trim(dt.Rows(0).Item("RegContribuyente").ToString))
            StrLinea = StrLinea.Replace("[Contacto]", Trim(dt.Rows(0).Item("Contacto").ToString))
            StrLinea = StrLinea.Replace("[Direccion1]", Trim(dt.Rows(0).Item("Direccion1").ToString))
            StrLinea = StrLinea.Replace("[Direccion2]", Trim(dt.Rows(0).Item("Direccion2").ToString))
            StrLinea = StrLinea.Replace("[Ciudad]", Trim(dt.Rows(0).Item("Ciudad").ToString))
            StrLinea = StrLinea.Replace("[Estado]", Trim(dt.Rows(0).Item("Estado").ToString))
            StrLinea = StrLinea.Replace("[Pais]", Trim(dt.Rows(0).Item("Pais").ToString))
            StrLinea = StrLinea.Replace("[Telefono1]", Trim(dt.Rows(0).Item("Telefono1").ToString))
            StrLinea = StrLinea.Replace("[Telefono2]", Trim(dt.Rows(0).Item("Telefono2").ToString))
            StrLinea = StrLinea.Replace("[PctjeDescuento]", dt.Rows(0).Item("PctjeDescuento").ToString)
            StrLinea = StrLinea.Replace("[DiasDeCredito]", dt.Rows(0).Item("DiasDeCredito").ToString)
            StrLinea = StrLinea.Replace("[LimiteDeCredito]", dt.Rows(0).Item("LimiteDeCredito").ToString)
            StrLinea = StrLinea.Replace("[CreditoDisponible]", dt.Rows(0).Item("CreditoDisponible").ToString)

            sb.AppendLine(StrLinea)

        Next
        strNuevoTexto = sb.ToString
        Return strNuevoTexto

    End Function
    ''' <summary>
    ''' Adds up the rows that reference the ID in four tables: service orders, order templates, the
    ''' email queue and direct-send programs. Any total above zero returns True. Example: 2 orders,
    ''' 0 templates, 1 queued email and 0 programs give 3, so True. If the connection cannot be
    ''' opened, the count stays 0 and the result is False.
    ''' </summary>
    Friend Function SecuenciaReferenciadaEnOtrasTablas(strSecuenciaID As String) As Boolean
        Dim strSQL As String
        Dim Existe As Boolean = False
        Dim intRegistros As Integer = 0

        If objSql.ConectarBD() Then

            strSQL = "Select Count(*) as Dato From OrdenesDeServicioHdr Where TipoDeSecuenciaSeg = '" & EscaparSQL(Trim(strSecuenciaID)) & "'"
            intRegistros = objSql.ConsultarUnDatoNumerico(strSQL)

            strSQL = "Select Count(*) as Dato From PlantillasOSHdr Where SecuenciaID = '" & EscaparSQL(Trim(strSecuenciaID)) & "'"

            intRegistros = intRegistros + objSql.ConsultarUnDatoNumerico(strSQL)

            strSQL = "Select Count(*) as Dato From CorreosPorEnviar Where SecuenciaID = '" & EscaparSQL(Trim(strSecuenciaID)) & "'"

            intRegistros = intRegistros + objSql.ConsultarUnDatoNumerico(strSQL)

            strSQL = "Select Count(*) as Dato From ProgEnvCorreoACtesHdr Where SecuenciaID = '" & EscaparSQL(Trim(strSecuenciaID)) & "'"

            intRegistros = intRegistros + objSql.ConsultarUnDatoNumerico(strSQL)

            objSql.CerrarBD()

        End If

        If intRegistros > 0 Then
            Existe = True
        End If

        Return Existe

    End Function

    ''' <summary>
    ''' Replaces tags across the whole text at once. Unlike the line-based versions, it keeps the
    ''' original line breaks and adds no trailing newline. The order must match a row, and order
    ''' fields wrapped in Trim without ToString must not be NULL; a NULL customer field turns into
    ''' an empty string.
    ''' </summary>
    Friend Function SustituirCamposDeOSySeguimiento(strTextoOriginal As String, strOrdenDerServID As String) As String


        Dim sb As New System.Text.StringBuilder
        Dim texto As New TextBox
        Dim dt As New DataTable


        If objSql.ConectarBD() Then
            dt = objSql.ObtenerDatos("Select * From vwInfoDeOrdenDeServicioYCliente Where OrdenDeServicioID = '" & EscaparSQL(Trim(strOrdenDerServID)) & "'")
            objSql.CerrarBD()
        End If

        texto.Text = strTextoOriginal

        ' Each Replace works on the result of the previous one, over the whole text. The tag
        ' sequence matches the line-based version.
        Return strTextoOriginal.Replace("[OrdenDeServicioID]", Trim(dt.Rows(0).Item("OrdenDeServicioID"))) _
    .Replace("[FechaDeIngreso]", Trim(Trim(dt.Rows(0).Item("FechaDeIngreso")))) _
    .Replace("[FechaDeCierre]", dt.Rows(0).Item("FechaDeCierre").ToString) _
    .Replace("[FechaDeEntrega]", dt.Rows(0).Item("FechaDeEntrega").ToString) _
    .Replace("[ClienteID]", Trim(dt.Rows(0).Item("ClienteID"))) _
    .Replace("[Placas]", Trim(dt.Rows(0).Item("Placas"))) _
    .Replace("[Marca]", Trim(dt.Rows(0).Item("Marca"))) _
    .Replace("[Modelo]", Trim(dt.Rows(0).Item("Modelo"))) _
    .Replace("[Ano]", Trim(dt.Rows(0).Item("Ano"))) _
    .Replace("[Color]", Trim(dt.Rows(0).Item("Color"))) _
    .Replace("[NombrePlantillaOS]", Trim(dt.Rows(0).Item("NombrePlantillaOS"))) _
    .Replace("[DescripDeServicio]", Trim(dt.Rows(0).Item("DescripDeServicio"))) _
    .Replace("[SeguimientoCte]", Trim(dt.Rows(0).Item("SeguimientoCte"))) _
    .Replace("[SigServicioEn]", dt.Rows(0).Item("SigServicioEn").ToString) _
    .Replace("[TipoDeSecuenciaSeg]", Trim(dt.Rows(0).Item("TipoDeSecuenciaSeg"))) _
    .Replace("[FechaProxServicio]", dt.Rows(0).Item("FechaProxServicio").ToString) _
    .Replace("[Gasolina]", dt.Rows(0).Item("Gasolina").ToString) _
    .Replace("[Kilometraje]", dt.Rows(0).Item("Kilometraje").ToString) _
    .Replace("[Observaciones]", Trim(dt.Rows(0).Item("Observaciones"))) _
    .Replace("[TotalRefacciones]", dt.Rows(0).Item("TotalRefacciones").ToString) _
    .Replace("[TotalOtrosGastos]", dt.Rows(0).Item("TotalOtrosGastos").ToString) _
    .Replace("[TotalManoDeObra]", dt.Rows(0).Item("TotalManoDeObra").ToString) _
    .Replace("[PctjeDescuento]", dt.Rows(0).Item("PctjeDescuento").ToString) _
    .Replace("[ImporteDeDscto]", dt.Rows(0).Item("ImporteDeDscto").ToString) _
    .Replace("[SubTotalConDcto]", dt.Rows(0).Item("SubTotalConDcto").ToString) _
    .Replace("[Impuestos]", dt.Rows(0).Item("Impuestos").ToString) _
    .Replace("[TotalOrdDeServicio]", dt.Rows(0).Item("TotalOrdDeServicio").ToString) _
    .Replace("[Saldo]", dt.Rows(0).Item("Saldo").ToString) _
    .Replace("[Nombre]", Trim(Trim(dt.Rows(0).Item("Nombre").ToString))) _
    .Replace("[Email]", Trim(dt.Rows(0).Item("Email").ToString)) _
    .Replace("[RegContribuyente]", Trim(dt.Rows(0).Item("RegContribuyente").ToString)) _
    .Replace("[Contacto]", Trim(dt.Rows(0).Item("Contacto").ToString)) _
    .Replace("[Direccion1]", Trim(dt.Rows(0).Item("Direccion1").ToString)) _
    .Replace("[Direccion2]", Trim(dt.Rows(0).Item("Direccion2").ToString)) _
    .Replace("[Ciudad]", Trim(dt.Rows(0).Item("Ciudad").ToString)) _
    .Replace("[Estado]", Trim(dt.Rows(0).Item("Estado").ToString)) _
    .Replace("[Pais]", Trim(dt.Rows(0).Item("Pais").ToString)) _
    .Replace("[Telefono1]", Trim(dt.Rows(0).Item("Telefono1").ToString)) _
    .Replace("[Telefono2]", Trim(dt.Rows(0).Item("Telefono2").ToString)) _
    .Replace("[PctjeDescuento]", dt.Rows(0).Item("PctjeDescuento").ToString) _
    .Replace("[DiasDeCredito]", dt.Rows(0).Item("DiasDeCredito").ToString) _
    .Replace("[LimiteDeCredito]", dt.Rows(0).Item("LimiteDeCredito").ToString) _
    .Replace("[CreditoDisponible]", dt.Rows(0).Item("CreditoDisponible").ToString)

    End Function

    ''' <summary>
    ''' Whole-text version of the customer substitution: line breaks are kept and no trailing
    ''' newline is added. [Status] and [CodigoPostal] stay literal. The customer ID must match a
    ''' row, because Rows(0) throws otherwise.
    ''' </summary>
    Friend Function SustituirCamposClienteEnvioDirecto(strTextoOriginal As String, strClienteID As String) As String

        Dim sb As New System.Text.StringBuilder
        Dim texto As New TextBox
        Dim dt As New DataTable


        If objSql.ConectarBD() Then
            dt = objSql.ObtenerDatos("Select * From Clientes Where ClienteID = '" & EscaparSQL(Trim(strClienteID)) & "'")
            objSql.CerrarBD()
        End If

        Return strTextoOriginal.Replace("[ClienteID]", Trim(dt.Rows(0).Item("ClienteID"))) _
    .Replace("[Nombre]", Trim(Trim(dt.Rows(0).Item("Nombre").ToString))) _
    .Replace("[Email]", Trim(dt.Rows(0).Item("Email").ToString)) _
    .Replace("[RegContribuyente]", Trim(dt.Rows(0).Item("RegContribuyente").ToString)) _
    .Replace("[Contacto]", Trim(dt.Rows(0).Item("Contacto").ToString)) _
    .Replace("[Direccion1]", Trim(dt.Rows(0).Item("Direccion1").ToString)) _
    .Replace("[Direccion2]", Trim(dt.Rows(0).Item("Direccion2").ToString)) _
    .Replace("[Ciudad]", Trim(dt.Rows(0).Item("Ciudad").ToString)) _
    .Replace("[Estado]", Trim(dt.Rows(0).Item("Estado").ToString)) _
    .Replace("[Pais]", Trim(dt.Rows(0).Item("Pais").ToString)) _
    .Replace("[Telefono1]", Trim(dt.Rows(0).Item("Telefono1").ToString)) _
    .Replace("[Telefono2]", Trim(dt.Rows(0).Item("Telefono2").ToString)) _
    .Replace("[PctjeDescuento]", dt.Rows(0).Item("PctjeDescuento").ToString) _
    .Replace("[DiasDeCredito]", dt.Rows(0).Item("DiasDeCredito").ToString) _
    .Replace("[LimiteDeCredito]", dt.Rows(0).Item("LimiteDeCredito").ToString) _
    .Replace("[CreditoDisponible]", dt.Rows(0).Item("CreditoDisponible").ToString)

    End Function

    Friend Sub EstablecerDatosCuentaCorreo()
        Dim strSQL As String
        Dim dt As DataTable

        ' In the select list, Nombre is given the alias SMTP_Usuario, so row("SMTP_Usuario") below
        ' reads setup.Nombre.
        strSQL = "select SMTP_Email, Nombre SMTP_Usuario,SMTP_Password, SMTP_TipoDeCuenta, SMTP_Puerto, SMTP_ActivarSeguimiento from setup"

        If objSql.ConectarBD Then
            dt = objSql.ObtenerDatos(strSQL)
            objSql.CerrarBD()

            ' With several setup rows, the last one wins. With none, the fields keep whatever
            ' values they had before the call.
            For Each row As DataRow In dt.Rows
                strSMTP_Correo = row("SMTP_Email")
                strSMTP_Usuario = row("SMTP_Usuario")
                strSMTP_Password = row("SMTP_Password")
                strSMTP_TipoCuenta = row("SMTP_TipoDeCuenta")
                strSMTP_Puerto = row("SMTP_Puerto")
                strSMTP_ActivarSerguimiento = row("SMTP_ActivarSeguimiento")
            Next
        End If
    End Sub
    ''' <summary>
    ''' Picks one email: the lowest LineID among rows with status 'PE' whose FechaEnvio is today or
    ''' earlier. Origen is the first two characters of LoteOrigen. Example: LoteOrigen "OS0012"
    ''' gives Origen "OS", and EnviarCorreoSeguimiento then fills the tags from the service-order
    ''' view.
    ''' </summary>
    Friend Sub ObtenerDatosCorreoCliente()
        Dim strSQL As String
        Dim dt As DataTable


        strSQL = "Select LineID, ClienteID, LoteOrigen, substring(LoteOrigen,1,2) Origen, CuentaDeCorreo, AsuntoCorreo, CuerpoCorreo  
                    from correosporenviar
                    Where LineID in (Select min(LineID) from correosporenviar where StatusEnvio = 'PE' and FechaEnvio <= Cast(now() as Date))"

        If objSql.ConectarBD Then
            dt = objSql.ObtenerDatos(strSQL)
            objSql.CerrarBD()

            ' Cleared before reading, so an old address cannot survive a read that finds nothing
            ' due. The other client_ fields may keep stale values, but they are not used while
            ' this one is empty.
            client_correo = ""
            For Each row As DataRow In dt.Rows
                client_LineID = row("LineID")
                client_ID = row("ClienteID")
                client_OS = row("LoteOrigen")
                client_Origen = row("Origen")
                client_correo = row("CuentaDeCorreo")
                client_Asunto = row("AsuntoCorreo")
                client_Mensaje = row("CuerpoCorreo")
            Next
        End If
    End Sub
    Friend Sub EnviarCorreoSeguimiento()
        Dim intPuerto As Integer
        Dim objCorreo As clsEnvioCorreo
        Dim client_AsuntoSust As String = ""
        Dim client_MsjSust As String = ""

        ' A blank port is passed on as 0. Any other value must parse as an integer, or
        ' Integer.Parse throws before anything is sent.
        If Trim(strSMTP_Puerto) = "" Then
            intPuerto = 0
        Else
            intPuerto = Integer.Parse(strSMTP_Puerto)
        End If


        objCorreo = New clsEnvioCorreo(strSMTP_TipoCuenta, intPuerto)


        ' Nothing was due, so the status text reports waiting and no mail is sent.
        If client_correo = "" Then
            mensajeStatusBar = "Envio de correo: En espera"
            Exit Sub
        End If


        ' For "OS" rows, LoteOrigen holds the service-order ID used to look up the view. All other
        ' rows are filled from the customer record by ClienteID. The subject and the body are
        ' substituted separately.
        If Trim(client_Origen) = "OS" Then
            client_AsuntoSust = SustituirCamposDeOSySeguimiento(client_Asunto, client_OS)
            client_MsjSust = SustituirCamposDeOSySeguimiento(client_Mensaje, client_OS)
        Else
            client_AsuntoSust = SustituirCamposClienteEnvioDirecto(client_Asunto, client_ID)
            client_MsjSust = SustituirCamposClienteEnvioDirecto(client_Mensaje, client_ID)
        End If

        objCorreo.EstablecerUSPASS(strSMTP_Correo, strSMTP_Usuario, strSMTP_Password)
        objCorreo.EstablecerCuerpoCorreo(client_correo, client_AsuntoSust, client_MsjSust, "")

        ' Only a successful send marks the row. After a failure the row stays 'PE' and the next
        ' ObtenerDatosCorreoCliente selects it again. In both cases the status text is the
        ' sender's message followed by the address.
        If objCorreo.EnviarCorreo Then
            ActualizarStatusCorreo()
            mensajeStatusBar = objCorreo.getMensajeEnvio & " " & client_correo
        Else
            mensajeStatusBar = objCorreo.getMensajeEnvio & " " & client_correo
        End If


    End Sub
    ''' <summary>
    ''' Sends a fixed test message from the configured account to its own address and reports the
    ''' outcome in a message box. strSMTP_Puerto must hold an integer here, because Integer.Parse
    ''' throws on a blank value.
    ''' </summary>
    Friend Sub EnviarCorreoDePrueba()

        Dim objCorreoP As clsEnvioCorreo
        objCorreoP = New clsEnvioCorreo(strSMTP_TipoCuenta, Integer.Parse(strSMTP_Puerto))

        objCorreoP.EstablecerUSPASS(strSMTP_Correo, strSMTP_Usuario, strSMTP_Password)
        objCorreoP.EstablecerCuerpoCorreo(strSMTP_Correo, "Correo de Prueba", "¡Felicidades!, tu cuenta de correo ha configurada exitosamente ", "")

        If objCorreoP.EnviarCorreo = True Then
            MessageBox.Show(objCorreoP.getMensajeEnvio, "Mensaje - Sistema", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show(objCorreoP.getMensajeEnvio, "Mensaje - Sistema", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    Friend Sub ActualizarStatusCorreo()
        Dim strSQL As String = ""

        ' Writes nothing unless the follow-up flag is exactly "True" and an address was loaded.
        ' Otherwise the row keeps status 'PE'.
        If strSMTP_ActivarSerguimiento <> "True" Or client_correo = "" Then
            Exit Sub
        End If

        ' Only the single row loaded by ObtenerDatosCorreoCliente is marked 'EN', matched by its
        ' numeric LineID.
        strSQL = "update correosporenviar set StatusEnvio = 'EN' where LineID = " & client_LineID

        If objSql.ConectarBD() Then
            objSql.AgregarModifElimDatos(strSQL)
            objSql.CerrarBD()
        End If

    End Sub

    ''' <summary>
    ''' Only a setting equal to "True" counts as enabled. An empty value, which is the case before
    ''' EstablecerDatosCuentaCorreo runs, counts as disabled.
    ''' </summary>
    Friend Function validarActivacionEnvioCorreo() As Boolean
        Dim EstaActivado As Boolean = True

        If strSMTP_ActivarSerguimiento <> "True" Then
            EstaActivado = False
        End If

        Return EstaActivado

    End Function

    ''' <summary>
    ''' One row of secuenciasegclientesdet. The days-after-closing count is held as a String and
    ''' written to EnvDiasDespFecCie. The days-before count is an Integer written to
    ''' EnvDiasAntesFecRef. The insert and update methods in this module do not read the body,
    ''' subject or SetupID members.
    ''' </summary>
    Friend Structure bufferCorreos
        Dim strCorreoID As String
        Dim strSecuenciaID As String
        Dim strTituloCorreo As String
        Dim intEnvDiasDespuesCierre As String
        Dim intEnviarDiasAntesSigSer As Integer
        Dim strCuerpoCorreo As String
        Dim strAsuntoDeCorreo As String
        Dim strSetupID As String
    End Structure
    ''' <summary>
    ''' One row of secuenciasegclienteshdr, as filled by ObtenerDatosdeSecuencia. On writes,
    ''' strSetupID is ignored and "CSM" is stored instead.
    ''' </summary>
    Friend Structure bufferSecuencias
        Dim strSecuenciaID As String
        Dim strDescripcion As String
        Dim strTipoSecuencia As String
        Dim strStatus As String
        Dim strSetupID As String
    End Structure

End Module
