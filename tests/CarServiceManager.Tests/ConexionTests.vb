Imports System.IO

Public Class ConexionTests

    <Fact>
    Public Sub ConsultaEInsercionConParametros()
        ' The lookup needs a Setup row with key CSM in the database, the same SetupID that the
        ' receivables tests insert with.
        Dim objSql = Conexion()
        Assert.True(objSql.ConectarBD)
        Assert.Equal("CSM", objSql.ConsultarUnDato("Select SetupID as dato From Setup Where SetupID = @id", New MySqlParameter("@id", "CSM")))
        ' Deleting first lets the test run again, since the insert below would otherwise meet the
        ' PRUEBA row left by an earlier run.
        objSql.AgregarModifElimDatos("Delete From Marcas Where MarcaID = 'PRUEBA'")
        ' The apostrophe travels as a parameter value, so the name must come back exactly as
        ' written rather than ending the quoted SQL text.
        Dim parametros As New List(Of MySqlParameter) From {New MySqlParameter("@id", "PRUEBA"), New MySqlParameter("@marca", "Marca O'Brien")}
        Assert.True(objSql.AgregarModifElimDatos("Insert Into Marcas (MarcaID, Marca, Status) Values (@id, @marca, 'A')", parametros))
        ' Take(1) passes only @id, the one parameter this select uses.
        Dim tabla = objSql.ObtenerDatos("Select Marca From Marcas Where MarcaID = @id", parametros.Take(1).ToList)
        Assert.Equal("Marca O'Brien", tabla.Rows(0)("Marca"))
        objSql.CerrarBD()
    End Sub

    <Fact>
    Public Sub ConexionFallidaDevuelveFalse()
        Dim objSql As New clsConexionABaseDeDatos(Servidor, Puerto, Base, Usuario, "clave equivocada")
        Assert.False(objSql.ConectarBD)
        ' After the failed connect, ObtenerDatos still returns a table, with no rows, instead of
        ' throwing.
        Assert.Equal(0, objSql.ObtenerDatos("Select 1").Rows.Count)
    End Sub

    <Fact>
    Public Sub ConfiguracionXMLIdaYVuelta()
        Dim config As New ClsConfiguracionBDXML
        ' Removing the file makes this first read report False, so the read below proves the file
        ' was written.
        File.Delete(ClsConfiguracionBDXML.RutaArchivo())
        Assert.False(config.leerArchivoConfiguracion)
        config.crearArchivoConfguracionXML("servidor", "3307", "base", "usuario", "clave")
        Dim leida As New ClsConfiguracionBDXML
        Assert.True(leida.leerArchivoConfiguracion)
        Assert.Equal({"servidor", "3307", "base", "usuario", "clave"}, {leida.Host, leida.Port, leida.DataBase, leida.User, leida.Password})
        ' A connection built without arguments takes its server from the file just written.
        Assert.Equal("servidor", New clsConexionABaseDeDatos().getServidor)
        Conexion()
    End Sub

    <Fact>
    Public Sub Simple3DesIdaYVueltaYClaveEquivocada()
        Dim cifrado = New Simple3Des("clave").EncryptData("15/01/2027")
        Assert.NotEqual("15/01/2027", cifrado)
        Assert.Equal("15/01/2027", New Simple3Des("clave").DecryptData(cifrado))
        ' A different key must fail on decrypting rather than return other text.
        Assert.Throws(Of Security.Cryptography.CryptographicException)(Function() New Simple3Des("otra").DecryptData(cifrado))
    End Sub

End Class
