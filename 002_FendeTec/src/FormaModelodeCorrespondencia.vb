' A Windows Forms editor for correspondence templates (MODELOS records). On load it fills the type
' combo with the template types. If numo is nonzero, it also loads that template into the text
' boxes, keeps it as anterior and fills the navigation BindingSource with the full list. Accept
' either saves the edited fields against anterior or, on a new-record screen, alternates between
' duplicating and saving. Previous and Next move the BindingSource and reload the chosen template
' by its number, while the type text box and the combo keep each other in step.
Imports datos
Imports Servicios

Public Class FormaModelodeCorrespondencia
    Public Property numo As Double = 0
    ''' <summary>
    ''' The template as last read by cargarDatos, passed to modificar together with the edited copy;
    ''' it stays Nothing until a lookup returns a record.
    ''' </summary>
    Dim anterior As MODELOS
    Private bsModelos As BindingSource
    Public Property tipo As Object
    Private Sub FormaModelodeCorrespondencia_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cargarCombo()
        bsModelos = New BindingSource
        ' A numo of 0 means no template to open, so only the combo is filled.
        If numo <> 0 Then
            cargarDatos(numo)
        End If
    End Sub
    Private Sub cargarDatos(numo As Double)
        Dim obj As New dataAccessHandler.DALMODELOS
        Dim w As MODELOS = obj.listar(numo)
        If w IsNot Nothing Then
            txtFech.Text = w.fech
            txtFIRM.Text = w.firm
            txtNUMO.Text = w.numo
            txtPAR1.Text = w.PAR1
            txtPAR2.Text = w.PAR2
            txtRESU.Text = w.resu
            txtTipo.Text = w.TIPO
            anterior = w
        End If
        ' Runs after every load, including from Previous/Next, so the list is re-read on each
        ' move.
        cargarBindingSource()
    End Sub
    Private Sub cargarBindingSource()
        Dim obj As New dataAccessHandler.DALMODELOS
        ' Stays empty while numo is 0 at load, so Previous/Next do nothing until a template has
        ' been loaded.
        ' The position is kept, so Previous/Next go on from the template shown.
        Dim posicion As Integer = bsModelos.Position
        bsModelos.DataSource = obj.listar
        bsModelos.Position = posicion
    End Sub

    Private Sub cargarCombo()
        Dim obj As New dataAccessHandler.DALTIPOMODELOS
        Dim w As New List(Of TIPOMODELOS)
        w = obj.listar
        cmbTipo.DataSource = w
        cmbTipo.ValueMember = "TIPO"
        cmbTipo.DisplayMember = "NOMB"
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        ' On a new-record screen the image index acts as a toggle: at 3 the click duplicates and
        ' sets 2; otherwise it sets 3 and saves. Starting at 3, clicks go duplicate, save,
        ' duplicate, and so on.
        If tipo = tipoPantalla.nuevoregistro Then
            If btnAceptar.ImageIndex = 3 Then
                btnAceptar.ImageIndex = 2
                duplicarModelo()
            Else
                btnAceptar.ImageIndex = 3

                modificarDatos()
            End If

        End If
        If tipo = tipoPantalla.modificacion Then
            modificarDatos()
        End If
    End Sub
    Private Sub modificarDatos()
        Dim current As New MODELOS
        With current
            .fech = txtFech.Text
            .firm = txtFIRM.Text
            ' After a duplicate this holds the number returned by duplicar, while anterior is
            ' still the template loaded earlier.
            .numo = txtNUMO.Text
            .PAR1 = txtPAR1.Text
            .PAR2 = txtPAR2.Text
            .resu = txtRESU.Text
            .TIPO = txtTipo.Text
        End With
        Dim obj As New dataAccessHandler.DALMODELOS
        obj.modificar(anterior, current)
    End Sub
    Private Sub duplicarModelo()
        ' numo is not set here; the number that duplicar returns is shown in txtNUMO instead.
        Dim nuevo As New MODELOS
        With nuevo
            .fech = txtFech.Text
            .firm = txtFIRM.Text
            .PAR1 = txtPAR1.Text
            .PAR2 = txtPAR2.Text
            .resu = txtRESU.Text
            .TIPO = txtTipo.Text
        End With
        Dim obj As New dataAccessHandler.DALMODELOS
        txtNUMO.Text = obj.duplicar(nuevo)
    End Sub
    Private Sub txtNUMO_GotFocus(sender As Object, e As EventArgs) Handles txtNUMO.GotFocus
        ' The number box disables itself the first time it gets focus, so it cannot be edited
        ' afterwards.
        txtNUMO.Enabled = False
    End Sub

    Private Sub txtTipo_TextChanged(sender As Object, e As EventArgs) Handles txtTipo.TextChanged
        Try

            ' An empty type leaves the combo as it is, and any lookup error is ignored without a
            ' message.
            If txtTipo.TextLength > 0 Then
                Dim obj As New dataAccessHandler.DALTIPOMODELOS
                Dim nom As String = obj.listarNomb(txtTipo.Text)
                cmbTipo.Text = nom
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnPrevio_Click(sender As Object, e As EventArgs) Handles btnPrevio.Click
        Try
            ' At the first item MovePrevious does not move, so the same template is simply
            ' reloaded; errors appear in a message box.
            If Me.bsModelos IsNot Nothing AndAlso Me.bsModelos.Count <> 0 Then
                Me.bsModelos.MovePrevious()
                Dim current As MODELOS = Me.bsModelos.Current
                cargarDatos(current.numo)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Mensaje", MessageBoxButtons.OK)

        End Try
    End Sub

    Private Sub btnProximo_Click(sender As Object, e As EventArgs) Handles btnProximo.Click
        Try
            If Me.bsModelos IsNot Nothing AndAlso Me.bsModelos.Count <> 0 Then
                ' At the last item MoveNext does not move, so the last template is reloaded.
                Me.bsModelos.MoveNext()
                Dim current As MODELOS = Me.bsModelos.Current
                cargarDatos(current.numo)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Mensaje", MessageBoxButtons.OK)

        End Try
    End Sub

    Private Sub cmbTipo_Validated(sender As Object, e As EventArgs) Handles cmbTipo.Validated
        Try
            ' An index of -1 means no item is selected, so text that matches no item leaves
            ' txtTipo unchanged. Setting txtTipo runs its TextChanged handler, which looks the
            ' name up again.
            If cmbTipo.SelectedIndex <> -1 Then
                txtTipo.Text = cmbTipo.SelectedValue
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnEliminar_Click(sender As Object, e As EventArgs) Handles btnEliminar.Click
        Try
            If MessageBox.Show("Está seguro de eliminar el modelo", "Mensaje", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                Dim obj As New dataAccessHandler.DALMODELOS
                ' Any failure skips the success message and the clearing.
                obj.eliminar(txtNUMO.Text)
                MessageBox.Show("Registro eliminado con exito", "Mensaje", MessageBoxButtons.OK)
                limpiar(Me.GroupBox1, bsModelos)
                ' Re-reading the list after the delete keeps the removed template out of
                ' Previous/Next.
                cargarBindingSource()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Mensaje", MessageBoxButtons.OK)

        End Try
    End Sub
End Class
