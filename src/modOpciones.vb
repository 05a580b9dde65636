' Reads and writes the shop's settings row in the Setup table. That row holds company identity and
' address, the SMTP mail account, the tax name and percentage, and the backup path.
' ObtenerDatosDeOpciones loads the row keyed 'CSM' into a clsOpciones, and ActualizarOpciones
' writes a clsOpciones back by its SetupID. Both methods use the module-level connection object:
' they open it, run one statement and close it. Neither touches the database when ConectarBD
' returns False.
Imports System.Net.Mail
Imports MySql.Data.MySqlClient

Module modOpciones

    ''' <summary>
    ''' Every call to ActualizarOpciones shares this list for the life of the module, so it must be
    ''' cleared before each new statement is built.
    ''' </summary>
    Dim listaParametros As List(Of MySqlParameter) = New List(Of MySqlParameter)
    Dim objSql As clsConexionABaseDeDatos = New clsConexionABaseDeDatos

    Public Sub ActualizarOpciones(opciones As clsOpciones)
        Dim strSql As String

        strSql = "Update Setup Set Nombre = @Nombre, Email = @Email, RegContribuyente = @RegContribuyente, " &
                 "Contacto = @Contacto, Direccion1 = @Direccion1, Direccion2 = @Direccion2, " &
                 "Ciudad = @Ciudad, Estado = @Estado, CodigoPostal = @CodigoPostal, Pais = @Pais, " &
                 "Telefono1 = @Telefono1, Telefono2 = @Telefono2, " &
                 "SMTP_ActivarSeguimiento = @SMTP_ActivarSeguimiento, SMTP_Email = @SMTP_Email, SMTP_Password = @SMTP_Password, " &
                 "SMTP_TipoDeCuenta = @SMTP_TipoDeCuenta, SMTP_Puerto = @SMTP_Puerto, " &
                 "IMP_Nombre = @IMP_Nombre, IMP_Porcentaje = @IMP_Porcentaje, " &
                 "RutaRespaldo = @RutaRespaldo " &
                 "where SetupID = @SetupID"

        ' Without this, parameters from an earlier call would stay in the list and the statement
        ' would be sent with duplicate names.
        listaParametros.Clear()
        listaParametros.Add(New MySqlParameter("@Nombre", opciones.Nombre))
        listaParametros.Add(New MySqlParameter("@Email", opciones.Email))
        listaParametros.Add(New MySqlParameter("@RegContribuyente", opciones.ContribuyenteID))
        listaParametros.Add(New MySqlParameter("@Contacto", opciones.Contacto))
        listaParametros.Add(New MySqlParameter("@Direccion1", opciones.Direccion1))
        listaParametros.Add(New MySqlParameter("@Direccion2", opciones.Direccion2))
        listaParametros.Add(New MySqlParameter("@Ciudad", opciones.Ciudad))
        listaParametros.Add(New MySqlParameter("@Estado", opciones.Estado))
        listaParametros.Add(New MySqlParameter("@CodigoPostal", opciones.CodigoPostal))
        listaParametros.Add(New MySqlParameter("@Pais", opciones.Pais))
        listaParametros.Add(New MySqlParameter("@Telefono1", opciones.Telefono1))
        listaParametros.Add(New MySqlParameter("@Telefono2", opciones.Telefono2))
        listaParametros.Add(New MySqlParameter("@SMTP_ActivarSeguimiento", opciones.SMTP_ActivarSeguimiento))
        listaParametros.Add(New MySqlParameter("@SMTP_Email", opciones.SMTP_Email))
        listaParametros.Add(New MySqlParameter("@SMTP_Password", opciones.SMTP_Password))
        listaParametros.Add(New MySqlParameter("@SMTP_TipoDeCuenta", opciones.SMTP_TipoDeCuenta))
        listaParametros.Add(New MySqlParameter("@SMTP_Puerto", opciones.SMTP_Puerto))
        listaParametros.Add(New MySqlParameter("@IMP_Nombre", opciones.IMP_Nombre))
        listaParametros.Add(New MySqlParameter("@IMP_Porcentaje", opciones.IMP_Porcentaje))
        listaParametros.Add(New MySqlParameter("@RutaRespaldo", opciones.RutaRespaldo))
        listaParametros.Add(New MySqlParameter("@SetupID", opciones.SetupID))

        ' If the connection cannot be opened, the update is skipped with no error and no return
        ' value, so the caller cannot tell that nothing was saved.
        If (objSql.ConectarBD) Then
            objSql.AgregarModifElimDatos(strSql, listaParametros)
            objSql.CerrarBD()
        End If
    End Sub

    ''' <summary>
    ''' Always returns an object: the filled settings when the 'CSM' row exists, or a fresh
    ''' clsOpciones with default property values when the connection fails or no row is found.
    ''' </summary>
    Public Function ObtenerDatosDeOpciones() As clsOpciones
        Dim opciones As clsOpciones
        Dim strSql As String
        Dim dt As DataTable

        If objSql.ConectarBD Then

            strSql = "Select * From Setup Where SetupID = 'CSM'"

            dt = objSql.ObtenerDatos(strSql)
            ' The connection can be closed before the rows are read because the DataTable already
            ' holds the results.
            objSql.CerrarBD()

            If dt.Rows.Count > 0 Then
                opciones = New clsOpciones

                With opciones
                    ' Each row overwrites the same object, so if several rows came back, the
                    ' values of the last one would remain.
                    For Each RegistroActual As DataRow In dt.Rows
                        .Nombre = RegistroActual.Item("Nombre")
                        .Email = RegistroActual.Item("Email")
                        .ContribuyenteID = RegistroActual.Item("RegContribuyente")
                        .Contacto = RegistroActual.Item("Contacto")
                        .Direccion1 = RegistroActual.Item("Direccion1")
                        .Direccion2 = RegistroActual.Item("Direccion2")
                        .Ciudad = RegistroActual.Item("Ciudad")
                        .Estado = RegistroActual.Item("Estado")
                        .CodigoPostal = RegistroActual.Item("CodigoPostal")
                        .Pais = RegistroActual.Item("Pais")
                        .Telefono1 = RegistroActual.Item("Telefono1")
                        .Telefono2 = RegistroActual.Item("Telefono2")
                        .SMTP_ActivarSeguimiento = RegistroActual.Item("SMTP_ActivarSeguimiento")
                        .SMTP_Email = RegistroActual.Item("SMTP_Email")
                        .SMTP_Password = RegistroActual.Item("SMTP_Password")
                        .SMTP_Puerto = RegistroActual.Item("SMTP_Puerto")
                        .SMTP_TipoDeCuenta = RegistroActual.Item("SMTP_TipoDeCuenta")
                        .IMP_Nombre = RegistroActual.Item("IMP_Nombre")
                        .IMP_Porcentaje = RegistroActual.Item("IMP_Porcentaje")
                        .RutaRespaldo = RegistroActual.Item("RutaRespaldo")
                    Next
                End With

                Return opciones
            End If
        End If

        Return New clsOpciones

    End Function

End Module
