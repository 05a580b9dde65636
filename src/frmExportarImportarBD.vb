' Restores a database from a .sql file the user picks. The constructor checks the session user's
' access to "201" and builds the connection only if it is granted; callers read the result through
' blnTienePermiso. btnRuta stores the chosen path in strRuta, and the restore button hands it to
' clsExportar, locking the buttons until it returns.
Imports CarServiceManager.clsConexionABaseDeDatos
Public Class frmExportarImportarBD
    ''Variable para el manejo de exportacion de bases de datos
    Dim objExportar As clsExportar
    Dim strRuta As String
    Dim objSql As clsConexionABaseDeDatos
    ''' <summary>
    ''' Stays True unless the access check fails.
    ''' </summary>
    Dim blnpermiso As Boolean = True

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        'Determinar si el usuario tiene acceso
        If UsuarioTieneAccesoA(strUsuarioDeSesion, "201") = False Then
            blnpermiso = False
            ' Returns early, leaving objSql as Nothing.
            Exit Sub
        End If

        'Preparar la conexión con la base de datos
        objSql = New clsConexionABaseDeDatos()

    End Sub
    Public Function blnTienePermiso() As Boolean
        Return blnpermiso
    End Function
    Private Sub RealizarRecuperacion()

        ' A path never chosen (Nothing) also compares equal to "" in VB.
        If strRuta = "" Then
            MessageBox.Show("Debes de seleccionar un Archivo antes de realizar la recuparación", "Mensaje - Sistema", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor

        cmdRecuperarRespaldoSelecc.Enabled = False
        cmdCerrar.Enabled = False
        lblRecuperandoRespaldo.Visible = True

        objExportar = New clsExportar(objSql)
        Dim strMensaje As String = "Proceso Finalizado"
        ' Any exception becomes the message text, so the controls below are always re-enabled.
        Try
            objExportar.RealizarRecuperacionBD(strRuta)
        Catch ex As Exception
            strMensaje = "Error " + ex.Message
        End Try

        Cursor.Current = Cursors.Default

        cmdRecuperarRespaldoSelecc.Enabled = True
        cmdCerrar.Enabled = True
        lblRecuperandoRespaldo.Visible = False

        MessageBox.Show(strMensaje, "Mensaje - Sistema", MessageBoxButtons.OK, MessageBoxIcon.Warning)


    End Sub
    Private Sub cmdRecuperarRespaldoSelecc_Click(sender As Object, e As EventArgs) Handles cmdRecuperarRespaldoSelecc.Click
        RealizarRecuperacion()
    End Sub

    Private Sub btnRuta_Click(sender As Object, e As EventArgs) Handles btnRuta.Click
        Dim openfile As New OpenFileDialog
        openfile.Filter = "SQL (.sql) | *.sql"

        openfile.ShowDialog()
        ' A cancelled dialog leaves FileName empty, which RealizarRecuperacion rejects.
        strRuta = openfile.FileName
        txtRutaArchivo.Text = strRuta
    End Sub
End Class
