' Windows form that prints the register book for a numeric range in a chosen sort order. Radio
' button clicks set the sort field, and loading the form resets it to Registro. The accept button
' asks DALlIBROS for the records between rdesde and rhasta and turns the list into a DataTable. It
' then loads REGISTRO.rpt, fills its header formula fields, and either exports to Excel or opens a
' preview dialog.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Servicios.dataAccessHandler

Public Class FormaLibrodeREgistro
    ''' <summary>
    ''' Sort order handed to the data layer as an integer; only the load handler and the radio
    ''' button clicks write it.
    ''' </summary>
    Dim tipoOrdenamiento As rutinasComunes.ordenamiento


    Private Sub btnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalir.Click
        Me.Close()


    End Sub

    Private Sub btnAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAceptar.Click
        Dim docu As New ReportDocument
        docu.FileName = directorioReportes & "REGISTRO.rpt"
        Dim NombreCortoRep As String = docu.FileName
        Dim dt As New DataTable

        Dim dal As New DALlIBROS
        ' Both range bounds go in as Double and the enum as its Integer value.
        Dim ls = dal.listar(CDbl(rdesde.Value), CDbl(rhasta.Value), CInt(tipoOrdenamiento)).ToList()

        ' An empty result stops before the report is loaded, so docu is disposed here because the
        ' later Dispose is never reached.
        If ls.Count = 0 Then
            MessageBox.Show("No hay datos para generar informe", "Mensaje", MessageBoxButtons.OK)
            docu.Dispose()
            Exit Sub
        End If
        dt = ConvertToDataTable(ls)


        docu.Load(NombreCortoRep)
        docu.SetDataSource(dt)

        ' Formula field text is a report formula, so each header is wrapped in double quotes to
        ' make it a string literal, e.g. Reg. becomes "Reg.".
        docu.DataDefinition.FormulaFields("xcol1").Text = """" & "Reg." & """"
        docu.DataDefinition.FormulaFields("xcol2").Text = """" & "Fecha" & """"
        docu.DataDefinition.FormulaFields("xcol3").Text = """" & "Título y Autor" & """"
        docu.DataDefinition.FormulaFields("xcol4").Text = """" & "Editorial y Población" & """"
        docu.DataDefinition.FormulaFields("xcol5").Text = """" & "Año" & """"
        docu.DataDefinition.FormulaFields("xcol6").Text = """" & "Val./Tipo" & """"
        docu.DataDefinition.FormulaFields("xcol7").Text = """" & "Sigl." & """"
        ' The starting page number is passed as a quoted string, not as a number.
        docu.DataDefinition.FormulaFields("xcol9").Text = """" & pagInicial.Value & """"
        docu.DataDefinition.FormulaFields("cabecera").Text = """" & "Libro de Registro" & """"
        docu.DataDefinition.FormulaFields("xcol92").Text = """" & centro & """"



        If chkExportarExcel.CheckState = CheckState.Checked Then
            ' The export goes to a fixed REGISTRO.xls in the startup folder, and the path is
            ' quoted before opening so spaces in it survive.
            docu.ExportToDisk(ExportFormatType.Excel, Application.StartupPath & "\REGISTRO.xls")
            openExcelFile(Chr(34) & Application.StartupPath & "\REGISTRO.xls" & Chr(34))
        Else
            Dim imp As New FormaReporte(docu)
            ' ShowDialog blocks, so docu is closed only after the preview is dismissed.
            imp.ShowDialog()
        End If
        docu.Close()
        docu.Dispose()


    End Sub

    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        tipoOrdenamiento = rutinasComunes.ordenamiento.Registro
    End Sub

    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        tipoOrdenamiento = rutinasComunes.ordenamiento.Autor
    End Sub

    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        tipoOrdenamiento = rutinasComunes.ordenamiento.Titulo
    End Sub

    Private Sub RadioButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        tipoOrdenamiento = rutinasComunes.ordenamiento.Materia
    End Sub

    Private Sub FormaLibrodeREgistro_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        tipoOrdenamiento = rutinasComunes.ordenamiento.Registro
    End Sub
End Class
