' Lets the user pick a filter field and a sort order from two combo boxes, type a from/to range,
' and view the matching records as a report. On load, both combos are bound to data-access lists,
' showing "NOMB" and storing "COLU" as each item's value. Changing either combo's text copies its
' SelectedValue into campoSeleccion or ordenamiento, which are "AUTO" until then. The search
' button passes the range and those two values to a query, turns the rows into a DataTable, and
' binds it to the LAUTOR.RPT Crystal Reports file. It then sets that file's formula fields and
' shows the result in a modal FormaReporte.
Imports System.Windows.Forms
Imports Servicios
Public Class FormaCatalogo

    ''' <summary>
    ''' Column used for the from/to filter; btnBuscar_Click sends it to the query.
    ''' </summary>
    Dim campoSeleccion As String = "AUTO"
    Dim ordenamiento As String = "AUTO"

    Private Sub FormaCatalogo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call llenarCombos()
    End Sub
    'Cargar los Combo box 
    Private Sub llenarCombos()
        Dim adCampos As New dataAccessHandler.DALCAMPOSSELECCION
        With cmbCampo
            .DisplayMember = "NOMB"
            .ValueMember = "COLU"
            .DataSource = adCampos.listar().ToList
        End With
        Dim adCampoOrdenamiento As New dataAccessHandler.DALCAMPOSORDEN
        With cmbOrdenamiento
            ' Assigning DataSource can raise TextChanged, which copies SelectedValue into
            ' ordenamiento.
            .DataSource = adCampoOrdenamiento.listar().ToList
            .DisplayMember = "NOMB"
            .ValueMember = "COLU"

        End With

    End Sub
    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    Private Sub cmbCampo_TextChanged(sender As Object, e As EventArgs) Handles cmbCampo.TextChanged
        Try
            Me.Label3.Text = Me.cmbCampo.Text + " :empezar con"
            Me.Label2.Text = Me.cmbCampo.Text + " : terminar con"
            Me.GroupBox1.Text = Me.cmbCampo.Text
            ' An exception here is ignored, so campoSeleccion keeps its previous value.
            campoSeleccion = Me.cmbCampo.SelectedValue
            Me.Text = "Listado por " + cmbCampo.Text
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        Try
            Dim ruta As CrystalDecisions.CrystalReports.Engine.ReportDocument = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            ruta.FileName = rutinasComunes.directorioReportes + "LAUTOR.RPT"
            ' The file check runs before the query, so no data is read when the report file is
            ' absent.
            If IO.File.Exists(ruta.FileName) = False Then
                Windows.Forms.MessageBox.Show("Reporte no encontrado", "Error", MessageBoxButtons.OK)
                Exit Sub
            End If
            Dim tabla = New DataTable
            Dim adLibros As New dataAccessHandler.DALVlIBROS
            Dim datos = adLibros.listar(Me.txtDesde.Text, Me.txtHasta.Text, campoSeleccion, ordenamiento).ToList
            If datos.Count <> 0 Then
                tabla = rutinasComunes.ConvertToDataTable(datos)
                ruta.Load(ruta.FileName)
                ruta.SetDataSource(tabla)
                ' Formula text is evaluated as a Crystal formula, so each caption is wrapped in
                ' double quotes to make it a string literal.
                ruta.DataDefinition.FormulaFields("xcol1").Text = "" + Chr(34) + "No. Reg" + Chr(34) + ""
                ruta.DataDefinition.FormulaFields("xcol2").Text = "" + Chr(34) + "Autor/Director/Artista/Compositor" + Chr(34) + ""
                ruta.DataDefinition.FormulaFields("xcol3").Text = "" + Chr(34) + "Titulo" + Chr(34) + ""
                ruta.DataDefinition.FormulaFields("xcol4").Text = "" + Chr(34) + "CDU" + Chr(34) + ""
                ruta.DataDefinition.FormulaFields("xcol7").Text = "" + Chr(34) + "Ti." + Chr(34) + ""
                ' Quotes typed by the user are doubled, so ab"c becomes "ab""c" and the header
                ' stays one literal.
                ruta.DataDefinition.FormulaFields("cabecera").Text = "" + Chr(34) + Me.GroupBox1.Text + " de " + txtDesde.Text.Replace(Chr(34), Chr(34) + Chr(34)) + " a " + txtHasta.Text.Replace(Chr(34), Chr(34) + Chr(34)) + Chr(34) + ""
                ruta.DataDefinition.FormulaFields("centro").Text = "" + Chr(34) + rutinasComunes.centro + Chr(34) + ""
                Dim frmr As New FormaReporte(ruta)
                frmr.ShowDialog()
            Else
                Windows.Forms.MessageBox.Show("No se encontraron registros con los criterios seleccionados", "Mensaje", MessageBoxButtons.OK)
            End If
        Catch ex As Exception
            Windows.Forms.MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub cmbOrdenamiento_TextChanged(sender As Object, e As EventArgs) Handles cmbOrdenamiento.TextChanged
        Try
            ' As with campoSeleccion, a failed read is ignored and the previous order is kept.
            ordenamiento = cmbOrdenamiento.SelectedValue
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmbCampo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCampo.SelectedIndexChanged

    End Sub
End Class
