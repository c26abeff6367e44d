Imports Servicios.dataAccessHandler

''' <summary>
''' Finds the loan of the document whose number is typed in txtNuli and returns it (tipoOperacion
''' "D") or renews it (tipoOperacion "R"). titulo is the caption. Set both before showing the form.
''' </summary>
Public Class FormaDevolverPrestamo
    Public Property titulo As String
    Public Property tipoOperacion As String
    Private NULI As Double
    Private NUSO As Double

    Private Sub FormaDevolverPrestamo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = titulo
        btnDevolver.Visible = (tipoOperacion = "D")
        btnRenovar.Visible = (tipoOperacion = "R")
        ' The fine only matters when the document comes back.
        Label6.Visible = (tipoOperacion = "D")
        txtMulta.Visible = (tipoOperacion = "D")
    End Sub

    Private Sub txtNuli_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNuli.KeyDown
        If e.KeyCode = Keys.Enter Then
            cargarDatos(txtNuli.Text)
        End If
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        cargarDatos(txtNuli.Text)
    End Sub

    Private Sub cargarDatos(numero As String)
        limpiar()
        ' Val gives 0 for text that is not a number, and no document 0 is on loan.
        NULI = Val(numero)
        Dim dal As New DALALUMNOS
        Dim prestamo As datos.ALUMNOS = dal.prestado(NULI)
        If prestamo Is Nothing Then
            MessageBox.Show("El documento no está prestado", "Mensaje", MessageBoxButtons.OK)
            Exit Sub
        End If
        NUSO = prestamo.NUSO

        Dim dalLibros As New DALlIBROS
        Dim dalSocio As New DALSOCIOS
        Dim socio As datos.SOCIOS = dalSocio.Socio(NUSO)
        txtTitu.Text = dalLibros.listar_libro(NULI).TITU
        txtNomb.Text = socio.NOMB & ", " & socio.APEL
        txtFepe.Text = prestamo.FEPE
        txtFede.Text = prestamo.FEDE
        If tipoOperacion = "D" Then
            txtMulta.Text = dal.calcularMulta(NULI, NUSO)
        End If
    End Sub

    Private Sub limpiar()
        NUSO = 0
        txtTitu.Text = String.Empty
        txtNomb.Text = String.Empty
        txtFepe.Text = String.Empty
        txtFede.Text = String.Empty
        txtMulta.Text = String.Empty
    End Sub

    Private Sub btnDevolver_Click(sender As Object, e As EventArgs) Handles btnDevolver.Click
        Try
            If NUSO = 0 Then
                MessageBox.Show("Debe indicar un documento prestado", "Mensaje")
                Exit Sub
            End If
            Dim dal As New DALALUMNOS
            ' devolver moves the loan to the archive.
            dal.devolver(NULI, NUSO)
            limpiar()
            MessageBox.Show("Documento devuelto", "Mensaje", MessageBoxButtons.OK)

            ofrecerReserva(NULI)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub btnRenovar_Click(sender As Object, e As EventArgs) Handles btnRenovar.Click
        Try
            If NUSO = 0 Then
                MessageBox.Show("Debe indicar un documento prestado", "Mensaje")
                Exit Sub
            End If
            ' The renewed loan gets the loan days of the parameters again, counted from today.
            Dim fede As Date = DateAdd(DateInterval.Day, rutinasComunes.nroDiasPrestamo, Today)
            Dim dal As New DALALUMNOS
            dal.renovar(NULI, NUSO, fede)
            limpiar()
            MessageBox.Show("Préstamo renovado hasta el " & fede.ToShortDateString, "Mensaje", MessageBoxButtons.OK)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub
End Class
