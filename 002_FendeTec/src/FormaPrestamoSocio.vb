Imports Servicios.dataAccessHandler

''' <summary>
''' Lends document NULI to member NUSO for the course picked in CtrlSeleccionCurso1. Set both
''' before showing the form. The loan runs from today to the due date given by the loan days of
''' the library's parameters.
''' </summary>
Public Class FormaPrestamoSocio
    Public Property NULI As Double
    Public Property NUSO As Double
    Private fepe As Date
    Private fede As Date

    Private Sub FormaPrestamoSocio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dalLibros As New DALlIBROS
        Dim dalSocio As New DALSOCIOS
        Dim socio As datos.SOCIOS = dalSocio.Socio(NUSO)

        txtTitu.Text = dalLibros.listar_libro(NULI).TITU
        txtNuli.Text = NULI
        txtNomb.Text = socio.NOMB & ", " & socio.APEL
        txtNuso.Text = NUSO
        Dim dalCursos As New DALCURSOS
        CtrlSeleccionCurso1.DatosCurso = dalCursos.listaCURSOS
        CtrlSeleccionCurso1.cargarDatos()

        fepe = Today
        fede = DateAdd(DateInterval.Day, rutinasComunes.nroDiasPrestamo, Today)
        txtFepe.Text = fepe.ToShortDateString
        txtFede.Text = fede.ToShortDateString
    End Sub

    Private Sub btnPrestar_Click(sender As Object, e As EventArgs) Handles btnPrestar.Click
        Try
            ' A document already on loan, or one that is not lent, is refused with the same text
            ' the record card shows.
            Dim condicion As String = rutinasComunes.condicionLibro(NULI)
            If Len(condicion) > 0 Then
                MessageBox.Show(condicion, "Mensaje", MessageBoxButtons.OK)
                Exit Sub
            End If
            Dim dal As New DALALUMNOS
            If dal.insertar(NULI, NUSO, CtrlSeleccionCurso1.curso, fepe, fede) Then
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
