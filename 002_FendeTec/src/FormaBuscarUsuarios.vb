''' <summary>
''' Finds a user by name and opens the chosen one in FormaNuevoUsuario.
''' </summary>
Public Class FormaBuscarUsuarios

    ''' <summary>
    ''' Passed on to FormaNuevoUsuario.tipodepantalla; 2 opens the user for editing.
    ''' </summary>
    Public Property tipodePantalla As Integer

    Private Sub txtUsuario_KeyDown(sender As Object, e As KeyEventArgs) Handles txtUsuario.KeyDown
        If e.KeyCode = Keys.Enter Then
            cargarDatos(txtUsuario.Text)
        End If
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        cargarDatos(txtUsuario.Text)
    End Sub

    Private Sub cargarDatos(ByVal filtro As String)
        Dim dal As New Servicios.dataAccessHandler.DALUSUARIO
        ' An empty box lists every user.
        If filtro.Length > 0 Then
            dgvUsuarios.DataSource = dal.listar_usuarios(filtro)
        Else
            dgvUsuarios.DataSource = dal.listar_usuarios()
        End If
    End Sub

    Private Sub dgvUsuarios_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvUsuarios.CellDoubleClick
        seleccionarUsuario()
    End Sub

    Private Sub seleccionarUsuario()
        Dim CURRENT As DataGridViewRow = dgvUsuarios.CurrentRow
        If CURRENT Is Nothing Then Exit Sub

        Dim forma As New FormaNuevoUsuario
        forma.titulo = "Modificar Usuario"
        forma.tipodepantalla = tipodePantalla
        forma.nombreUsuario = CStr(CURRENT.Cells("nombreUsuario").Value)
        forma.ShowDialog()
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub
End Class
