' Brings the stored database version up to the running executable's version. It first reads the
' VersionID recorded for setup 'CSM'. It then loops, applying one upgrade script per pass, writing
' the new version and rereading it, until the two values match or no script is known for the
' stored version. The version fields and the query text are state shared by all methods.
' ObtenerVersionMySQL and ActualizarVersionMySQL each open and close the connection themselves, so
' callers need not connect first.
Imports MySql.Data.MySqlClient

Public Class clsActualizadorVersiones
    Dim objMysql As clsConexionABaseDeDatos
    Dim numProcesos As Integer
    Dim versionMySQl, versionExe As String
    Dim query As String
    Public Function getVersionMySQL() As String
        Return versionMySQl
    End Function
    Public Function getVersionEXE() As String
        Return versionExe
    End Function
    Public Sub setVersionMySQL(ByVal parametro As String)
        versionMySQl = parametro
    End Sub
    Public Sub setVerionExe(ByVal parametro As String)
        versionExe = parametro
    End Sub
    Public Sub setNumProcesos(ByVal parametro As Integer)
        numProcesos = parametro
    End Sub
    Private Sub setQuery(ByVal parametro As String)
        query = parametro
    End Sub
    Public Sub New(ByVal sql As clsConexionABaseDeDatos)
        objMysql = sql
    End Sub
    Public Sub ObtenerVersionMySQL()
        setQuery("select VersionID as dato from version where setupID = 'CSM'")
        If objMysql.ConectarBD = True Then
            setVersionMySQL(objMysql.ConsultarUnDato(query))
            objMysql.CerrarBD()
        End If
    End Sub
    Public Sub ImportarScriptActualización()
        Dim frmActualizacion As frmStatusActualizacion
        Dim obj As clsExportar
        Dim scriptPath As String
        setVerionExe(My.Application.Info.Version.Major.ToString() + "." + My.Application.Info.Version.Minor.ToString())
        ObtenerVersionMySQL()
        obj = New clsExportar(objMysql)
        frmActualizacion = New frmStatusActualizacion
        frmActualizacion.Show()
        frmActualizacion.setProgresoBarra(10)
        ' Each pass maps the stored version to one script and its successor, and only "1.0" is
        ' handled. For example, stored "1.0" with an exe of "1.1" runs Ver1_1.sql, writes "1.1",
        ' and the reread ends the loop; with an exe of "1.2" the next pass reaches Case Else and
        ' leaves through Exit While without running a script.
        While Trim(versionExe) <> Trim(versionMySQl)
            Select Case versionMySQl
                Case "1.0"
                    scriptPath = My.Application.Info.DirectoryPath + "\ScriptsActualizacion\Ver1_1.sql"
                    versionMySQl = "1.1"
                    setNumProcesos(100)
                Case Else
                    scriptPath = ""
                    Exit While
            End Select
            obj.RealizarRecuperacionBD(scriptPath)
            ActualizarVersionMySQL(versionMySQl)
            frmActualizacion.setProgresoBarra(numProcesos)
            ' The loop condition is checked against the value reread from the database rather than
            ' the local one; if the connection fails, the locally assigned version stays in place.
            ObtenerVersionMySQL()
        End While
        frmActualizacion.Close()
    End Sub
    Public Sub ActualizarVersionMySQL(ByVal nuevaVersion As String)
        Dim versionSegura As String = MySqlHelper.EscapeString(nuevaVersion)
        setQuery("update version set VersionID = '" + versionSegura + "', Descripcion = 'Version " + versionSegura + "' where SetupID = 'CSM'")
        If objMysql.ConectarBD = True Then
            objMysql.AgregarModifElimDatos(query)
            objMysql.CerrarBD()
        End If
    End Sub
End Class
