''' <summary>
''' The local MariaDB that scripts/setup.sh prepares (user csm), database carservicemanager or the one
''' named by CSM_BD. Writes the program's connection settings so that every New
''' clsConexionABaseDeDatos without arguments reaches it too. The tests share it, so they run one at
''' a time.
''' </summary>
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
Public Module BaseDeDatosDePrueba
    Public Const Servidor As String = "localhost"
    Public Const Puerto As String = "3306"
    Public ReadOnly Base As String = If(Environment.GetEnvironmentVariable("CSM_BD"), "carservicemanager")
    Public Const Usuario As String = "csm"
    Public Const Clave As String = "csm"

    Public Function Conexion() As clsConexionABaseDeDatos
        Call New ClsConfiguracionBDXML().crearArchivoConfguracionXML(Servidor, Puerto, Base, Usuario, Clave)
        Return New clsConexionABaseDeDatos(Servidor, Puerto, Base, Usuario, Clave)
    End Function
End Module
