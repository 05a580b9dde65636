Imports MySql.Data.MySqlClient

Module modUsuarios

    ''' <summary>
    ''' Each routine opens objSql, runs one statement and calls CerrarBD before returning.
    ''' </summary>
    Private objSql As New clsConexionABaseDeDatos

    ''' <summary>
    ''' A failed connection leaves Encontrados at 0, so the user is reported as missing rather than
    ''' an error being raised.
    ''' </summary>
    Public Function ExisteUsuario(ByVal strUsuarioID As String) As Boolean

        Dim strSql As String = "Select Count(USuarioID) as Dato From Usuarios Where UsuarioID = @UsuarioID"
        Dim Parametro As New MySqlParameter("@UsuarioID", strUsuarioID)
        Dim Encontrados As Integer

        If objSql.ConectarBD Then
            Encontrados = Convert.ToInt32(objSql.ConsultarUnDato(strSql, Parametro))
            objSql.CerrarBD()
        End If

        Return Encontrados > 0

    End Function

    ''' <summary>
    ''' True when a Usuarios row has both this UsuarioID and this Password value; the query does the
    ''' match against the stored Password column, and a failed connection yields False.
    ''' </summary>
    Public Function PasswordCorrecto(ByVal strUsuarioID As String, ByVal strPassword As String) As Boolean

        Dim strSql As String = "Select Count(USuarioID) as Dato From Usuarios Where UsuarioID = @UsuarioID and Password = @Password"
        Dim parametros As New List(Of MySqlParameter)
        Dim Encontrados As Integer

        parametros.Add(New MySqlParameter("@UsuarioID", strUsuarioID))
        parametros.Add(New MySqlParameter("@Password", strPassword))
        If objSql.ConectarBD Then
            Encontrados = Convert.ToInt32(objSql.ConsultarUnDato(strSql, parametros))
            objSql.CerrarBD()
        End If

        Return Encontrados > 0

    End Function

    ''' <summary>
    ''' Inserts a new user; whether a duplicate UsuarioID is accepted is left to the database, and
    ''' the outcome is not returned.
    ''' </summary>
    Public Sub AgregarUsuario(ByVal usuario As clsUsuario)

        Dim strSql As String = "Insert Into Usuarios (UsuarioID, Nombre, Password) " &
                                "Values (@UsuarioID, @Nombre, @Password)"

        Dim parametros As New List(Of MySqlParameter)
        With usuario
            parametros.Add(New MySqlParameter("@UsuarioID", .UsuarioID))
            parametros.Add(New MySqlParameter("@Nombre", .Nombre))
            parametros.Add(New MySqlParameter("@Password", .Password))
        End With

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSql, parametros)
            objSql.CerrarBD()
        End If

    End Sub

    ''' <summary>
    ''' Changes the name and password of the row keyed by UsuarioID; the key itself cannot be
    ''' changed through this routine.
    ''' </summary>
    Public Sub ActualizarUsuario(ByVal usuario As clsUsuario)

        Dim strSql As String = "Update Usuarios Set Nombre = @Nombre, Password = @Password where UsuarioID = @UsuarioID"

        Dim parametros As New List(Of MySqlParameter)
        With usuario
            parametros.Add(New MySqlParameter("@Nombre", .Nombre))
            parametros.Add(New MySqlParameter("@Password", .Password))
            parametros.Add(New MySqlParameter("@UsuarioID", .UsuarioID))
        End With

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSql, parametros)
            objSql.CerrarBD()
        End If

    End Sub

    Public Sub BorrarUsuario(ByVal strCveUsuario As String)

        Dim strSql As String = "Delete From Usuarios where UsuarioID = @UsuarioID"
        Dim Parametro As New MySqlParameter("@UsuarioID", strCveUsuario)

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSql, Parametro)
            objSql.CerrarBD()
        End If

    End Sub

    ''' <summary>
    ''' Returns an empty string if the connection cannot be opened.
    ''' </summary>
    Public Function NombreDeUsuario(ByVal strUsuarioID As String) As String

        Dim strSql As String = "Select Nombre as Dato From Usuarios Where UsuarioID = @UsuarioID"
        Dim parametro As New MySqlParameter("@UsuarioID", strUsuarioID)
        Dim strNombre As String = ""

        If objSql.ConectarBD Then
            strNombre = objSql.ConsultarUnDato(strSql, parametro).ToString
            objSql.CerrarBD()
        End If

        Return strNombre

    End Function

    ''' <summary>
    ''' ADMIN, after trimming, gets access to everything without a query. Other users need at least
    ''' one PermisosAUsuarios row pairing the user with strElementoID. A refusal shows a message box
    ''' before returning False, so calling this from non-UI code still pops up the dialog. A failed
    ''' connection counts as a refusal and shows it too.
    ''' </summary>
    Public Function UsuarioTieneAccesoA(ByVal strUsuario As String, ByVal strElementoID As String) As Boolean

        If Trim(strUsuario) = "ADMIN" Then
            Return True
        End If

        Dim strSql As String = "Select Count(*) as Dato From PermisosAUsuarios Where UsuarioID = @UsuarioID And ElementoID = @ElementoID"
        Dim parametros As New List(Of MySqlParameter)
        Dim tiene As Integer

        parametros.Add(New MySqlParameter("@UsuarioID", strUsuario))
        parametros.Add(New MySqlParameter("@ElementoID", strElementoID))

        If objSql.ConectarBD Then
            tiene = Convert.ToInt32(objSql.ConsultarUnDato(strSql, parametros))
            objSql.CerrarBD()
        End If

        If tiene > 0 Then
            Return True
        Else
            MsgBox("No se tiene derecho de acceso", MsgBoxStyle.Exclamation, "Aviso")
            Return False
        End If

    End Function

    ''' <summary>
    ''' The database function IngresarRegistroUsuarioConcurrente receives the user and the allowed
    ''' user count and makes the decision. Only the exact text "TRUE" counts as accepted, so "true",
    ''' any other value, or a failed connection (strDato stays "FALSE") returns False.
    ''' </summary>
    Public Function IngresaRegistroUsuarioConcurrenteValido(ByVal strUsuaio As String, UsuariosPermitidos As Integer) As Boolean

        Dim datoBuleano As Boolean = False
        Dim strDato As String = "FALSE"

        Dim Strsql As String = "Select IngresarRegistroUsuarioConcurrente(@UsuarioID,@UsuariosPermitido) as dato"
        Dim listaParametros As New List(Of MySqlParameter)
        listaParametros.Add(New MySqlParameter("@UsuarioID", strUsuaio))
        listaParametros.Add(New MySqlParameter("@UsuariosPermitido", UsuariosPermitidos))
        If objSql.ConectarBD Then
            strDato = objSql.ConsultarUnDato(Strsql, listaParametros).ToString
            objSql.CerrarBD()
        End If

        If strDato = "TRUE" Then
            datoBuleano = True
        End If

        Return datoBuleano

    End Function

    ''' <summary>
    ''' Runs the stored procedure ActualizarRegistroUsuarioConcurrente for this user; its effect
    ''' happens entirely in the database.
    ''' </summary>
    Public Sub ActualizarRegistroUsuarioConcurrente(strUsuario As String)
        Dim sqlStr As String = "Call ActualizarRegistroUsuarioConcurrente(@UsuarioID)"
        Dim parametro As New MySqlParameter("@UsuarioID", strUsuario)
        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(sqlStr, parametro)
            objSql.CerrarBD()
        End If
    End Sub

    ''' <summary>
    ''' Calls spVerificarUsuarioConcurrente with no arguments; no result is read back.
    ''' </summary>
    Public Sub VerificarUsuariosConcurrentes()
        Dim strSql As String = "Call spVerificarUsuarioConcurrente()"
        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSql)
            objSql.CerrarBD()
        End If
    End Sub

    ''' <summary>
    ''' Removes every usuariosconcurrentes row for the user.
    ''' </summary>
    Public Sub EliminarRegistroUsuariosConcurrentes(ByVal UsuarioId As String)
        Dim sqlstr As String = "delete from usuariosconcurrentes where usuarioId = @UsuarioID"
        Dim parametro As New MySqlParameter("@UsuarioID", UsuarioId)
        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(sqlstr, parametro)
            objSql.CerrarBD()
        End If
    End Sub

End Module
