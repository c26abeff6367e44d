' Maintains the list of languages (IDIOMAS) through a data-access class, showing them in a grid
' that feeds a single name box. Selecting a row copies its name and ids into txtNomb and the two
' labels. Modificar snapshots those values into anterior, and Aceptar then modifies that record
' or, when anterior is Nothing, inserts the typed name. Pressing Enter in the name box inserts a
' new name after a duplicate check, and Eliminar deletes by the id held in lblNUID. Every write
' reloads the grid through cargarDatos.
Imports datos

Public Class FormaIdiomas
    Inherits FendeTec.FormaBaseCRUD
    Dim datasource As String = "../../../syverex.mdb"
    Dim password As String = "PASSWORD_PLACEHOLDER"
    ''' <summary>
    ''' Snapshot of the row being edited; Nothing means the next save inserts instead of modifying.
    ''' </summary>
    Private anterior As IDIOMAS

    Public Sub New()
        MyBase.new()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Replaces the default data source path and password with the values supplied by the caller.
    ''' </summary>
    Public Sub New(ByVal data_source As String, ByVal clave_admin As String)
        MyBase.New()
        InitializeComponent()
        datasource = data_source
        password = clave_admin
    End Sub

    Private Sub FormaIdiomas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Wires the buttons inherited from FormaBaseCRUD to this form's handlers.
        AddHandler btnModificar.Click, AddressOf Modificar_Click
        AddHandler btnAceptar.Click, AddressOf Aceptar_Click
        AddHandler btnCancelar.Click, AddressOf Cancelar_Click
        AddHandler btnEliminar.Click, AddressOf Eliminar_Click
        AddHandler btnLimpiar.Click, AddressOf Limpiar_Click
        AddHandler btnImprimir.Click, AddressOf Imprimir_Click
    End Sub
    Private Sub Imprimir_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim lista As List(Of datos.IDIOMAS)
        Dim tabla As New DataTable
        rpt.FileName = directorioReportes & "IDIOMLIS.rpt"
        With New Servicios.dataAccessHandler.DALIDIOMAS
            lista = .listar.ToList
        End With
        ' With an empty list the report is never loaded; a message is shown and no preview opens.
        If lista.Count() <> 0 Then
            tabla = ConvertToDataTable(lista)
            rpt.Load(rpt.FileName)
            rpt.SetDataSource(tabla)
            ' Formula texts are Crystal string literals, so each value is wrapped in double
            ' quotes: the title becomes "IDIOMAS" in quotes and centro its own text between
            ' quotes.
            rpt.DataDefinition.FormulaFields("xcol2").Text = """IDIOMAS"""
            rpt.DataDefinition.FormulaFields("centro").Text = """" & centro & """"
        Else
            MessageBox.Show("No hay datos para generar reporte", "Mensaje", MessageBoxButtons.OK)
            Exit Sub
        End If

        Dim frm As New FormaReporte(rpt)
        frm.ShowDialog()
    End Sub
    Private Sub Limpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Me.txtNomb.Focus()
            ' Dropping the snapshot makes the next Aceptar insert the typed name instead of
            ' modifying the earlier row.
            anterior = Nothing

        Catch ex As Exception
            MessageBox.Show("Error:" & ex.Message)
        End Try

    End Sub
    Private Sub Modificar_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If txtNomb.TextLength = 0 Then Exit Sub
        CargarTextos()
        desbloquearTextos()
        ' The grid is disabled during the edit so a selection change cannot reload the fields from
        ' another row before Aceptar or Cancelar re-enables it.
        DataGridView1.Enabled = False
        anterior = New IDIOMAS
        anterior.NOMB = txtNomb.Text
        ' Blank labels mean no row to edit, so anterior is left empty and grabarRegistro inserts.
        If lblNUID.Text.Length = 0 Then
            anterior = Nothing
        Else
            anterior.NUID = lblNUID.Text
            anterior.idIdio = lblIDIdio.Text
        End If

    End Sub
    Private Sub Cancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        bloquearTextos()
        DataGridView1.Enabled = True
        anterior = Nothing
    End Sub
    Private Sub Eliminar_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If txtNomb.TextLength = 0 Then Exit Sub

        Try
            ' lblNUID.Text is converted implicitly to Long for eliminarRegistro; a non-numeric
            ' label raises an exception, which the catch below shows.
            If MessageBox.Show("Esta seguro de borrar Registro", "Mensaje", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                eliminarRegistro(lblNUID.Text)
                limpiarTextos()
                cargarDatos("")
            End If
        Catch ex As Exception
            MessageBox.Show("Error:" & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Returns True once the delete call returns; any failure is rethrown to Eliminar_Click.
    ''' </summary>
    Private Function eliminarRegistro(ByVal nuid As Long) As Boolean
        Try
            Dim DAL As New Servicios.dataAccessHandler.DALIDIOMAS
            DAL.eliminar(nuid)
            eliminarRegistro = True
        Catch ex As Exception
            Throw
        End Try

    End Function

    Private Sub Aceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            grabarRegistro()
            ' The grid is filtered by the saved name before limpiarTextos runs, because clearing
            ' first would empty txtNomb and reload the full list instead.
            cargarDatos(txtNomb.Text)
            limpiarTextos()
            DataGridView1.Enabled = True
            anterior = Nothing
        Catch ex As Exception
            MessageBox.Show("Error:" & ex.Message)
        End Try


    End Sub
    ''' <summary>
    ''' Rethrows data-layer errors so Aceptar_Click reports them and skips its reload and reset.
    ''' </summary>
    Private Sub grabarRegistro()
        Dim DAL As New Servicios.dataAccessHandler.DALIDIOMAS
        Try
            ' No snapshot (no edit in progress, or Limpiar pressed) means the name is inserted.
            If anterior Is Nothing Then
                DAL.insertar(txtNomb.Text)
            Else
                ' The new record carries only the name; the ids travel in the anterior snapshot
                ' passed alongside it.
                Dim nuevo As New IDIOMAS
                nuevo.NOMB = txtNomb.Text
                DAL.modificar(anterior, nuevo)
            End If
        Catch ex As Exception
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Checks existence by numeric id, unlike existeIdioma, which checks by name.
    ''' </summary>
    Private Function existeFormato(ByVal nuid As Long) As Boolean
        Dim DAL As New Servicios.dataAccessHandler.DALIDIOMAS
        Return DAL.existe(nuid)
    End Function

    Private Sub limpiarTextos()
        ' Walks only the form's direct children, so controls inside containers keep their text;
        ' every direct Label is blanked, including the id labels.
        For Each [control] As Control In Me.Controls
            If TypeOf [control] Is TextBox Then
                Dim box As TextBox = DirectCast([control], TextBox)
                box.Text = ""
            End If
            If TypeOf [control] Is Label Then
                Dim box As Label = DirectCast([control], Label)
                box.Text = ""
            End If

        Next
    End Sub
    Private Sub CargarTextos()
        Try
            ' Runs on every grid selection change, including while cargarDatos rebinds the grid;
            ' errors reading the cells, such as a missing column, are ignored and the fields keep
            ' their previous values.
            Dim row As DataGridViewRow = DataGridView1.CurrentRow
            If Not (row Is Nothing) Then
                txtNomb.Text = row.Cells("NOMB").Value
                lblNUID.Text = row.Cells("NUID").Value
                lblIDIdio.Text = row.Cells("IdIdio").Value

            End If
        Catch ex As Exception

        End Try


    End Sub
    Private Sub cargarDatos(ByVal criterioBusqueda As String)
        Try
            Dim DAL As New Servicios.dataAccessHandler.DALIDIOMAS
            ' An empty criterion lists all languages; any other text goes to the filtered listar.
            If criterioBusqueda.Length > 0 Then
                DataGridView1.DataSource = DAL.listar(criterioBusqueda)
            Else
                DataGridView1.DataSource = DAL.listar()
            End If

            ' Column setup needs the bound columns, so it runs only when rows came back; with no
            ' rows the text boxes keep their current enabled state.
            If DataGridView1.Rows.Count > 0 Then
                bloquearTextos()
                configurarGrid()
            End If
        Catch ex As Exception
            MessageBox.Show("Error:" & ex.Message)
        End Try
    End Sub
    Private Sub configurarGrid()
        ' The id columns stay bound so CargarTextos can read them, but only the name column shows,
        ' stretched to the grid width.
        DataGridView1.Columns("NUID").Visible = False
        DataGridView1.Columns("idIdio").Visible = False
        DataGridView1.Columns("NOMB").Width = DataGridView1.Width
        DataGridView1.Columns("NOMB").HeaderText = ""

    End Sub
    Private Sub bloquearTextos()
        For Each [control] As Control In Me.Controls
            If TypeOf [control] Is TextBox Then
                Dim box As TextBox = DirectCast([control], TextBox)
                box.Enabled = False
            End If

        Next
    End Sub
    Private Sub desbloquearTextos()
        For Each [control] As Control In Me.Controls
            If TypeOf [control] Is TextBox Then
                Dim box As TextBox = DirectCast([control], TextBox)
                box.Enabled = True
            End If

        Next
    End Sub
    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.SelectionChanged
        CargarTextos()
    End Sub

    Private Sub txtnomb_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNomb.KeyDown
        ' Enter acts only while modificando is False. Example: with no snapshot and a new name
        ' typed, existeIdioma returns False, the name is inserted and the grid reloads unfiltered;
        ' had it existed, the box is cleared and the method returns without reloading.
        If e.KeyCode = Keys.Enter And Not modificando Then

            If anterior Is Nothing And txtNomb.TextLength > 0 Then
                Dim DAL As New Servicios.dataAccessHandler.DALIDIOMAS
                If existeIdioma(txtNomb.Text) Then
                    MessageBox.Show("Registro ya existe en " & titulo, "Mensaje", MessageBoxButtons.OK)
                    txtNomb.Text = ""
                    txtNomb.Focus()
                    Exit Sub
                End If
                DAL.insertar(txtNomb.Text)
            End If

            cargarDatos("")
        End If

    End Sub
    Private Function existeIdioma(ByVal nomb As String) As Boolean
        With New Servicios.dataAccessHandler.DALIDIOMAS
            existeIdioma = .existe(nomb)
        End With
    End Function


    ''' <summary>
    ''' Searches the grid by the typed name; cargarDatos already reports its own errors, so this
    ''' catch shows nothing.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            cargarDatos(txtNomb.Text)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtNomb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNomb.TextChanged

    End Sub
End Class
