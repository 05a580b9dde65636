' A dialog for entering a location ID and name, and for reading them back afterwards. The caller
' assigns dgvLocalizaciones and may prefill the boxes through SetDatos. After the form closes, the
' caller checks GetResultado and then reads GetID and GetNom. When an ID is typed that matches a
' row in the grid, that row's name is filled in. Key filtering pairs each KeyDown handler with a
' KeyPress handler through one shared flag.
Imports MySql.Data.MySqlClient

Public Class frmAgregaLoc
    Private objSql As New clsConexionABaseDeDatos
    Public dgvLocalizaciones As DataGridView
    Public strAlmacen As String
    Private LocID As String, NomLoc As String
    Private blnResultado As Boolean = False
    ''' <summary>
    ''' Set by each KeyDown handler and read by the KeyPress that follows it, which drops the
    ''' character when the flag is False.
    ''' </summary>
    Private blnEsCaracterPermitido As Boolean

    Public Sub SetDatos(ByVal ID As String, ByVal nom As String)
        LocID = ID
        NomLoc = nom
        Me.txtLocID.Text = LocID
        Me.txtNombre.Text = NomLoc
    End Sub

    Public Function GetID() As String
        Return LocID
    End Function

    Public Function GetNom() As String
        Return NomLoc
    End Function

    Public Function GetResultado() As Boolean
        Return blnResultado
    End Function

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If Trim(Me.txtLocID.Text) = "" Or Trim(Me.txtNombre.Text) = "" Then
            MessageBox.Show("Datos Incompletos.. Revisar", "Advertencia", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.txtLocID.Focus()
            Exit Sub
        End If
        ' Stores the text as typed, untrimmed, so leading or trailing spaces reach GetID and
        ' GetNom.
        SetDatos(Me.txtLocID.Text, Me.txtNombre.Text)
        ' Set before closing so the caller reads True once the form is gone.
        blnResultado = True
        Me.Close()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        blnResultado = False
        Me.Dispose()
    End Sub

    Private Sub txtLocID_Validated(sender As Object, e As EventArgs) Handles txtLocID.Validated
        Dim bln As Boolean = False, intFila As Integer, i As Integer
        ' dgvLocalizaciones must be assigned before the ID box loses focus. The loop does not stop
        ' at a match, so if the same ID is in two rows, the later row's name wins.
        If Me.dgvLocalizaciones.RowCount <> 0 Then
            For i = 0 To Me.dgvLocalizaciones.RowCount - 1
                If Me.dgvLocalizaciones.Rows(i).Cells(0).Value.ToString = Me.txtLocID.Text Then
                    bln = True
                    intFila = i
                End If
            Next
            If bln Then
                Me.txtNombre.Text = Me.dgvLocalizaciones.Rows(intFila).Cells(1).Value
            End If
        End If
    End Sub

    Private Sub txtLocID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtLocID.KeyDown
        Me.blnEsCaracterPermitido = True
        ' KeyDown runs before KeyPress for the same key, so the flag set here decides whether that
        ' character is suppressed.
        If Not CaracterEsNumero(sender, e) And Not CaracterEsLetra(sender, e) And Not CaracterEsBackSpace(sender, e) Then
            Me.blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub txtLocID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtLocID.KeyPress
        If Me.blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtNombre_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNombre.KeyDown
        Me.blnEsCaracterPermitido = True
        If CaracterEsComillaSencilla(sender, e) Then
            Me.blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub txtNombre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNombre.KeyPress
        If Me.blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub
End Class
