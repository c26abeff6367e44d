' Shows one book's details and its reservation list, and lets the user lend the book to a
' reserving member or delete a reservation. The caller sets NULI before the form loads. On load,
' cargarDatos fills the rich text header and then the grid. Clicking a grid row stores that
' member's NUSO. Button1 and btnBuscar then act on the NULI and NUSO pair.
Imports datos
Public Class FormaAsignacionReserva
    ''' <summary>
    ''' Book key used for the detail lookup, the grid filter and reservation deletion, so it must be
    ''' set before Load fires.
    ''' </summary>
    Public Property NULI As Double
    ''' <summary>
    ''' Member key, assigned only by grid clicks; it stays 0 until a row is clicked.
    ''' </summary>
    Dim NUSO As Double

    Private Sub cargarDatos()
        Dim Valor As VLibros

        Dim fuenteNegrita As New System.Drawing.Font("Times New Roman", 11, FontStyle.Bold)
        Dim fuenteNormal As New System.Drawing.Font("Times New Roman", 10, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Dim DAFvlibros As New Servicios.dataAccessHandler.DALVlIBROS()

        Valor = DAFvlibros.listar(NULI)
        ' Bold is set on the whole box before the title goes in, so the first line is bold; later
        ' segments are restyled through selection.
        RichTextBox1.Font = fuenteNegrita
        RichTextBox1.Text = Valor.TITU + vbCrLf
        Me.concatenarRichText(RichTextBox1, Valor.TIT1, fuenteNormal, vbCrLf)
        Me.concatenarRichText(RichTextBox1, Valor.AUTO, fuenteNegrita, vbCrLf)
        ' Passing Nothing as the separator leaves no line break after the registration number.
        Me.concatenarRichText(RichTextBox1, "Número de Registro:" + NULI.ToString(), fuenteNegrita, Nothing)
        cargarDatosGrid(NULI)

    End Sub
    Private Sub cargarDatosGrid(ByVal numeroLibro As Double)

        Dim datos As New Servicios.dataAccessHandler.DALVlibrosReservados()
        Me.DataGridView1.DataSource = datos.listar(numeroLibro)
        ' Columns are hidden by name, so the returned data must expose NULI, NUSO, AUTO and TITU,
        ' or Columns.Item fails.
        DataGridView1.Columns.Item("NULI").Visible = False
        DataGridView1.Columns.Item("NUSO").Visible = False
        DataGridView1.Columns.Item("AUTO").Visible = False
        DataGridView1.Columns.Item("TITU").Visible = False
    End Sub
    Private Sub concatenarRichText(ByVal rich As RichTextBox, ByVal textoNuevo As String, ByVal fuente As System.Drawing.Font, ByVal caracterSeparador As String)
        Dim Inicio As Integer
        Dim Longitud As Integer
        Dim texto As String = ""

        If caracterSeparador IsNot Nothing Then
            texto = textoNuevo + caracterSeparador
        Else
            texto = textoNuevo
        End If

        ' The start is measured before appending, so the selection covers exactly the new text: a
        ' length of 20 plus the five-character "Ana" & vbCrLf selects positions 20 to 24.
        Inicio = Len(rich.Text)
        Longitud = Len(texto)

        RichTextBox1.AppendText(texto)
        RichTextBox1.Select(Inicio, Longitud)
        RichTextBox1.SelectionFont = fuente
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    Private Sub FormaAsignacionReserva_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cargarDatos()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            If NUSO = 0 Or NUSO = Nothing Then
                MessageBox.Show("Debe seleccionar un socio", "Mensaje")
                Exit Sub
            End If

            ' A non-empty message reports a condition on the member; the loan continues only if
            ' the user answers Yes.
            Dim mensajeCondiciones As String = rutinasComunes.condicionSocio(NUSO)
            If Len(mensajeCondiciones) > 0 Then
                If MessageBox.Show(mensajeCondiciones, "Mensaje", MessageBoxButtons.YesNo) = DialogResult.No Then
                    Exit Sub
                End If
            End If

            ' The reservation is removed and the form closed only when prestarDocumento returns
            ' True.
            If (rutinasComunes.prestarDocumento(Me.NULI, Me.NUSO, "") = True) Then
                Dim reserva As New Servicios.dataAccessHandler.DALRESERVAS()
                reserva.eliminar(Me.NULI, Me.NUSO)
                Me.Close()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        Finally

        End Try
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        Dim NewCurrentRow As DataGridViewRow = DataGridView1.CurrentRow
        If NewCurrentRow IsNot Nothing Then
            NUSO = NewCurrentRow.Cells("NUSO").Value
        End If

    End Sub

    Private Sub DataGridView1_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentDoubleClick
        Dim NewCurrentRow As DataGridViewRow = DataGridView1.CurrentRow
        If NewCurrentRow IsNot Nothing Then
            NUSO = NewCurrentRow.Cells("NUSO").Value
        End If
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        ' Reloading after deletion drops the deleted row from the grid.
        If MessageBox.Show("Está seguro de eliminar reserva", "Mensaje", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.Yes Then
            Dim reserva As New Servicios.dataAccessHandler.DALRESERVAS()
            reserva.eliminar(Me.NULI, Me.NUSO)
            cargarDatosGrid(Me.NULI)
        End If
    End Sub
End Class
