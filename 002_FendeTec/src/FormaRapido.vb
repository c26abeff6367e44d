Imports Servicios.dataAccessHandler

''' <summary>
''' Quick loans and returns. Each document number typed in txtNuli is returned when it is on loan,
''' and otherwise lent to the member chosen in txtNuso, for the course picked in
''' CtrlSeleccionCurso1. lstOperaciones lists what was done.
''' </summary>
Public Class FormaRapido
    ''' <summary>
    ''' A value of 0 means no valid member is chosen, and procesar then refuses to lend.
    ''' </summary>
    Private NUSO As Double

    Private Sub FormaRapido_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dalCursos As New DALCURSOS
        CtrlSeleccionCurso1.DatosCurso = dalCursos.listaCURSOS
        CtrlSeleccionCurso1.cargarDatos()
    End Sub

    Private Sub txtNuso_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNuso.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim dal As New DALSOCIOS
            ' Val reads only the leading digits, so "12abc" looks up member 12 and "abc" looks up
            ' 0.
            Dim socio As datos.SOCIOS = dal.Socio(Val(txtNuso.Text))
            ' The member is cleared before the lookup, so a failed search does not leave the
            ' previous member active.
            NUSO = 0
            lblSocio.Text = String.Empty
            If socio Is Nothing Then
                MessageBox.Show("No existe ese socio", "Mensaje", MessageBoxButtons.OK)
                Exit Sub
            End If
            NUSO = socio.NUSO
            lblSocio.Text = socio.NOMB & ", " & socio.APEL
            txtNuli.Focus()
        End If
    End Sub

    Private Sub txtNuli_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNuli.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The box is emptied after every attempt, whether it succeeded or not, ready for the
            ' next number.
            procesar(Val(txtNuli.Text))
            txtNuli.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' A document that is on loan is always returned, whoever holds it and even when no member is
    ''' chosen. Only documents that are not on loan go on to the lending checks.
    ''' </summary>
    Private Sub procesar(NULI As Double)
        Try
            Dim dalLibros As New DALlIBROS
            Dim libro As datos.LIBROS = dalLibros.listar_libro(NULI)
            If libro Is Nothing Then
                MessageBox.Show("No existe ese documento", "Mensaje", MessageBoxButtons.OK)
                Exit Sub
            End If

            Dim dal As New DALALUMNOS
            ' prestadoA gives 0 when nobody holds the document.
            Dim socioPrestamo As Double = dal.prestadoA(NULI)
            If socioPrestamo > 0 Then
                ' The fine is worked out before devolver is called, from the loan as it was still
                ' recorded.
                Dim multa As String = dal.calcularMulta(NULI, socioPrestamo)
                dal.devolver(NULI, socioPrestamo)
                lstOperaciones.Items.Add("Devuelto " & NULI & " " & libro.TITU & ". Multa: " & multa)
                ofrecerReserva(NULI)
                Exit Sub
            End If

            ' A member is only required on the lending path. Returns above do not need one.
            If NUSO = 0 Then
                MessageBox.Show("Debe seleccionar un socio", "Mensaje", MessageBoxButtons.OK)
                Exit Sub
            End If
            ' Any text from condicionLibro blocks the loan, in the same way FormaPrestamoSocio
            ' blocks it.
            Dim condicion As String = rutinasComunes.condicionLibro(NULI)
            If Len(condicion) > 0 Then
                MessageBox.Show(condicion, "Mensaje", MessageBoxButtons.OK)
                Exit Sub
            End If
            ' The member's warnings are shown as the record card shows them; only No stops the loan.
            Dim condicionsocio As String = rutinasComunes.condicionSocio(NUSO)
            If Len(condicionsocio) > 0 Then
                Dim formulariocondicion As New FormaCondicionSocio
                formulariocondicion.CondicionSocio = condicionsocio
                formulariocondicion.NUSO = NUSO
                ' Any answer other than No from the warning dialog lets the loan go ahead.
                If formulariocondicion.ShowDialog() = DialogResult.No Then
                    Exit Sub
                End If
            End If
            ' The due date is counted from today; for example, with nroDiasPrestamo at 7, a loan
            ' made on the 10th is due on the 17th.
            Dim fede As Date = DateAdd(DateInterval.Day, rutinasComunes.nroDiasPrestamo, Today)
            dal.insertar(NULI, NUSO, CtrlSeleccionCurso1.curso, Today, fede)
            lstOperaciones.Items.Add("Prestado " & NULI & " " & libro.TITU & ". Devolver el " & fede.ToShortDateString)
        Catch ex As Exception
            ' If any step throws, the message is shown and nothing is added to lstOperaciones for
            ' this document.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub
End Class
