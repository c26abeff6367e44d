''' <summary>
''' Displays details for one record keyed by NULI: Load looks up the alumno row, then the socio row
''' through its NUSO, and fills the text boxes, so NULI must be set before the form is shown.
''' </summary>
Public Class FormaComprobar
    Private _NULI As Double
    'variables
    Public Property NULI() As Double
        Get
            Return _NULI
        End Get
        Set(ByVal value As Double)
            _NULI = value
        End Set
    End Property


    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
        Exit Sub
    End Sub

    Private Sub FormaComprobar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Socio Alumno
        Dim objAlumno As datos.VALUMNOS
        Dim dalAlumno As New Servicios.dataAccessHandler.DALVALUMNOS
        objAlumno = dalAlumno.listar(NULI)
        txtNuso.Text = objAlumno.NUSO

        Dim dalSocio As New Servicios.dataAccessHandler.DALSOCIOS
        Dim ObjetoSocio As datos.SOCIOS
        ' Keyed by the text just written to txtNuso, so that assignment must come first.
        ObjetoSocio = dalSocio.Socio(txtNuso.Text)
        txtNomb.Text = ObjetoSocio.NOMB & ", " & ObjetoSocio.APEL

        txtFede.Text = objAlumno.FEDE
        txtFepe.Text = objAlumno.FEPE
        txtCurs.Text = objAlumno.CURS
    End Sub
End Class
