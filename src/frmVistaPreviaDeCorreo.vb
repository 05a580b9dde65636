' Previews an email template against rows of a data table. The caller stores the template body and
' subject, a type code and the table. Each time the grid's current row changes, the stored
' originals go through a substitution chosen by the type code and are shown in the two boxes. The
' originals are kept apart from what is displayed, so every substitution starts again from the
' untouched template rather than from the previous row's result. The four public sustituir methods
' do the same with fixed bracketed placeholders, each mapped by position to grid columns 0 to 11.
Imports System.Text

Public Class frmVistaPreviaDeCorreo
    ''' <summary>
    ''' Holds the rows bound to the grid; the substitutions read values through the grid's current
    ''' row, not from this table directly.
    ''' </summary>
    Dim TablaDatos As DataTable
    ''' <summary>
    ''' Untouched template body and subject, used as the source for every substitution, so the
    ''' displayed text can be overwritten freely.
    ''' </summary>
    Dim strTextoOriginal As String
    Dim strAsuntoOriginal As String
    ''' <summary>
    ''' Type code checked in ArmarCorreoConVariables: only "CL" after trimming selects the client
    ''' substitution, and any other value selects the order-and-client one.
    ''' </summary>
    Dim strTipoDato As String

    Public Sub setTipoDato(ByVal strPametro As String)
        strTipoDato = strPametro
    End Sub

    ''' <summary>
    ''' Binding can move the current row and so raise SelectionChanged, which builds a preview from
    ''' whatever template and type are stored at that moment; setting those first avoids a preview
    ''' built from empty originals.
    ''' </summary>
    Public Sub SetTablaDatos(ByVal strTipoSeguimiento As String)
        TablaDatos = LlenarTablaVistaPrevia(strTipoSeguimiento)
        dgvListaDeCampos.DataSource = TablaDatos
        ' A failed query returns a table with no columns, so the widths are set only when both exist.
        If dgvListaDeCampos.ColumnCount > 1 Then
            dgvListaDeCampos.Columns(0).Width = 100
            dgvListaDeCampos.Columns(1).Width = 350
        End If
    End Sub
    Public Sub SetTituloySecuencia(ByVal strSecuencia As String, ByVal strTitulo As String)
        lblSecuencia.Text = strSecuencia
        lblTituloCorreo.Text = strTitulo
    End Sub

    ''' <summary>
    ''' Keeps the template and subject as originals as well as showing them, so later row changes
    ''' can substitute from scratch.
    ''' </summary>
    Public Sub SetVistaPrevtxt(ByVal strtexto As String, ByVal strTextoAsunto As String)
        rtxtVistaPrevia.Text = strtexto
        strTextoOriginal = strtexto
        strAsuntoOriginal = strTextoAsunto
        txtAsuntoDeCorreo.Text = strTextoAsunto
    End Sub

    ''' <summary>
    ''' Only the first cell of the current row is passed to the substitution function. Body and
    ''' subject go through the same function, so both reflect the same row.
    ''' </summary>
    Private Sub ArmarCorreoConVariables()
        ' Trim turns an unset type into an empty string, which falls to the Else branch instead of
        ' failing.
        If Trim(strTipoDato) = "CL" Then
            rtxtVistaPrevia.Text = SustituirCamposDeClientes(strTextoOriginal, dgvListaDeCampos.CurrentRow.Cells(0).Value)
            txtAsuntoDeCorreo.Text = SustituirCamposDeClientes(strAsuntoOriginal, dgvListaDeCampos.CurrentRow.Cells(0).Value)
        Else
            rtxtVistaPrevia.Text = SustituirCamposDeOrdDeServYClientes(strTextoOriginal, dgvListaDeCampos.CurrentRow.Cells(0).Value)
            txtAsuntoDeCorreo.Text = SustituirCamposDeOrdDeServYClientes(strAsuntoOriginal, dgvListaDeCampos.CurrentRow.Cells(0).Value)

        End If


    End Sub

    ''' <summary>
    ''' Resets the body to the original template, then rewrites it line by line, replacing each
    ''' placeholder with the trimmed value of a fixed column of the current row. For example, a line
    ''' "Tel: [Telefono1]" with cell 10 holding " 555 " becomes "Tel: 555". It needs a current row
    ''' with at least twelve columns in this order.
    ''' </summary>
    Public Sub sustituirCamposClientes()

        rtxtVistaPrevia.Text = strTextoOriginal
        Dim stb As New StringBuilder
        Dim line As String

        ' Lines is read after the reset, so the split follows the original template's line breaks.
        For i As Integer = 0 To rtxtVistaPrevia.Lines.Count - 1
            line = rtxtVistaPrevia.Lines(i)

            ' Replace is exact and case-sensitive, so a placeholder spelled differently in the
            ' template is left as it is.
            line = line.Replace("[Nombre]", Trim(dgvListaDeCampos.CurrentRow.Cells(0).Value.ToString))
            line = line.Replace("[Email]", Trim(dgvListaDeCampos.CurrentRow.Cells(1).Value.ToString))
            line = line.Replace("[RegContribuyente]", Trim(dgvListaDeCampos.CurrentRow.Cells(2).Value.ToString))
            line = line.Replace("[Contacto]", Trim(dgvListaDeCampos.CurrentRow.Cells(3).Value.ToString))
            line = line.Replace("[Direccion1]", Trim(dgvListaDeCampos.CurrentRow.Cells(4).Value.ToString))
            line = line.Replace("[Direccion2]", Trim(dgvListaDeCampos.CurrentRow.Cells(5).Value.ToString))
            line = line.Replace("[Ciudad]", Trim(dgvListaDeCampos.CurrentRow.Cells(6).Value.ToString))
            line = line.Replace("[Estado]", Trim(dgvListaDeCampos.CurrentRow.Cells(7).Value.ToString))
            line = line.Replace("[CodigoPostal]", Trim(dgvListaDeCampos.CurrentRow.Cells(8).Value.ToString))
            line = line.Replace("[Pais]", Trim(dgvListaDeCampos.CurrentRow.Cells(9).Value.ToString))
            line = line.Replace("[Telefono1]", Trim(dgvListaDeCampos.CurrentRow.Cells(10).Value.ToString))
            line = line.Replace("[Telefono2]", Trim(dgvListaDeCampos.CurrentRow.Cells(11).Value.ToString))

            ' AppendLine adds a break after every line, including the last, so the result always
            ' ends with a line break.
            stb.AppendLine(line)
        Next

        rtxtVistaPrevia.Text = stb.ToString
    End Sub
    ''' <summary>
    ''' Same substitution as sustituirCamposClientes, applied to the subject and starting from the
    ''' stored original subject.
    ''' </summary>
    Public Sub sustituirCamposClientesAsunto()

        txtAsuntoDeCorreo.Text = strAsuntoOriginal
        Dim stb As New StringBuilder
        Dim line As String

        For i As Integer = 0 To txtAsuntoDeCorreo.Lines.Count - 1
            line = txtAsuntoDeCorreo.Lines(i)

            line = line.Replace("[Nombre]", Trim(dgvListaDeCampos.CurrentRow.Cells(0).Value.ToString))
            line = line.Replace("[Email]", Trim(dgvListaDeCampos.CurrentRow.Cells(1).Value.ToString))
            line = line.Replace("[RegContribuyente]", Trim(dgvListaDeCampos.CurrentRow.Cells(2).Value.ToString))
            line = line.Replace("[Contacto]", Trim(dgvListaDeCampos.CurrentRow.Cells(3).Value.ToString))
            line = line.Replace("[Direccion1]", Trim(dgvListaDeCampos.CurrentRow.Cells(4).Value.ToString))
            line = line.Replace("[Direccion2]", Trim(dgvListaDeCampos.CurrentRow.Cells(5).Value.ToString))
            line = line.Replace("[Ciudad]", Trim(dgvListaDeCampos.CurrentRow.Cells(6).Value.ToString))
            line = line.Replace("[Estado]", Trim(dgvListaDeCampos.CurrentRow.Cells(7).Value.ToString))
            line = line.Replace("[CodigoPostal]", Trim(dgvListaDeCampos.CurrentRow.Cells(8).Value.ToString))
            line = line.Replace("[Pais]", Trim(dgvListaDeCampos.CurrentRow.Cells(9).Value.ToString))
            line = line.Replace("[Telefono1]", Trim(dgvListaDeCampos.CurrentRow.Cells(10).Value.ToString))
            line = line.Replace("[Telefono2]", Trim(dgvListaDeCampos.CurrentRow.Cells(11).Value.ToString))

            stb.AppendLine(line)
        Next

        txtAsuntoDeCorreo.Text = stb.ToString
    End Sub
    ''' <summary>
    ''' Same line-by-line scheme as the client version but with the order placeholders, whose
    ''' positions differ: [Nombre] is cell 0, the addresses are cells 1 and 2, and the dates are
    ''' cells 3 to 5 and 8.
    ''' </summary>
    Public Sub sustituirCamposOrdenes()

        rtxtVistaPrevia.Text = strTextoOriginal
        Dim stb As New StringBuilder
        Dim line As String

        For i As Integer = 0 To rtxtVistaPrevia.Lines.Count - 1
            line = rtxtVistaPrevia.Lines(i)

            line = line.Replace("[Nombre]", Trim(dgvListaDeCampos.CurrentRow.Cells(0).Value.ToString))
            line = line.Replace("[Direccion1]", Trim(dgvListaDeCampos.CurrentRow.Cells(1).Value.ToString))
            line = line.Replace("[Direccion2]", Trim(dgvListaDeCampos.CurrentRow.Cells(2).Value.ToString))
            line = line.Replace("[FechaDeIngreso]", Trim(dgvListaDeCampos.CurrentRow.Cells(3).Value.ToString))
            line = line.Replace("[FechaDeCierre]", Trim(dgvListaDeCampos.CurrentRow.Cells(4).Value.ToString))
            line = line.Replace("[FechaDeEntrega]", Trim(dgvListaDeCampos.CurrentRow.Cells(5).Value.ToString))
            line = line.Replace("[DescripDeServicio]", Trim(dgvListaDeCampos.CurrentRow.Cells(6).Value.ToString))
            line = line.Replace("[SigServicioEn]", Trim(dgvListaDeCampos.CurrentRow.Cells(7).Value.ToString))
            line = line.Replace("[FechaProxServicio]", Trim(dgvListaDeCampos.CurrentRow.Cells(8).Value.ToString))
            line = line.Replace("[Placas]", Trim(dgvListaDeCampos.CurrentRow.Cells(9).Value.ToString))
            ' This placeholder is lowercase, so a template using [Color] would not match.
            line = line.Replace("[color]", Trim(dgvListaDeCampos.CurrentRow.Cells(10).Value.ToString))
            line = line.Replace("[Modelo]", Trim(dgvListaDeCampos.CurrentRow.Cells(11).Value.ToString))

            stb.AppendLine(line)
        Next

        rtxtVistaPrevia.Text = stb.ToString
    End Sub
    ''' <summary>
    ''' Subject counterpart of sustituirCamposOrdenes; as there, the result ends with a line break
    ''' added by AppendLine.
    ''' </summary>
    Public Sub sustituirCamposOrdenesAsunto()

        txtAsuntoDeCorreo.Text = strAsuntoOriginal
        Dim stb As New StringBuilder
        Dim line As String

        For i As Integer = 0 To txtAsuntoDeCorreo.Lines.Count - 1
            line = txtAsuntoDeCorreo.Lines(i)

            line = line.Replace("[Nombre]", Trim(dgvListaDeCampos.CurrentRow.Cells(0).Value.ToString))
            line = line.Replace("[Direccion1]", Trim(dgvListaDeCampos.CurrentRow.Cells(1).Value.ToString))
            line = line.Replace("[Direccion2]", Trim(dgvListaDeCampos.CurrentRow.Cells(2).Value.ToString))
            line = line.Replace("[FechaDeIngreso]", Trim(dgvListaDeCampos.CurrentRow.Cells(3).Value.ToString))
            line = line.Replace("[FechaDeCierre]", Trim(dgvListaDeCampos.CurrentRow.Cells(4).Value.ToString))
            line = line.Replace("[FechaDeEntrega]", Trim(dgvListaDeCampos.CurrentRow.Cells(5).Value.ToString))
            line = line.Replace("[DescripDeServicio]", Trim(dgvListaDeCampos.CurrentRow.Cells(6).Value.ToString))
            line = line.Replace("[SigServicioEn]", Trim(dgvListaDeCampos.CurrentRow.Cells(7).Value.ToString))
            line = line.Replace("[FechaProxServicio]", Trim(dgvListaDeCampos.CurrentRow.Cells(8).Value.ToString))
            line = line.Replace("[Placas]", Trim(dgvListaDeCampos.CurrentRow.Cells(9).Value.ToString))
            line = line.Replace("[color]", Trim(dgvListaDeCampos.CurrentRow.Cells(10).Value.ToString))
            line = line.Replace("[Modelo]", Trim(dgvListaDeCampos.CurrentRow.Cells(11).Value.ToString))

            stb.AppendLine(line)
        Next

        txtAsuntoDeCorreo.Text = stb.ToString
    End Sub
    Private Sub dgvListaDeCampos_SelectionChanged(sender As Object, e As EventArgs) Handles dgvListaDeCampos.SelectionChanged

        ' The event can fire with no current row, for example while the grid is empty or being
        ' rebound, and the substitution needs that row's cells.
        If dgvListaDeCampos.CurrentRow Is Nothing Then Exit Sub
        ArmarCorreoConVariables()

    End Sub

    Private Sub txtAsuntoDeCorreo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAsuntoDeCorreo.KeyPress
        ' Marking every typed character as handled keeps the subject box from taking typed input.
        e.Handled = True
    End Sub

    Private Sub rtxtVistaPrevia_KeyPress(sender As Object, e As KeyPressEventArgs) Handles rtxtVistaPrevia.KeyPress
        ' Same treatment for the body, so the preview only changes through substitution.
        e.Handled = True
    End Sub
End Class
