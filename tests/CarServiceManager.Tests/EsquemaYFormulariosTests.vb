''' <summary>
''' The schema's start rows read through the program's modules, and the rules of the small dialogs
''' that the modules and the order open.
''' </summary>
Public Class EsquemaYFormulariosTests

    <Fact>
    Public Sub LasFilasInicialesSeLeenPorLosModulos()
        Conexion()
        Dim version = GetType(clsOpciones).Assembly.GetName().Version
        ' The database version must equal the program assembly's major.minor.
        Assert.Equal(version.Major & "." & version.Minor, VersionDeBaseDeDatos())
        Assert.Equal("IVA", modOpciones.ObtenerDatosDeOpciones().IMP_Nombre)
        ' The check is case sensitive: "admin" passes and "ADMIN" fails.
        Assert.True(modUsuarios.PasswordCorrecto("ADMIN", "admin"))
        Assert.False(modUsuarios.PasswordCorrecto("ADMIN", "ADMIN"))
        Assert.Contains(modMarcas.ObtenerListaMarcas().Rows.Cast(Of DataRow), Function(r) r("MarcaID") = "000000")
        Dim objSql = Conexion()
        objSql.ConectarBD()
        ' ADMIN must hold at least one permission row.
        Assert.NotEqual("0", objSql.ConsultarUnDato("Select Count(*) as Dato From PermisosAUsuarios Where UsuarioID = 'ADMIN'"))
        objSql.CerrarBD()
    End Sub

    <Fact>
    Public Sub FechaSoloSeTomaAlAceptar()
        Dim forma As New frmFecha
        forma.Show()
        forma.Close()
        ' Closing without accepting leaves strAccion empty.
        Assert.Equal("", forma.strAccion)
        forma = New frmFecha
        forma.Show()
        forma.cmdAceptar.PerformClick()
        Assert.Equal("Fecha Seleccionada", forma.strAccion)
    End Sub

    <Fact>
    Public Sub TipoDeImpresionEligeCopiaDeEntrega()
        Dim forma As New frmTipoImpresionOrdenServicio
        forma.Show()
        forma.Close()
        Assert.False(forma.getRespuesta)
        forma = New frmTipoImpresionOrdenServicio
        forma.Show()
        ' Unchecking the reception option leaves the delivery copy, reported as "OSE".
        forma.radOrdenRecepcion.Checked = False
        forma.cmdAceptar.PerformClick()
        Assert.True(forma.getRespuesta)
        Assert.Equal("OSE", forma.getOpcion)
    End Sub

End Class
