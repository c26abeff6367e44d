''' <summary>
''' The licence request. Nothing is sold or registered here: the button opens the same request
''' page as FormaInicio's "Licencia en Linea".
''' </summary>
Public Class FormaComprarProducto

    Private Sub btnLicenciaEnLinea_Click(sender As Object, e As EventArgs) Handles btnLicenciaEnLinea.Click
        gbWinWeb("https://forms.example/licencia/solicitud")
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub
End Class
