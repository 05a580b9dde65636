''' <summary>
''' The local MariaDB that scripts/setup.sh prepares (user csm). Writes the program's connection
''' settings so that every New clsConexionABaseDeDatos without arguments reaches it too.
''' </summary>
Public Module BaseDeDatosDePrueba
    Public Const Servidor As String = "localhost"
    Public Const Puerto As String = "3306"
    Public Const Base As String = "carservicemanager"
    Public Const Usuario As String = "csm"
    Public Const Clave As String = "csm"

    Public Function Conexion() As clsConexionABaseDeDatos
        Call New ClsConfiguracionBDXML().crearArchivoConfguracionXML(Servidor, Puerto, Base, Usuario, Clave)
        Return New clsConexionABaseDeDatos(Servidor, Puerto, Base, Usuario, Clave)
    End Function
End Module
