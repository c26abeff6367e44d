''' <summary>
''' Shows each button whose Tag names a menu option the current user holds permission for, then lays
''' the visible ones out in a single row. Permissions must be applied first, because the layout
''' picks buttons by their Visible state.
''' </summary>
Public Class PaneldeBotones

    Public Sub cargarBotones()
        cargarOpcionesDeMenu(rutinasComunes.nombreUsuario)
        reubicarBotones()
    End Sub

    Private Sub cargarOpcionesDeMenu(ByVal nombreUsuario As String)
        Dim menu As String = ""
        Try
            Dim dalUsuario As New Servicios.dataAccessHandler.DALUSUARIO
            For Each btn As Windows.Forms.Button In Me.Controls
                menu = btn.Tag
                ' A granted permission only makes a button visible; a refused one never hides it.
                If dalUsuario.tiene_permiso(nombreUsuario, btn.Tag) Then
                    btn.Visible = True
                End If
            Next
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Private Sub reubicarBotones()
        Dim msg As String = ""
        Dim punto As New Drawing.Point
        punto.X = 3
        punto.Y = 0
        Dim btnPosterior As Windows.Forms.Button = btnConsultarFicheros
        Dim separation As Integer = 6
        Dim listado As New List(Of Windows.Forms.Button)
        Try
            For Each btn As Windows.Forms.Button In Me.Controls
                If btn.Visible Then
                    If Len(btn.Tag) > 0 Then
                        ' This button is left out, so it keeps its own position.
                        If btn.Tag <> "Consultar Ficheros" Then
                            listado.Add(btn)
                        End If
                    End If
                End If
            Next
            For Each btn As Windows.Forms.Button In listado.OrderBy(Function(x) x.TabIndex)
                ' X grows before each placement, so with widths 80 then 100 the buttons land at X
                ' 89 and 195.
                punto.X = punto.X + separation + btn.Width
                btn.Location = punto
                btnPosterior = btn
            Next
        Catch
        End Try
    End Sub
End Class
