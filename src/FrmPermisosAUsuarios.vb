Option Explicit On

Imports MySql.Data.MySqlClient

Public Class frmPermisosAUsuarios

  Private objConnection As MySqlConnection
  Private strStringDeconeccion As String
  Private strConsultaDeSeleccion As String
  Private objDataView As New DataView
  Private strUltUsuarioEncontrado As String
  Private blnHayCambiosPedientesDeGrabar As Boolean
  Private objSql As New clsConexionABaseDeDatos
  Private blnpermiso As Boolean = True

  Dim blnEsCaracterPermitido As Boolean

  ''' <summary>
  ''' The form is still built without the "103" right; the result is read through blnTienePermiso.
  ''' </summary>
  Public Sub New()
    InitializeComponent()

    ' Revisa si el usuario tiene privilegios
    ' para usar esta opcion
    If Not UsuarioTieneAccesoA(strUsuarioDeSesion, "103") Then
      blnpermiso = False
    End If

  End Sub

  Public Function blnTienePermiso() As Boolean
    Return blnpermiso
  End Function

  Private Sub LlenarGridDePermisos()
    Dim strSQLSql As String
    Dim tblDatosDeFamilias As New Data.DataTable

    ' Limpia el grid
    dgvPermisos.Rows.Clear()

    ' Left join so every element in BaseParaPermisos is listed; Seleccionado is 'True' only where
    ' a PermisosAUsuarios row exists for this user. With an empty user ID no row matches, so every
    ' element loads as 'False'.
    strSQLSql = "Select Case When P.UsuarioID <> '' Then 'True' Else 'False' End as 'Seleccionado', " & _
            "B.Modulo, B.TipoDeElemento, B.ElementoID, B.Nombre " & _
            " from BaseParaPermisos	B " & _
            "      Left Outer Join PermisosAUsuarios P " & _
            "on B.ElementoID = P.ElementoID  And P.UsuarioID = '" & MySqlHelper.EscapeString(Trim(txtUsuarioID.Text)) & "' " & _
            "ORder by B.ElementoId"

    ' The grid was already cleared, so if the connection fails it stays empty.
    If objSql.ConectarBD Then

      tblDatosDeFamilias = objSql.ObtenerDatos(strSQLSql)
      objSql.CerrarBD()

      ' Llena los datos en el grid
      Dim strNombre, Modulo, Tipo, ElementoID, Seleccionado As String
      For Each rw As DataRow In tblDatosDeFamilias.Rows
        Seleccionado = rw("Seleccionado")
        Modulo = rw("Modulo")
        Tipo = rw("TipoDeElemento")
        ElementoID = rw("ElementoID")
        strNombre = rw("Nombre")
        ' Values go in column order: tick, Modulo, Tipo, Codigo (hidden, holds ElementoID),
        ' Nombre.
        dgvPermisos.Rows.Add(CBool(Seleccionado), Modulo, Tipo, ElementoID, strNombre)
        blnHayCambiosPedientesDeGrabar = True
      Next

    End If

  End Sub

  Private Sub LimpiarPantalla()
    txtNombreDeUsario.Text = ""
  End Sub

  Private Sub GuardarCambios()
    ' Graba el cambio en permisos; sin conexión no se graba nada y los cambios siguen pendientes
    If Not GrabarPermisosDeUsuario() Then Exit Sub

    MsgBox("Los datos han sido guardados", vbInformation, "Mensaje")
    blnHayCambiosPedientesDeGrabar = False

  End Sub

  Private Function GrabarPermisosDeUsuario() As Boolean

    ' Declaracioón de variables
    Dim strSQL As String = ""

    If objSql.ConectarBD Then

      'Borra los permisos grabados para el usuaruio
      objSql.AgregarModifElimDatos("Delete From PermisosAUsuarios where UsuarioID = '" & MySqlHelper.EscapeString(Trim(txtUsuarioID.Text)) & "'")

      For i = 0 To dgvPermisos.RowCount - 1

        If i <= dgvPermisos.RowCount - 1 Then

          ' Recorre cada uno de los renglones del grid
          With dgvPermisos.Rows(i)

            ' Si encuentra un elemento seleccionado
            ' Lo ingresa a la BD
            If dgvPermisos.Rows(i).Cells(0).Value = True Then

              ' Modulo, Nombre and TipoDeElemento are copied from the grid row along with the
              ' codes.
              strSQL = "Insert Into PermisosAUsuarios" & _
                       " (UsuarioID, ElementoID, Modulo, Nombre, TipoDeElemento) " & _
                       " Values ('" & MySqlHelper.EscapeString(Trim(txtUsuarioID.Text)) & "','" & MySqlHelper.EscapeString(Trim(.Cells("Codigo").Value)) & "','" & _
                                      MySqlHelper.EscapeString(Trim(.Cells("Modulo").Value)) & "','" & MySqlHelper.EscapeString(Trim(.Cells("Nombre").Value)) & "','" & _
                                      MySqlHelper.EscapeString(Trim(.Cells("Tipo").Value)) & "')"

              ' Inserta en la BD
              objSql.AgregarModifElimDatos(strSQL)
            End If

            'Libera el objeto .-
          End With

        End If

      Next i

      objSql.CerrarBD()
      Return True
    End If
    Return False

  End Function

  Private Sub SeleccionarTodos()
    Dim i As Integer

    ' Recorre cada elemento del grid
    ' para seleccionarlo
    For i = 0 To dgvPermisos.RowCount - 1
      ' A Boolean, as the grid fill loads and dgvPermisos_CellClick tests.
      dgvPermisos.Rows(i).Cells(0).Value = True
    Next i

  End Sub

  Private Sub DeseleccionarTodos()
    Dim i As Integer

    ' Recorre cada elemento del grid
    ' para deseleccionarlo
    For i = 0 To dgvPermisos.RowCount - 1
      dgvPermisos.Rows(i).Cells(0).Value = False
    Next i

  End Sub


  Private Sub frmPermisosAUsuarios_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    LlenarGridDePermisos()
  End Sub

  Private Sub cmdSeleccionarTodo_Click(sender As Object, e As EventArgs) Handles cmdSeleccionarTodo.Click

    ' Selecciona todos los elementos
    SeleccionarTodos()

  End Sub

  Private Sub cmdDeseleccionarTodo_Click(sender As Object, e As EventArgs) Handles cmdDeseleccionarTodo.Click

    ' Deselecciona todos los elementos
    DeseleccionarTodos()

  End Sub

  Private Sub txtUsuarioID_Validated(sender As Object, e As EventArgs) Handles txtUsuarioID.Validated

    ' An empty ID reloads the grid with every element unticked.
    If Trim(txtUsuarioID.Text) = "" Then
      ' Regresá al estado inicial
      LimpiarPantalla()
      LlenarGridDePermisos()
      Exit Sub
    End If

    If Not ExisteUsuario(txtUsuarioID.Text) Then
      MsgBox("Usuario no existe", vbExclamation, "Aviso")
      ' Blanks the text, then puts back the last valid user, so the grid below reloads that user's
      ' rights.
      txtUsuarioID.Text = ""
      txtUsuarioID.Focus()
      txtUsuarioID.Text = strUltUsuarioEncontrado
    Else
      txtNombreDeUsario.Text = NombreDeUsuario(txtUsuarioID.Text)
      strUltUsuarioEncontrado = txtUsuarioID.Text
      blnHayCambiosPedientesDeGrabar = False
    End If

    LlenarGridDePermisos()

  End Sub

  Private Sub txtUsuarioID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtUsuarioID.KeyDown

    If e.KeyCode = Keys.F3 Then cmdPVUsuarioID_Click(sender, e)

    ' KeyPress runs after KeyDown for the same key and reads this flag to drop the character. Only
    ' letters, digits and backspace pass.
    blnEsCaracterPermitido = True

    ' Solo digitos
    If Not CaracterEsNumero(sender, e) And _
    Not CaracterEsLetra(sender, e) And _
      Not CaracterEsBackSpace(sender, e) Then
      blnEsCaracterPermitido = False
    End If

  End Sub


  Private Sub cmdPVUsuarioID_Click(ByVal sender As System.Object, _
  ByVal e As System.EventArgs) _
  Handles cmdPVUsuarioID.Click

    ' Despliega la ayuda visual y llena el usuarioID
    ' con el valor que se ha seleccionado, despues
    ' invoca al evento validated del campo

    Dim loAyudaVisual As New frmListaDePV

    ' Define la consulta a ejecutar
    loAyudaVisual.ConsultaDeSeleccion = " Select UsuarioID, " & _
                                        " Nombre" & _
                                        "    from Usuarios P " & _
                                        "  Where UsuarioID <> 'ADMIN'" & _
                                        "   ORder by UsuarioID "

    ' nombre de consulta
    loAyudaVisual.NombreDeConsulta = "Usuarios"
    ' ADMIN is left out of the list, so it can't be picked here.
    loAyudaVisual.ShowDialog()

    ' Regresa parametro
    txtUsuarioID.Text = loAyudaVisual.ValorDeRetorno

    ' Invoca el evento validated del campo ID
    txtUsuarioID_Validated(sender, e)

  End Sub

  ''' <summary>
  ''' Grid rows stay; only their ticks are cleared.
  ''' </summary>
  Private Sub cmdLimpiar_Click(sender As Object, e As EventArgs) Handles cmdLimpiar.Click

    txtUsuarioID.Text = ""
    txtNombreDeUsario.Text = ""
    DeseleccionarTodos()


  End Sub

  ''' <summary>
  ''' The grid is EditProgrammatically, so ticks change only here. RowIndex &gt;= 0 skips header
  ''' clicks, which sort the column.
  ''' </summary>
  Private Sub dgvPermisos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvPermisos.CellClick
    ' Si hay un click en la columna 0
    ' Entonces modifico el valor de la casilla
    If e.ColumnIndex = 0 AndAlso e.RowIndex >= 0 Then
      If dgvPermisos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = True Then
        dgvPermisos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = False
      Else
        dgvPermisos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = True
      End If
    End If
    ' Activa el indicador de cmbio  pendiente de gabar
    blnHayCambiosPedientesDeGrabar = True
  End Sub

  Private Sub cmdGuardar_Click(sender As Object, e As EventArgs) Handles cmdGuardar.Click

    If Trim(txtUsuarioID.Text) = "" Then
      MsgBox("Datos incompletos, revisar", vbExclamation, "Aviso")
      Exit Sub
    End If

    ' Guarda los cambios
    GuardarCambios()
  End Sub

  ''' <summary>
  ''' Reloads the saved rights from the database, dropping unsaved ticks.
  ''' </summary>
  Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
    ' Cancela los cambios efectuados
    ' al usuario actual
    txtUsuarioID_Validated(sender, e)
    txtUsuarioID.Focus()
  End Sub

  Private Sub frmPermisosAUsuarios_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

    ' Primero Verifica si hay cambios 
    ' pendientes de grabar
    If blnHayCambiosPedientesDeGrabar Then
      Dim intRes As Integer

      intRes = MsgBox("¿Desea guardar los cambios pendientes?", vbQuestion + vbYesNo, "Mensaje")
      If intRes = vbYes Then

        If Trim(txtUsuarioID.Text) = "" Then
          MsgBox("Datos incompletos, revisar", vbExclamation, "Aviso")
          Exit Sub
        End If

        GuardarCambios()
      End If

    End If

  End Sub

  Private Sub txtUsuarioID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtUsuarioID.KeyPress
    ' Valida si el caracter capturado es permitido
    If Not blnEsCaracterPermitido Then
      e.Handled = True
    End If
  End Sub
End Class
