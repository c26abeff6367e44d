Imports Servicios.dataAccessHandler
Imports datos

''' <summary>
''' Prints catalogue cards through AUTORI.rpt for the documents that listar_ficha returns, in the
''' order picked with the four radio buttons.
''' </summary>
Public Class FormaImprimirFichas
    ' Orden de DALlIBROS.listar_ficha: 1 autor, 12 autor y título, 13 CDU y título, 14 autor y segundo autor.
    Dim ordenamiento As Integer = 1
    ' The texts of the card report's formula fields, also used by FormaLibros' Imprimir.
    Friend Shared ReadOnly formulasFicha As New Dictionary(Of String, String) From {{"xautor", """Autor/Director/Artista/Compositor"""}, {"cabecera", """Ficha de Libro """}}

    Private Sub FormaImprimirFichas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The button's text holds the printer name, and reporteFichas passes that text as the
        ' printer when printing.
        btnImprimir.Text = impresoraPorDefecto
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        ' Aceptar prints to the named printer and closes. Ver passes Nothing as the printer and
        ' keeps the form open.
        reporteFichas(True)
        Me.Close()
    End Sub

    Private Sub btnVer_Click(sender As Object, e As EventArgs) Handles btnVer.Click
        reporteFichas(False)
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    Private Sub reporteFichas(porPrinter As Boolean)
        Try
            Dim DALLibros As New DALlIBROS
            Dim listaMarcados As List(Of VLibros) = DALLibros.listar_ficha(ordenamiento).ToList()
            ' ordenamiento is read at call time, so the last radio button clicked decides the
            ' order. Until one is clicked, it stays 1.
            reporteDeLibros(directorioReportes & "AUTORI.rpt", listaMarcados, formulasFicha, If(porPrinter, btnImprimir.Text, Nothing))
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        Dim impresora As String = seleccionarImpresoraporDefecto()
        ' An empty answer from the printer choice keeps the name already on the button.
        If impresora.Length > 0 Then
            btnImprimir.Text = impresora
        End If
    End Sub

    ''' <summary>
    ''' Each radio button sets one order code from the list above. RadioButton1 restores the
    ''' starting value of 1.
    ''' </summary>
    Private Sub RadioButton1_Click(sender As Object, e As EventArgs) Handles RadioButton1.Click
        ordenamiento = 1
    End Sub

    Private Sub RadioButton2_Click(sender As Object, e As EventArgs) Handles RadioButton2.Click
        ordenamiento = 12
    End Sub

    Private Sub RadioButton3_Click(sender As Object, e As EventArgs) Handles RadioButton3.Click
        ordenamiento = 13
    End Sub

    Private Sub RadioButton4_Click(sender As Object, e As EventArgs) Handles RadioButton4.Click
        ordenamiento = 14
    End Sub
End Class
