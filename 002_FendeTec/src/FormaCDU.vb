' Keeps code–subject pairs in a grid with two text boxes. Load wires the base form's CRUD buttons,
' and each change goes through a newly created DALCDU. Selecting a row copies it into the boxes.
' Modificar keeps that row in OLDCDU and disables the grid, and Aceptar then updates from that
' copy, or inserts when there is none. Deleting, accepting and pressing Enter in the code box all
' reload the grid through cargarDatos, which relocks the boxes and sizes the columns when rows
' come back. Printing fills a Crystal report from a data-layer list and shows it in a viewer
' dialog.
Imports Mode.WelraRa
Imports datos

''' <summary>
''' Maintenance screen for code–subject pairs. An edit keeps the pair as it was loaded in OLDCDU
''' from Modificar_Click until Aceptar_Click or Cancelar_Click.
''' </summary>
Public Class FormaCDU
    Inherits FormaBaseCRUD

    ''' <summary>
    ''' Default path, replaced along with the admin value when the two-argument constructor is used.
    ''' </summary>
    Dim datasource As String = "../../../syverex.mdb"
    Dim password As String = "<clave-admin>"

    ''' <summary>
    ''' Holds the pair as it was before editing, so the data layer gets both the old and the new
    ''' values. Nothing means the next save is an insert.
    ''' </summary>
    Private OLDCDU As CDU

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub
    Public Sub New(ByVal data_source As String, ByVal clave_admin As String)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        datasource = data_source
        password = clave_admin

    End Sub

    ''' <summary>
    ''' The handlers are attached here instead of with Handles, because the buttons belong to the
    ''' base form.
    ''' </summary>
    Private Sub FormaCDU_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.btnCambiar.Visible = True
        AddHandler Me.btnModificar.Click, AddressOf Modificar_Click
        AddHandler Me.btnAceptar.Click, AddressOf Aceptar_Click
        AddHandler Me.btnCancelar.Click, AddressOf Cancelar_Click
        AddHandler Me.btnEliminar.Click, AddressOf Eliminar_Click
        AddHandler Me.btnLimpiar.Click, AddressOf Limpiar_Click
        AddHandler Me.btnImprimir.Click, AddressOf Imprimir_Click
        AddHandler Me.btnCambiar.Click, AddressOf cambiar_Click

    End Sub

    Private Sub Imprimir_Click(sender As Object, e As EventArgs)
        Dim report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        ' The file is loaded only after the list proves non-empty, so an empty result never opens
        ' the report.
        report.FileName = directorioReportes & "CDUCASC.rpt"

        Dim dt As New DataTable
        Dim _MatriculasList As List(Of CDU)
        Dim dal As New Servicios.dataAccessHandler.DALCDU

        ' The argument 4 is passed to the data layer as it stands.
        _MatriculasList = dal.listaCDU(4).ToList()

        If _MatriculasList.Count <> 0 Then
            dt = ConvertToDataTable(_MatriculasList)

            report.Load(report.FileName)
            report.SetDataSource(dt)

            ' Each formula text is wrapped in double quotes so that Crystal reads it as a string
            ' literal and not as a formula expression.
            report.DataDefinition.FormulaFields.Item("cabecera").Text = """" & "Listado por Materia" & """"
            report.DataDefinition.FormulaFields.Item("xcol2").Text = """" & "CDU" & """"
            report.DataDefinition.FormulaFields.Item("xcol3").Text = """" & "Materia" & """"
            report.DataDefinition.FormulaFields.Item("centro").Text = """" & centro & """"
        Else
            MessageBox.Show("No hay datos para generar reporte", "Mensaje", MessageBoxButtons.OK)
            Exit Sub
        End If
        Dim f = New FormaReporte(report)
        f.ShowDialog()
    End Sub

    Private Sub cambiar_Click(sender As Object, e As EventArgs)
        Dim f = New FormaCambiarCDU
        f.ShowDialog()
    End Sub
    Private Sub Limpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Me.txtMATE.Focus()
            ' Dropping the saved copy makes the next Aceptar insert instead of modify.
            OLDCDU = Nothing

        Catch ex As Exception
            MessageBox.Show("Error:" & ex.Message)
        End Try
    End Sub
    Private Sub Modificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If txtMATE.TextLength = 0 Then Exit Sub
        ' The boxes are reloaded from the current row before the copy is taken, so the copy
        ' matches the grid even if the boxes were typed over.
        Me.CargarTextos()
        Me.desbloquearTextos()
        ' Disabling the grid stops SelectionChanged from calling CargarTextos and overwriting the
        ' boxes during the edit.
        Me.DataGridView1.Enabled = False
        OLDCDU = New CDU
        OLDCDU.NUCO = Me.txtNUCO.Text
        OLDCDU.MATE = Me.txtMATE.Text

    End Sub
    Private Sub Cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.bloquearTextos()
        Me.DataGridView1.Enabled = True
        OLDCDU = Nothing
    End Sub
    Private Sub Eliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Deletion needs a code. The code and the subject are both passed to identify the pair.
        If txtNUCO.TextLength = 0 Then Exit Sub
        Try
            If MessageBox.Show("Esta seguro de borrar Registro", "Mensaje", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                eliminarRegistro(Me.txtNUCO.Text, Me.txtMATE.Text)
                limpiarTextos()
                cargarDatos("")
            End If

        Catch ex As Exception
            MessageBox.Show("Error:" & ex.Message)
        End Try
    End Sub
    Private Function eliminarRegistro(ByVal nuco As String, ByVal mate As String) As Boolean
        Try
            Dim dal As New Servicios.dataAccessHandler.DALCDU
            ' A data-layer failure skips the True result and is rethrown to Eliminar_Click, which
            ' shows it.
            dal.eliminarCDU(nuco, mate)

            eliminarRegistro = True
        Catch ex As Exception

            Throw
        End Try

    End Function
    Private Sub Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            grabarRegistro()
            ' The grid is reloaded filtered by the subject text before limpiarTextos clears that
            ' box. Reversing the two steps would reload the full list instead.
            cargarDatos(txtMATE.Text)
            limpiarTextos()
            DataGridView1.Enabled = True
            ' If grabarRegistro throws, these steps are skipped, so the grid stays disabled and
            ' OLDCDU is kept for another try.
            OLDCDU = Nothing
        Catch ex As Exception
            MessageBox.Show("Error:" & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' No snapshot, or one whose code is empty, means the pair is inserted rather
    ''' than modified.
    ''' </summary>
    Private Sub grabarRegistro()
        Try
            Dim dal As New Servicios.dataAccessHandler.DALCDU
            If OLDCDU Is Nothing OrElse Len(OLDCDU.NUCO) = 0 Then
                dal.insertarCDU(Me.txtNUCO.Text, Me.txtMATE.Text)
            Else
                Dim CDUnew As New CDU
                CDUnew.MATE = Me.txtMATE.Text
                CDUnew.NUCO = Me.txtNUCO.Text
                ' Both the loaded pair and the edited pair go to the data layer.
                dal.modificarCDU(OLDCDU, CDUnew)
            End If


        Catch
            Throw
        End Try

    End Sub
    Private Function existeCDU(ByVal NUCO As String, ByVal mate As String) As Boolean
        Dim dal As New Servicios.dataAccessHandler.DALCDU
        Return dal.existeCDU(NUCO, mate)

    End Function
    Private Sub limpiarTextos()
        For Each control As Control In Me.Controls
            With txtMATE
                .Text = ""
            End With
        Next
    End Sub
    Private Sub CargarTextos()
        ' CurrentRow is Nothing when the grid has no current row, and the boxes then keep their
        ' text.
        Dim Row As DataGridViewRow = Me.DataGridView1.CurrentRow

        If Not Row Is Nothing Then
            With Row
                Me.txtMATE.Text = .Cells("MATE").Value
                Me.txtNUCO.Text = .Cells("NUCO").Value
            End With
        End If
    End Sub
    Private Sub cargarDatos(ByVal criterioBusqueda As String)
        Try
            Dim dal As New Servicios.dataAccessHandler.DALCDU
            ' An empty criterion loads every pair. Any other text is passed on as a filter.
            If criterioBusqueda.Length > 0 Then
                Me.DataGridView1.DataSource = dal.listaCDU(criterioBusqueda)
            Else
                Me.DataGridView1.DataSource = dal.listaCDU()
            End If

            ' With zero rows the boxes keep their enabled state, and the columns are not touched.
            If DataGridView1.Rows.Count > 0 Then
                Me.bloquearTextos()
                Me.configurarGrid()
            End If

        Catch ex As Exception
            ' Errors are shown here and not rethrown, so callers continue with the grid as it was.
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub configurarGrid()
        Me.DataGridView1.Columns("NUCO").Width = 70
        Me.DataGridView1.Columns("NUCO").HeaderText = "CDU"
        ' The subject column takes the rest of the grid's width. For example, a 400-pixel grid
        ' gives it 330.
        Me.DataGridView1.Columns("MATE").Width = DataGridView1.Width - 70
        Me.DataGridView1.Columns("MATE").HeaderText = "Descripcion"

    End Sub

    Private Sub bloquearTextos()
        For Each control As Control In Me.Controls
            If TypeOf control Is TextBox Then
                control.Enabled = False
            End If
        Next
    End Sub
    Private Sub desbloquearTextos()
        For Each control As Control In Me.Controls
            If TypeOf control Is TextBox Then
                control.Enabled = True
            End If
        Next
    End Sub

    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.SelectionChanged
        Me.CargarTextos()
    End Sub

    Private Sub txtMATE_KeyDown(ByVal sender As Object, _
                               ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMATE.KeyDown
        If e.KeyCode = Keys.Enter And txtMATE.Text = "" Then
            cargarDatos("")
        End If
    End Sub
    Private Sub txtNUCO_KeyDown(ByVal sender As Object, _
                               ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNUCO.KeyDown
        ' Enter inserts only when no edit copy is held and both boxes have text. After that the
        ' full list is always reloaded.
        If e.KeyCode = Keys.Enter And modificando = False Then
            If OLDCDU Is Nothing And txtNUCO.TextLength > 0 And txtMATE.TextLength > 0 Then
                Dim dal As New Servicios.dataAccessHandler.DALCDU
                dal.insertarCDU(Me.txtNUCO.Text, Me.txtMATE.Text)
            End If

            cargarDatos("")
        End If


    End Sub

    Private Sub txtMATE_TextChanged(sender As Object, e As EventArgs) Handles txtMATE.TextChanged

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            ' Searches with the subject box text. cargarDatos shows its own errors.
            cargarDatos(txtMATE.Text)
        Catch ex As Exception

        End Try

    End Sub
End Class
