' Shows a Crystal Reports report of the members whose birthdays fall in a month the user picks
' from a list. Selecting a list row stores that month's number and name in two fields. The accept
' button then queries members for the stored month, turns the rows into a DataTable, loads the
' report template, sets its headings and title, and opens it in a modal viewer. If no row has been
' selected yet, the query runs with month 0 and an empty month name.
Imports datos
Imports Servicios
Imports Servicios.dataAccessHandler
Imports Servicios.dataAccessHandler.DALCAJA
Imports Servicios.dataAccessHandler.DALAUTORIZACIONCANJE
Imports Servicios.dataAccessHandler.DALGENERARECIBOS
Imports Servicios.dataAccessHandler.DALIMPTARJETAS
Imports Servicios.dataAccessHandler.DALABONOS
Imports Servicios.dataAccessHandler.DALCANCELRECIBOS
Imports Servicios.dataAccessHandler.DALSUSPENDERSOCIOS
Imports Servicios.dataAccessHandler.DALACTUALIZARDATOSSOCIOS
Imports Servicios.dataAccessHandler.DALSUCURSALES
Imports Servicios.dataAccessHandler.DALCENTROS
Imports Servicios.dataAccessHandler.DALGRUPOS
Imports Servicios.dataAccessHandler.DALDOLARES
Imports Servicios.dataAccessHandler.DALPRECIOS
Imports Servicios.dataAccessHandler.DALNUMEROSOCIO
Imports Servicios.dataAccessHandler.DALBASESIDS
Imports Servicios.dataAccessHandler.DALLOGIN
Public Class FormaCumpleanerosMes
    ''' <summary>
    ''' Month number taken from the second column of the selected row and passed to the query.
    ''' </summary>
    Dim mes As Integer
    ''' <summary>
    ''' Month name from the first column, used only in the report title.
    ''' </summary>
    Dim NombreMes As String
    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        reporteSocios()
    End Sub
    Private Sub reporteSocios()
        Try
            Dim lista As List(Of VTodosSocios)
            Dim tbl As DataTable
            Dim reporteDoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            reporteDoc.FileName = rutinasComunes.directorioReportes & "SOCIOSRC.rpt"
            tbl = New DataTable
            Dim forma As FormaReporte
            Dim dao As New DALVSOCIOS
            lista = dao.listar(mes).ToList()
            ' With no rows, a message is shown and the document is disposed before returning, so
            ' no viewer opens.
            If lista.Count <> 0 Then
                tbl = rutinasComunes.ConvertToDataTable(lista)

                reporteDoc.Load(reporteDoc.FileName)
                reporteDoc.SetDataSource(tbl)
                With reporteDoc

                    ' Each text is wrapped in double quotes so the formula holds a string literal,
                    ' for example Dia becomes "Dia".
                    .DataDefinition.FormulaFields("xcol3").Text = """" & "Dia" & """"
                    .DataDefinition.FormulaFields("xcol1").Text = """" & "No. Socio" & """"
                    .DataDefinition.FormulaFields("xcol2").Text = """" & "Socio" & """"
                    .DataDefinition.FormulaFields("xcol4").Text = """" & "Telefono" & """"
                    .DataDefinition.FormulaFields("xcol5").Text = """" & "Años que cumple" & """"
                    .DataDefinition.FormulaFields("wctr").Text = """" & rutinasComunes.centro & """"
                    .DataDefinition.FormulaFields("cabecera").Text = """" & "Cumpleañeros del mes de " & NombreMes & """"
                End With
            Else
                MessageBox.Show("No existen datos para generar reporte", "Mensaje", MessageBoxButtons.OK)
                reporteDoc.Dispose()
                Exit Sub
            End If
            forma = New FormaReporte(reporteDoc)
            ' ShowDialog blocks until the viewer closes, so the viewer form is disposed only after
            ' the user has finished with it.
            forma.ShowDialog()
            forma.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
        Try
            ' The event also fires when the selection is cleared, and SelectedItems(0) then
            ' throws. The empty Catch keeps the previous month in that case.
            Dim temp As ListViewItem = ListView1.SelectedItems(0)
            mes = CInt(temp.SubItems(1).Text)
            NombreMes = temp.SubItems(0).Text
        Catch ex As Exception

        End Try

    End Sub
End Class
