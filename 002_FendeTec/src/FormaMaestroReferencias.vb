' Lets the user browse, create, rename, delete and print the reference records held by the data
' access class DALREFERENC. The grid lists them, ordered by REFE. Selecting a row copies its REFE
' and NURE into txtREFE and lblNURE. Modificar stores the selected record in OLDReferenc, and
' Aceptar then updates that record, or inserts a new one when OLDReferenc is Nothing. Limpiar
' clears it, and pressing Enter in txtREFE inserts a new reference only while it is Nothing.
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports Servicios.dataAccessHandler
Imports datos.custom

Public Class FormaMaestroReferencias
    Inherits FormaBaseCRUD

    Dim datasource$ = "../../../syverex.mdb"
    Dim password$ = "PASSWORD_PLACEHOLDER"
    ''' <summary>
    ''' Holds the record being edited, with its old REFE and NURE. Nothing means the next save
    ''' inserts a new record instead of updating one.
    ''' </summary>
    Dim OLDReferenc As datos.REFERENC
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Stores the two arguments in datasource and password, replacing the values they were declared
    ''' with.
    ''' </summary>
    Public Sub New(data_source$, clave_admin$)

        ' La llamada es exigida por el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        datasource = data_source
        password = clave_admin
    End Sub

    Private Sub FormaMaestroReferencias_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' The button handlers are attached here at load time with AddHandler rather than with
        ' Handles clauses.
        AddHandler btnModificar.Click, AddressOf Modificar_Click
        AddHandler btnAceptar.Click, AddressOf Aceptar_Click
        AddHandler btnCancelar.Click, AddressOf Cancelar_Click
        AddHandler btnEliminar.Click, AddressOf Eliminar_Click
        AddHandler btnImprimir.Click, AddressOf Imprimir_Click
        AddHandler btnLimpiar.Click, AddressOf Limpiar_Click


        AddHandler btnCambiar.Click, AddressOf cambiarRefencia_Click
        btnCambiar.Visible = True
        btnCambiar.Enabled = True

    End Sub

    ''' <summary>
    ''' Needs text in txtREFE; otherwise the click does nothing.
    ''' </summary>
    Private Sub Modificar_Click(ByVal sender As Object, ByVal e As EventArgs)


        If txtREFE.TextLength = 0 Then
            Exit Sub
        End If


        CargarTextos()
        desbloquearTextos()
        ' The grid is disabled so that a selection change cannot fire CargarTextos and overwrite
        ' the fields while they are being edited.
        DataGridView1.Enabled = False
        OLDReferenc = New datos.REFERENC
        OLDReferenc.REFE = txtREFE.Text

        ' CargarTextos fills lblNURE from the current grid row just above. When it is blank there
        ' is no row to edit, so OLDReferenc is left empty and grabarRegistro inserts.
        If lblNURE.Text.Length = 0 Then
            OLDReferenc = Nothing
        Else
            OLDReferenc.NURE = CDbl(lblNURE.Text)
        End If

    End Sub

    Private Sub cambiarRefencia_Click(ByVal sender As Object, ByVal e As EventArgs)

        Using cambiarRef As New FormaCambiarReferencia

            cambiarRef.ShowDialog()
        End Using
    End Sub

    Private Sub Limpiar_Click(ByVal sender As Object, ByVal e As EventArgs)
        OLDReferenc = Nothing
    End Sub

    ''' <summary>
    ''' Locks the text boxes again and re-enables the grid, but leaves OLDReferenc as it is.
    ''' </summary>
    Private Sub Cancelar_Click(ByVal sender As Object, ByVal e As EventArgs)
        bloquearTextos()
        DataGridView1.Enabled = True

    End Sub

    ''' <summary>
    ''' Loads REFERLIS.rpt, binds it to the full reference list converted to a DataTable and shows
    ''' it in FormaReporte. If the list is empty, it shows a message and disposes the report
    ''' instead.
    ''' </summary>
    Private Sub Imprimir_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim cr As New ReportDocument
        Dim forma_reporte As FormaReporte
        Dim lista_referen As List(Of datos.custom.REFERENC)
        Dim dt As New DataTable

        cr.FileName = directorioReportes + "REFERLIS.rpt"

        Dim DALREFERENC As New Servicios.dataAccessHandler.DALREFERENC
        lista_referen = DALREFERENC.listaREFERENC().ToList

        If lista_referen.Count <> 0 Then

            dt = ConvertToDataTable(lista_referen)

            cr.Load(cr.FileName)
            cr.SetDataSource(dt)

            ' Crystal formula text must be a literal, so each value is wrapped in double quotes,
            ' for example "REFERENCIAS" in quotes.
            cr.DataDefinition.FormulaFields("xcol2").Text = """" + "REFERENCIAS" + """"
            cr.DataDefinition.FormulaFields("centro").Text = """" + centro + """"

        Else
            System.Windows.Forms.MessageBox.Show("No hay datos para generar reporte", "Mensaje", System.Windows.Forms.MessageBoxButtons.OK)

            cr.Dispose()
            Exit Sub
        End If

        forma_reporte = New FormaReporte(cr)
        forma_reporte.ShowDialog()

    End Sub


    ''' <summary>
    ''' Asks for confirmation, deletes the record by the NURE shown in lblNURE, then clears the
    ''' fields and reloads the whole list. If lblNURE is blank, CDbl throws and the Catch shows the
    ''' error.
    ''' </summary>
    Private Sub Eliminar_Click(ByVal sender As Object, ByVal e As EventArgs)

        If txtREFE.TextLength = 0 Then
            Exit Sub
        End If

        Try
            If (Windows.Forms.MessageBox.Show("Esta seguro de borrar Registro", "Mensaje", System.Windows.Forms.MessageBoxButtons.YesNo) = DialogResult.Yes) Then

                eliminarRegistro(CDbl(lblNURE.Text))
                limpiarTextos()
                cargarDatos("")


            End If
        Catch ex As Exception
            MessageBox.Show("Error:" + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when the delete call does not throw. On an exception it shows the message
    ''' about the reference being used in a document, and Exit Function returns False.
    ''' </summary>
    Private Function eliminarRegistro(nure As Double) As Boolean
        Dim eliminada As Boolean
        Try
            Dim dataAccess As New Servicios.dataAccessHandler.DALREFERENC
            dataAccess.eliminarREFERENC(nure)
            eliminada = True
        Catch ex As Exception

            MessageBox.Show("Error al eliminar referencia, está contenida en un documento", "Error", System.Windows.Forms.MessageBoxButtons.OK)
            Exit Function
        End Try

        Return eliminada
    End Function
    ''' <summary>
    ''' Saves, then reloads the grid filtered by the text just saved before clearing the fields.
    ''' OLDReferenc is not reset here, so a later Enter in txtREFE will not insert until Limpiar
    ''' runs.
    ''' </summary>
    Private Sub Aceptar_Click(ByVal sender As Object, ByVal e As EventArgs)

        Try
            grabarRegistro()
            cargarDatos(txtREFE.Text)
            limpiarTextos()
            DataGridView1.Enabled = True
        Catch ex As Exception
            MessageBox.Show("Error:" + ex.Message)
        End Try
    End Sub
    Private Sub grabarRegistro()
        Try
            Dim dataAccess As New Servicios.dataAccessHandler.DALREFERENC

            If OLDReferenc Is Nothing Then


                dataAccess.insertarREFERENC(txtREFE.Text)
            Else

                Dim nuevaReferenc As New datos.REFERENC

                nuevaReferenc.REFE = txtREFE.Text

                ' Only REFE is set on the new record; the old record supplies the NURE that
                ' identifies the row to change.
                dataAccess.modificarREFERENC(OLDReferenc, nuevaReferenc)

            End If
        Catch ex As Exception
            ' Rethrows so that Aceptar_Click reports the error and skips the reload.
            Throw
        End Try
    End Sub
    Private Function existeRefe(nure As Double) As Boolean

        Dim DALReferenc As New Servicios.dataAccessHandler.DALREFERENC

        Return DALReferenc.existeREFERENC(nure)
    End Function

    ''' <summary>
    ''' Clears every TextBox and Label that sits directly in Me.Controls, lblNURE included. Controls
    ''' inside nested containers are not reached.
    ''' </summary>
    Private Sub limpiarTextos()

        Dim ctrl As Control

        For Each ctrl In Me.Controls
            If TypeOf ctrl Is TextBox Then
                Dim txt As TextBox
                txt = ctrl
                txt.Text = ""

            End If

            If TypeOf ctrl Is Label Then
                Dim lbl As Label
                lbl = ctrl
                lbl.Text = ""

            End If
        Next
    End Sub
    ''' <summary>
    ''' Any exception, for example a cell value that cannot be converted to text, is swallowed, and
    ''' the fields keep their previous contents.
    ''' </summary>
    Private Sub CargarTextos()
        Try
            Dim row As DataGridViewRow

            row = DataGridView1.CurrentRow

            If row Is Nothing Then
                Exit Sub
            End If

            txtREFE.Text = row.Cells("refe").Value

            lblNURE.Text = row.Cells("NURE").Value


        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' A non-empty criterion uses the filtered list overload. Both paths sort by REFE, and only the
    ''' unfiltered path reapplies the column setup. The text boxes are locked whenever rows are
    ''' shown.
    ''' </summary>
    Private Sub cargarDatos(criterioBusqueda As String)
        Try
            Dim dataAccess As New Servicios.dataAccessHandler.DALREFERENC
            Dim listaref As List(Of datos.custom.REFERENC)

            If criterioBusqueda.Length > 0 Then
                listaref = dataAccess.listaREFERENC(criterioBusqueda).OrderBy(Function(x) x.REFE).ToList


                DataGridView1.DataSource = listaref

            Else
                listaref = dataAccess.listaREFERENC.OrderBy(Function(x) x.REFE).ToList
                DataGridView1.DataSource = listaref


                configurarGrid()
            End If

            If DataGridView1.Rows.Count > 0 Then
                bloquearTextos()
            End If
        Catch ex As Exception
            MessageBox.Show("Error:" + ex.Message)
        End Try
    End Sub
    Private Sub configurarGrid()


        DataGridView1.Columns("NURE").Visible = False
        DataGridView1.Columns("REFE").Width = DataGridView1.Width

        DataGridView1.Columns("REFE").HeaderText = "Referencia"

    End Sub
    Private Sub bloquearTextos()

        Dim ctrl As Control

        For Each ctrl In Me.Controls
            If TypeOf ctrl Is TextBox Then
                ctrl.Enabled = False
            End If
        Next
    End Sub


    Private Sub desbloquearTextos()

        Dim ctrl As Control

        For Each ctrl In Me.Controls
            If TypeOf ctrl Is TextBox Then
                ctrl.Enabled = True
            End If
        Next
    End Sub
    ''' <summary>
    ''' Keeps txtREFE and lblNURE in step with the current row. This also fires when cargarDatos
    ''' rebinds the grid.
    ''' </summary>
    Private Sub DataGridView1_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles DataGridView1.SelectionChanged

        CargarTextos()

    End Sub

    ''' <summary>
    ''' On Enter while modificando is false, it inserts txtREFE as a new reference if there is text
    ''' and no record is being edited. It then reloads the full list in either case.
    ''' </summary>
    Private Sub txtRefe_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtREFE.KeyDown

        If e.KeyCode = Windows.Forms.Keys.Enter And Not modificando Then

            ' OLDReferenc is assigned in Modificar_Click and cleared by Limpiar.
            If OLDReferenc Is Nothing And txtREFE.TextLength > 0 Then

                Dim bd As New Servicios.dataAccessHandler.DALREFERENC

                If bd.insertarREFERENC(txtREFE.Text) Then
                    MessageBox.Show("Referencia creada con exito")
                Else
                    MessageBox.Show("No se pudo crear referencia")

                End If

            End If

            cargarDatos("")

        ElseIf e.KeyCode = Windows.Forms.Keys.Enter And Not modificando Then
            cargarDatos(txtREFE.Text)

        End If


    End Sub


    Private Sub txtREFE_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtREFE.TextChanged

    End Sub

    ''' <summary>
    ''' Reloads the grid filtered by the current text in txtREFE.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        cargarDatos(txtREFE.Text)
    End Sub
End Class
