' A form for keeping a list of format records through DALFORMATOS, with a grid, a name text box
' and two labels that mirror the current row. The field anterior carries the edit state:
' Modificar_Click fills it from the selected row, grabarRegistro reads it to choose between modify
' and insert, and Cancelar, Limpiar and Aceptar reset it. Pressing Enter in the name box inserts a
' new name directly after a duplicate check. Printing turns the full list into a DataTable and
' shows it through a Crystal Reports document in FormaReporte.
Imports System.Windows.Forms
Imports datos
Imports Servicios
Imports System.Data
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Collections.Generic
Imports System.Linq

Public Class FormaFormatos
    Inherits FormaBaseCRUD
    ''' <summary>
    ''' Default location and key; the second constructor replaces both values.
    ''' </summary>
    Private datasource As String = "../../../syverex.mdb"
    Private password As String = "ADMIN_PASSWORD_PLACEHOLDER"

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    ''' <summary>
    ''' Only stores the two arguments after the designer setup; nothing else in this form reads
    ''' them.
    ''' </summary>
    Public Sub New(ByVal data_source As String, ByVal clave_admin As String)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        datasource = data_source
        password = clave_admin
    End Sub
    ''' <summary>
    ''' Holds the old name, number and id of the record being edited; Nothing means the next save
    ''' inserts.
    ''' </summary>
    Dim anterior As FORMATOS

    ''' <summary>
    ''' The base form's buttons are bound here at Load, each to one handler of this class.
    ''' </summary>
    Private Sub FormaFormatos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddHandler btnModificar.Click, AddressOf Me.Modificar_Click
        AddHandler btnAceptar.Click, AddressOf Me.Aceptar_Click
        AddHandler btnCancelar.Click, AddressOf Me.Cancelar_Click
        AddHandler btnEliminar.Click, AddressOf Me.Eliminar_Click
        AddHandler btnLimpiar.Click, AddressOf Me.Limpiar_Click
        AddHandler btnImprimir.Click, AddressOf Me.Imprimir_Click
    End Sub
    Private Sub Imprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim listado As List(Of FORMATOS)
        Dim dt As DataTable
        Dim reporteCristal As New ReportDocument()
        ' The same FileName is passed to Load below, so the path is fixed before any data is read.
        reporteCristal.FileName = directorioReportes & "FORMALIS.rpt"
        Dim reporte As FormaReporte

        dt = New DataTable
        Dim dal As New Servicios.dataAccessHandler.DALFORMATOS
        listado = dal.Listar.ToList
        ' The Integer count is read as a Boolean: 0 is False, so an empty list shows the message
        ' and returns before the viewer opens.
        If listado.Count Then
            dt = ConvertToDataTable(listado)
            reporteCristal.Load(reporteCristal.FileName)
            reporteCristal.SetDataSource(dt)
            ' Formula fields hold formula text, so the value is wrapped in double quotes to make a
            ' string literal rather than formula code.
            reporteCristal.DataDefinition.FormulaFields.Item("xcol2").Text = Chr(34) & "FORMATOS" & Chr(34)
            reporteCristal.DataDefinition.FormulaFields.Item("centro").Text = Chr(34) & centro & Chr(34)
        Else
            MessageBox.Show("No hay datos para generar reporte", "Mensaje", MessageBoxButtons.OK)
            Return
        End If
        reporte = New FormaReporte(reporteCristal)
        reporte.ShowDialog()

    End Sub
    Private Sub Limpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            txtNomb.Focus()
            anterior = Nothing
        Catch ex As Exception
            MessageBox.Show("Error:" & ex.Message)
        End Try
    End Sub

    Private Sub Modificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not txtNomb.TextLength > 0 Then
            Return
        End If
        ' Re-reads the current row so the labels match the grid before the key is captured; the
        ' grid is then disabled so SelectionChanged cannot overwrite the texts mid-edit.
        CargarTextos()
        desbloquearTextos()
        DataGridView1.Enabled = False
        anterior = New FORMATOS
        ' Captured before the user types, so it keeps the old name while txtNomb gets the new one.
        anterior.NOMB = txtNomb.Text 'llave en la busqueda
        ' Blank labels mean no row to edit, so anterior is left empty and grabarRegistro inserts.
        If lblNUFO.Text.Length = 0 Then
            anterior = Nothing
        Else
            anterior.NUFO = lblNUFO.Text
            anterior.idForm = lblIDForm.Text
        End If


    End Sub

    Private Sub Cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        bloquearTextos()
        DataGridView1.Enabled = True
        anterior = Nothing
    End Sub
    Private Sub Eliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not txtNomb.TextLength > 0 Then
            Return
        End If
        Try
            If MessageBox.Show("Esta seguro de borrar Registro", "Mensaje", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                ' The label text is converted to Long on the call; a non-numeric text throws and
                ' is reported by the Catch below.
                eliminarRegistro(lblNUFO.Text)
                limpiarTextos()
                cargarDatos("")
            End If
        Catch ex As Exception
            MessageBox.Show("Error:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True or rethrows to the caller; it never returns False.
    ''' </summary>
    Private Function eliminarRegistro(ByVal nufo As Long) As Boolean
        Try

            Dim dal As New Servicios.dataAccessHandler.DALFORMATOS
            dal.eliminar(nufo)
            Return True

        Catch ex As Exception
            Throw
        End Try
    End Function
    Private Sub Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            ' cargarDatos filters by txtNomb.Text, so it must run before limpiarTextos blanks the
            ' box.
            grabarRegistro()
            cargarDatos(txtNomb.Text)
            limpiarTextos()

            DataGridView1.Enabled = True
            ' anterior is cleared here and by Limpiar, so that the Enter key in txtNomb creates a
            ' record again.
            anterior = Nothing
        Catch ex As Exception
            MessageBox.Show("Error:" & ex.Message)

        End Try

    End Sub
    Private Sub grabarRegistro()
        Try
            Dim dal As New Servicios.dataAccessHandler.DALFORMATOS
            ' anterior is set only by Modificar_Click. Without it the typed name is inserted
            ' instead of modifying a record.
            If anterior Is Nothing Then
                'no existe
                dal.insertar(txtNomb.Text)

            Else
                'existe
                Dim despues As New FORMATOS
                despues.NOMB = txtNomb.Text
                dal.modificar(anterior, despues)
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Overloads chosen by argument type; the Enter handler uses the String one to look for
    ''' duplicates.
    ''' </summary>
    Private Function existeFormato(ByVal nufo As Long) As Boolean
        Dim dal As New Servicios.dataAccessHandler.DALFORMATOS
        Return dal.existe(nufo)


    End Function
    Private Function existeFormato(ByVal nomb As String) As Boolean
        Dim dal As New Servicios.dataAccessHandler.DALFORMATOS
        Return dal.existe(nomb)


    End Function
    ''' <summary>
    ''' Clears only controls placed directly on the form, labels included, so lblNUFO and lblIDForm
    ''' become blank and a later Modificar finds no key.
    ''' </summary>
    Private Sub limpiarTextos()
        For Each ctrl As Control In Me.Controls
            If TypeOf (ctrl) Is TextBox Then
                Dim txt As TextBox = CType(ctrl, TextBox)
                txt.Text = ""
            End If
            If TypeOf (ctrl) Is Label Then
                Dim lbl As Label = CType(ctrl, Label)
                lbl.Text = ""
            End If

        Next
    End Sub

    Private Sub CargarTextos()
        Try

            ' CurrentRow is Nothing when the grid has no row; the texts then keep their previous
            ' values.
            Dim currentRow As DataGridViewRow = DataGridView1.CurrentRow

            If Not currentRow Is Nothing Then
                txtNomb.Text = Convert.ToString(currentRow.Cells("NOMB").Value)
                lblNUFO.Text = Convert.ToString(currentRow.Cells("NUFO").Value)
                lblIDForm.Text = Convert.ToString(currentRow.Cells("IdForm").Value)
            End If
        Catch ex As Exception
            MessageBox.Show("Error:" & ex.Message)
        End Try
    End Sub

    Private Sub cargarDatos(ByVal criterioBusqueda As String)
        Try

            Dim dal As New Servicios.dataAccessHandler.DALFORMATOS
            ' An empty criterion lists every record; any other text goes to the filtered Listar.
            If criterioBusqueda.Length > 0 Then
                DataGridView1.DataSource = dal.Listar(criterioBusqueda)
            Else
                DataGridView1.DataSource = dal.Listar()
            End If

            ' configurarGrid looks columns up by name, so it runs only after a load that returned
            ' rows; text boxes are locked at the same time.
            If DataGridView1.Rows.Count > 0 Then
                bloquearTextos()
                configurarGrid()
            End If

        Catch ex As Exception

            MessageBox.Show("Error:" & ex.Message)
        End Try
    End Sub
    Private Sub configurarGrid()
        ' The key columns stay in the data for CargarTextos but are hidden from view.
        DataGridView1.Columns("NUFO").Visible = False
        DataGridView1.Columns("idForm").Visible = False

        ' The one visible column fills the whole grid width.
        DataGridView1.Columns("NOMB").Width = DataGridView1.Width
        DataGridView1.Columns("NOMB").HeaderText = "" 'titulo


    End Sub
    ''' <summary>
    ''' Locks the top-level text boxes; desbloquearTextos reverses it for editing.
    ''' </summary>
    Private Sub bloquearTextos()
        For Each ctrl As Control In Me.Controls
            If TypeOf (ctrl) Is TextBox Then
                ctrl.Enabled = False
            End If
        Next
    End Sub
    Private Sub desbloquearTextos()
        For Each ctrl As Control In Me.Controls
            If TypeOf (ctrl) Is TextBox Then
                ctrl.Enabled = True
            End If
        Next
    End Sub


    ''' <summary>
    ''' Every selection change copies the new row into the text box and labels.
    ''' </summary>
    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.SelectionChanged
        CargarTextos()
    End Sub



    Private Sub txtnomb_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNomb.KeyDown
        ' And evaluates both sides; Enter is ignored while modificando is true.
        If e.KeyCode = Keys.Enter And Not modificando Then
            ' Inserts only when no edit is pending and the box has text; otherwise the grid is
            ' just reloaded.
            If anterior Is Nothing And txtNomb.TextLength > 0 Then
                Dim dal As New Servicios.dataAccessHandler.DALFORMATOS
                ' A name that already exists is refused and the box is emptied before any insert.
                If existeFormato(txtNomb.Text) Then
                    MessageBox.Show("Registro ya existe en " & titulo, "Mensaje", MessageBoxButtons.OK)
                    txtNomb.Text = ""
                    txtNomb.Focus()
                    Return
                End If
                If dal.insertar(txtNomb.Text) Then
                    MessageBox.Show("Formato creado con exito")
                Else
                    MessageBox.Show("No se pudo crear el formato")
                End If

            End If

            ' Reloads every record, so the new or unchanged list shows unfiltered.
            cargarDatos("")
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Filters the grid by the text currently typed in the name box.
        cargarDatos(txtNomb.Text)
    End Sub

    Private Sub txtNomb_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtNomb.TextChanged

    End Sub
End Class
