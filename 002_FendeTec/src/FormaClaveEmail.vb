''' <summary>
''' Dialog that shows the address held in email and asks for its password. Aceptar refuses an empty
''' value. Otherwise it sets DialogResult to OK, which closes the modal dialog once the handler
''' returns, and stores the text in Clave for the caller. Salir returns Cancel.
''' </summary>
Public Class FormaClaveEmail

    Dim _Clave As String
    Public Property Clave() As String
        Get
            Return _Clave
        End Get
        Set(ByVal value As String)
            _Clave = value
        End Set
    End Property

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub FormaClaveEmail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblEmail.Text = email
        ' The box is emptied on every load, so an earlier entry is never shown again.
        txtClaveEmail.Text = String.Empty
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        If txtClaveEmail.TextLength = 0 Then
            MessageBox.Show("Debe colocar un valor en el campo Clave", "Mensaje", MessageBoxButtons.OK)
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Clave = txtClaveEmail.Text

        End If

    End Sub
End Class
