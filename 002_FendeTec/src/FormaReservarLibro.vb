Imports Servicios.dataAccessHandler

''' <summary>
''' Reserves document NULI, which is on loan, for member NUSO and the course picked in
''' CtrlSeleccionCurso1. Set both before showing the form.
''' </summary>
Public Class FormaReservarLibro
    ''' <summary>
    ''' The caller sets NULI and NUSO before showing the form, because Load reads them straight
    ''' away.
    ''' </summary>
    Public Property NULI As Double
    Public Property NUSO As Double
    Private fede As Date

    Private Sub FormaReservarLibro_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dalLibros As New DALlIBROS
        Dim dalSocio As New DALSOCIOS
        ' Load uses the member and the document fields without checking for Nothing, so both
        ' numbers must exist.
        Dim socio As datos.SOCIOS = dalSocio.Socio(NUSO)

        txtTitu.Text = dalLibros.listar_libro(NULI).TITU
        txtNuli.Text = NULI
        txtNomb.Text = socio.NOMB & ", " & socio.APEL
        txtNuso.Text = NUSO
        Dim dalCursos As New DALCURSOS
        CtrlSeleccionCurso1.DatosCurso = dalCursos.listaCURSOS
        CtrlSeleccionCurso1.cargarDatos()

        ' The reservation date is the moment the form loads, time of day included, though only the
        ' date is displayed.
        fede = Now
        txtFede.Text = fede.ToShortDateString
    End Sub

    Private Sub btnReservar_Click(sender As Object, e As EventArgs) Handles btnReservar.Click
        Try
            Dim dal As New DALRESERVAS
            ' A member can hold only one reservation for a given document; a second one is refused
            ' before insertar runs.
            If dal.existe(NULI, NUSO) Then
                MessageBox.Show("El socio ya tiene reservado este documento", "Mensaje", MessageBoxButtons.OK)
                Exit Sub
            End If
            ' DialogResult is set to OK only when insertar succeeds. When insertar returns False,
            ' the form stays open and shows no message.
            If dal.insertar(NULI, NUSO, CtrlSeleccionCurso1.curso, fede) Then
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        ' Cancel tells the caller that no reservation was made.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
