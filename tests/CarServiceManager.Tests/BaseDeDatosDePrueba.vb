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

    ''' <summary>
    ''' Runs accion while a timer answers each message box with respuesta and hands each other modal
    ''' form to alAbrir (posted, so that a list the dialog opens is answered too). Returns the boxes'
    ''' texts.
    ''' </summary>
    Public Function Responder(accion As Action, Optional respuesta As DialogResult = DialogResult.OK, Optional alAbrir As Action(Of Form) = Nothing) As List(Of String)
        Dim vistos As New List(Of String)
        Dim atendidas As New HashSet(Of Form)
        Dim reloj As New Timer With {.Interval = 150}
        AddHandler reloj.Tick, Sub()
                                   For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso Not atendidas.Contains(x)).ToList
                                       atendidas.Add(f)
                                       Dim texto = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                       If texto IsNot Nothing Then
                                           vistos.Add(texto.GetValue(f))
                                           f.DialogResult = respuesta
                                       Else
                                           If alAbrir Is Nothing Then f.Close() Else f.BeginInvoke(Sub() alAbrir(f))
                                       End If
                                   Next
                               End Sub
        reloj.Start()
        Try
            accion()
        Finally
            reloj.Dispose()
        End Try
        Return vistos
    End Function

    ''' <summary>
    ''' Picks the row whose first cell is strValor in a look-up list.
    ''' </summary>
    Public Sub Elegir(f As Form, strValor As String)
        Dim pv As frmListaDePV = f
        For Each fila As DataGridViewRow In pv.DataGridView1.Rows
            fila.Selected = (fila.Cells(0).Value.ToString = strValor)
        Next
        pv.cmdSeleccionar.PerformClick()
    End Sub

    ''' <summary>
    ''' What leaving a field (Validated) or choosing an item in a list (SelectionChangeCommitted)
    ''' raises.
    ''' </summary>
    Public Sub Evento(c As Control, strMetodo As String)
        c.GetType.GetMethod(strMetodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {GetType(EventArgs)}, Nothing).Invoke(c, {EventArgs.Empty})
    End Sub
End Module
