''' <summary>
''' Collects database connection settings, tests them, and saves them to an XML configuration file.
''' Validate copies the textbox values into private fields, builds a new connection object from them
''' and enables Accept only if ConectarBD succeeds. Accept writes those stored fields to a new
''' configuration object, which NuevoArchivoConfg then exposes. Accept and Cancel set
''' blnIntentarConexion before closing, so the caller can tell after the form closes which one was
''' used. A shared flag set in KeyDown and read in KeyPress blocks keystrokes in the four text
''' fields.
''' </summary>
Public Class frmConexion
    Private Host As String
    Private Puerto As String
    Private Base As String
    Private User As String
    Private Psw As String
    Private objMySql As clsConexionABaseDeDatos
    Private obArchCon As ClsConfiguracionBDXML
    ''' <summary>
    ''' blnIntentarConexion is True after Accept and False after Cancel, and it stays at its default
    ''' False if the form closes any other way.
    ''' </summary>
    Public blnConexionExitosa, blnIntentarConexion As Boolean
    ''' <summary>
    ''' This flag is set by a KeyDown and read by the KeyPress of the same keystroke, so each key
    ''' press decides it again.
    ''' </summary>
    Private blnEsCaracterPermitido As Boolean

    ''' <summary>
    ''' This is Nothing until Accept runs, so a cancelled form returns Nothing.
    ''' </summary>
    Public ReadOnly Property NuevoArchivoConfg() As ClsConfiguracionBDXML
        Get
            Return obArchCon
        End Get
    End Property

    Sub New()
        InitializeComponent()
    End Sub

    Sub New(objsql As clsConexionABaseDeDatos)
        InitializeComponent()
        objMySql = objsql
    End Sub
    ''' <summary>
    ''' This returns the object passed to the constructor, or the one from the latest validation,
    ''' which replaces it.
    ''' </summary>
    Public Function getObjConexion() As clsConexionABaseDeDatos
        Return objMySql
    End Function

    Public Sub EstableceParametros()

        Host = txtHost.Text
        ' The numeric port becomes text, so 3306 becomes "3306".
        Puerto = numPuerto.Value.ToString
        Base = txtBD.Text
        User = txtUser.Text
        Psw = txtPsw.Text

    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Dim obAux As New ClsConfiguracionBDXML()

        ' This writes the values stored at the last validation, not the current textbox text, so
        ' edits made after validating are not saved.
        obAux.crearArchivoConfguracionXML(Host, Puerto, Base, User, Psw)
        obArchCon = obAux
        MessageBox.Show("Archivo de Configuración creado con Éxito", "Info - Sistema", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.blnIntentarConexion = True
        Me.Close()
    End Sub

    Private Sub frmConexion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtHost.Focus()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Me.blnIntentarConexion = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' KeyDown fires before KeyPress, so the flag is reset to True and then cleared whenever
    ''' CaracterEsComillaSencilla returns True.
    ''' </summary>
    Private Sub txtHost_KeyDown(sender As Object, e As KeyEventArgs) Handles txtHost.KeyDown
        blnEsCaracterPermitido = True
        If CaracterEsComillaSencilla(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub txtHost_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtHost.KeyPress
        If Not blnEsCaracterPermitido Then
            ' Setting Handled discards the character before it reaches the textbox.
            e.Handled = True
        End If
    End Sub

    Private Sub txtBD_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBD.KeyDown
        blnEsCaracterPermitido = True
        If CaracterEsComillaSencilla(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub
    Private Sub txtBD_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBD.KeyPress
        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtUser_KeyDown(sender As Object, e As KeyEventArgs) Handles txtUser.KeyDown
        blnEsCaracterPermitido = True
        If CaracterEsComillaSencilla(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub
    Private Sub txtUser_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtUser.KeyPress
        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtPsw_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPsw.KeyDown
        blnEsCaracterPermitido = True
        If CaracterEsComillaSencilla(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub
    Private Sub txtPsw_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPsw.KeyPress
        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If
    End Sub

    Private Sub btnValidarConexion_Click(sender As Object, e As EventArgs) Handles btnValidarConexion.Click
        EstableceParametros()
        objMySql = New clsConexionABaseDeDatos(Host, Puerto, Base, User, Psw)
        If objMySql.ConectarBD Then
            MessageBox.Show("Conexión exitosa", "Info - Sistema", MessageBoxButtons.OK, MessageBoxIcon.Information)
            btnAceptar.Enabled = True
        Else
            MessageBox.Show("No se pudo establecer conexión", "Info - Sistema", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' A failed test disables Accept again, so an earlier success cannot carry over to
            ' settings that do not work.
            btnAceptar.Enabled = False
        End If
    End Sub
End Class
