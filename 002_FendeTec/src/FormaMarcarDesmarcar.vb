' Lets the user mark or unmark book records in a range, then shows a Crystal report of the marked
' books. On load, three combo boxes are filled from data-access lists. The accept button sends the
' range, selection field, form type and the shared marcar flag to DALlIBROS.marcarDesmarcar and
' then displays the resulting marked count. The radio buttons set that flag, and the view button
' lists marked books in the chosen order and shows them through FICHADOS.rpt in FormaReporte.
Imports Servicios.dataAccessHandler
Imports datos
Imports CrystalDecisions.CrystalReports.Engine
Imports datos.custom


Public Class FormaMarcarDesmarcar
    ''' <summary>
    ''' Flag passed to marcarDesmarcar: 1 when RadioButton1 was last clicked, 0 after RadioButton2;
    ''' it starts at 1.
    ''' </summary>
    Dim marcar As Integer = 1

    Private Sub GroupBox1_Enter(sender As System.Object, e As System.EventArgs) Handles GroupBox1.Enter

    End Sub
    Private Sub FormaMarcarDesmarcar_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        llenarCombos()
    End Sub
    Private Sub llenarCombos()

        Dim dalCampos As New DALCAMPOSSELECCION

        cmbSeleccion.ValueMember = "NURE"
        cmbSeleccion.DisplayMember = "NOMB"
        cmbSeleccion.DataSource = dalCampos.listar.ToList

        Dim dalTipo As New DALFORM
        cmbTipo.DataSource = dalTipo.listar.ToList
        cmbTipo.ValueMember = "NUFO"
        cmbTipo.DisplayMember = "NOMB"
        ' Selects the ninth entry by position, so DALFORM.listar must return at least nine forms
        ' or setting the index throws.
        cmbTipo.SelectedIndex = 8

        Dim dalOrden As New DALCAMPOSORDEN
        cmbOrden.DataSource = dalOrden.listar.ToList
        cmbOrden.ValueMember = "NURE"
        cmbOrden.DisplayMember = "NOMB"
        cmbOrden.SelectedIndex = 0


    End Sub

    Private Sub btnAceptar_Click(sender As System.Object, e As System.EventArgs) Handles btnAceptar.Click

        Dim dal As New DALlIBROS
        ' With the checkbox on, 0 is sent as the field and Nothing as the type, so both combo
        ' selections are ignored.
        If CheckBox1.Checked Then
            dal.marcarDesmarcar(txtDesde.Text, txtHasta.Text, 0, Nothing, marcar)

            lblMarcados.Text = dal.cantidadLibrosMarcados
        Else
            ' A type value of 100 is sent as Nothing instead of 100; any other type value is
            ' passed through.
            If cmbTipo.SelectedValue = 100 Then
                dal.marcarDesmarcar(txtDesde.Text, txtHasta.Text, cmbSeleccion.SelectedValue, Nothing, marcar)
            Else
                dal.marcarDesmarcar(txtDesde.Text, txtHasta.Text, cmbSeleccion.SelectedValue, cmbTipo.SelectedValue, marcar)

            End If
            lblMarcados.Text = dal.cantidadLibrosMarcados
        End If

    End Sub

    Private Sub cmbSeleccion_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbSeleccion.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected, such as during binding, so the labels
        ' change only for a real selection.
        If cmbSeleccion.SelectedIndex <> -1 Then
            lblEmpezarCon.Text = cmbSeleccion.Text & ": empezar con"
            lblTerminarCon.Text = cmbSeleccion.Text & ": terminar con"
        End If

    End Sub

    Private Sub btnSalir_Click(sender As System.Object, e As System.EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    Private Sub RadioButton1_Click(sender As System.Object, e As System.EventArgs) Handles RadioButton1.Click
        marcar = 1
    End Sub

    Private Sub RadioButton2_Click(sender As System.Object, e As System.EventArgs) Handles RadioButton2.Click
        marcar = 0
    End Sub

    Private Sub btnVer_Click(sender As System.Object, e As System.EventArgs) Handles btnVer.Click
        reporteLibrosMarcados()
    End Sub
    Private Sub reporteLibrosMarcados()
        Try
            Dim rep As New ReportDocument
            Dim ds As DataTable
            rep.FileName = directorioReportes & "FICHADOS.rpt"

            ds = New DataTable
            Dim dal As New DALlIBROS
            Dim lista As List(Of VLibros) = dal.listar_marcados(cmbOrden.SelectedValue).ToList
            Dim frmReporte As FormaReporte

            ' An empty list shows a message and leaves before any viewer opens.
            If lista.Count = 0 Then
                MessageBox.Show("No existen datos para generar reporte", "Mensaje", MessageBoxButtons.OK)
                Exit Sub
            Else
                ds = ConvertToDataTable(lista)
                rep.Load(rep.FileName)
                rep.SetDataSource(ds)
                ' Each caption is wrapped in double quotes so the formula field evaluates to a
                ' string literal.
                rep.DataDefinition.FormulaFields.Item("xcol3").Text = """" & "Autor/Director/Artista/Compositor" & """"
                rep.DataDefinition.FormulaFields.Item("xcol1").Text = """" & "No. Registro" & """"
                rep.DataDefinition.FormulaFields.Item("xcol2").Text = """" & "CDU" & """"
                rep.DataDefinition.FormulaFields.Item("xcol4").Text = """" & "Título" & """"

                rep.DataDefinition.FormulaFields.Item("xcol7").Text = """" & "Ti." & """"

                rep.DataDefinition.FormulaFields.Item("wctr").Text = """" & centro & """"


                rep.DataDefinition.FormulaFields.Item("cabecera").Text = """" & "Marcados para Imprimir " & """"


            End If
            ' Reached only when the list had rows, with the data source and captions already set.
            frmReporte = New FormaReporte(rep)
            frmReporte.ShowDialog()



        Catch ex As Exception
            ' Any failure in loading data or the report shows only the exception message.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged

    End Sub
End Class
