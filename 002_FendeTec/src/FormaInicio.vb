''' <summary>
''' Shows the evaluation-period welcome screen, and closes it during loading when estaRegistrado
''' reports the product as registered. Its buttons let the user continue, open a license request
''' page through gbWinWeb, register, or buy. Continuing, or a successful registration, closes the
''' screen and then opens the connection setup dialog when existeConexion reports no connection.
''' </summary>
Public Class FormaInicio

    Private Sub FormaInicio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If estaRegistrado() Then
            Me.Close()
        End If

        ' The three paragraphs are built by appending to the text box, with blank lines between
        ' them.
        Me.RichTextBox1.Text = "Durante un tiempo, podrá evaluar todas las características de FendeTec. Pasado ese período de evaluación deberá registrarlo necesariamente para seguir trabajando con él."
        Me.RichTextBox1.Text = Me.RichTextBox1.Text & vbCrLf & vbCrLf & "Para registrarlo pulse en el botón Registrar ahora. Cuando el programa esté registrado esta pantalla no aparecerá más. Agradeceremos cuantas sugerencias desee hacer para mejorar el programa."
        Me.RichTextBox1.Text = Me.RichTextBox1.Text & vbCrLf & vbCrLf & "Recuerde que puede imprimir el manual completo que se encuentra en formato .PDF en la Carpeta C:\Archivos de Programa\FendeTec\GBWin o en la que tenga instalado el Programa. Necesitará el Acrobat Reader. Si no lo tiene en su ordenador puede instalarlo desde el CD de GBwinPack. Que lo disfrute."

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
        ' The connection check runs after Close. It uses the default FormaConfigurarConexion
        ' instance, while Button3_Click creates a new one.
        If Not existeConexion() Then
            FormaConfigurarConexion.ShowDialog()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        gbWinWeb("https://forms.example/licencia/solicitud")
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim f As New FormaRegistrarProducto
        ' Only an OK result counts as registered; any other result leaves this screen open.
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.Close()
            If Not existeConexion() Then
                Dim conectar As New FormaConfigurarConexion
                conectar.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim f As New FormaComprarProducto
        f.ShowDialog()
    End Sub
End Class
