Imports System.ComponentModel

''' <summary>
''' Adds or edits one model of the brand the caller puts in txtMarcaID/txtMarca. An empty
''' txtModeloID means a new model; the caller fills txtModeloID, txtModelo and both years to edit.
''' </summary>
Public Class frmModelo
    Private objSql As New clsConexionABaseDeDatos
    Dim blnCerrarPantalla As Boolean
    Dim blnEsCaracterPermitido As Boolean

    Public Sub New()
        InitializeComponent()

        ' The year lists are filled here, before the caller sets cmbAnoInicial/cmbAnoFinal.Text,
        ' because a drop-down list only takes a text that is already one of its items.
        Dim tblAnos As New DataTable

        If objSql.ConectarBD() Then
            tblAnos = objSql.ObtenerDatos("Select Ano From Anos order by Ano")
            objSql.CerrarBD()
        End If

        For Each fila As DataRow In tblAnos.Rows
            cmbAnoInicial.Items.Add(Trim(fila("Ano").ToString))
            cmbAnoFinal.Items.Add(Trim(fila("Ano").ToString))
        Next
    End Sub

    Function DatosValidosDeModelo() As Boolean
        ' A name made only of spaces counts as empty.
        If Trim(txtModelo.Text) = "" Or Trim(cmbAnoInicial.Text) = "" Or Trim(cmbAnoFinal.Text) = "" Then
            MsgBox("Datos incompletos, revisar", MsgBoxStyle.Exclamation, "Aviso")
            Return False
        End If

        DatosValidosDeModelo = True
    End Function

    Private Sub GuardarCambios()
        Dim objModelo As clsModelo

        objModelo = LlenarBufferConValoresDeCamposDeModelo()

        If ExisteModelo(objModelo.MarcaID, objModelo.ModeloID) Then
            ActualizarModelo(objModelo)
            blnCerrarPantalla = True
        Else
            ' A new model gets its ID here, and the ID is copied back into the hidden txtModeloID.
            objModelo.ModeloID = SigIDDeModelo()
            AgregarModelo(objModelo)
            txtModeloID.Text = objModelo.ModeloID
            blnCerrarPantalla = True
        End If
    End Sub

    Private Function LlenarBufferConValoresDeCamposDeModelo() As clsModelo
        Dim objModelo As New clsModelo

        objModelo.MarcaID = Trim(txtMarcaID.Text)
        objModelo.ModeloID = Trim(txtModeloID.Text)
        objModelo.Modelo = Trim(txtModelo.Text)
        objModelo.AnoInicial = Trim(cmbAnoInicial.Text)
        objModelo.AnoFinal = Trim(cmbAnoFinal.Text)

        LlenarBufferConValoresDeCamposDeModelo = objModelo
    End Function

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If DatosValidosDeModelo() Then
            GuardarCambios()
            Me.Close()
        End If
    End Sub
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        blnCerrarPantalla = True
        Me.Close()
    End Sub

    Private Sub txtModelo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtModelo.KeyDown
        blnEsCaracterPermitido = True

        If CaracterEsComillaSencilla(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub
    Private Sub txtModelo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtModelo.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Cancels every close not started by the buttons, so the title-bar X and Alt+F4 leave the
    ''' dialog open. Set blnCerrarPantalla before calling Close.
    ''' </summary>
    Private Sub frmModelo_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        If blnCerrarPantalla = False Then
            e.Cancel = True
        End If
    End Sub
End Class
