''' <summary>
''' Maintains a list of named CALIFICACION records in a grid form with insert, edit, delete, search
''' and print actions, each going through a new DALCALIFICACION instance. Selecting a grid row
''' copies its name, NUCA and IdCali into a text box and two labels, and those controls feed the
''' edit and delete actions. The field anterior is the shared mode flag: Nothing means a save
''' inserts, and a copy of the selected row means a save modifies that row. Modificar sets it;
''' Aceptar, Cancelar and Limpiar reset it to Nothing.
''' </summary>
Public Class FormaPersonasAdecuadas
    Inherits FormaBaseCRUD
    Dim datasource As String = "../../../syverex.mdb"
    Dim password As String = "CHANGE_ME"
    Private anterior As datos.CALIFICACION


    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Replaces the default data source and password with the caller's values after the designer
    ''' controls exist.
    ''' </summary>
    Public Sub New(ByVal data_source As String, ByVal clave_admin As String)
        InitializeComponent()
        datasource = data_source
        password = clave_admin
    End Sub

    Private Sub FormaPersonasAdecuadas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The base-form buttons are wired here with AddHandler rather than Handles clauses, so
        ' each click handler below runs only after the form has loaded.
        AddHandler btnModificar.Click, AddressOf Modificar_Click
        AddHandler btnAceptar.Click, AddressOf Aceptar_Click
        AddHandler btnCancelar.Click, AddressOf Cancelar_Click
        AddHandler btnEliminar.Click, AddressOf Eliminar_Click
        AddHandler btnLimpiar.Click, AddressOf Limpiar_Click
        AddHandler btnImprimir.Click, AddressOf Imprimir_Click
    End Sub
    ''' <summary>
    ''' When the list is empty, a message is shown and no report dialog opens.
    ''' </summary>
    Private Sub Imprimir_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        rpt.FileName() = directorioReportes & "CALIFLIS.rpt"
        Dim tablaDatos As New DataTable
        Dim ListaBancos As List(Of datos.CALIFICACION)
        Dim oBancos As New Servicios.dataAccessHandler.DALCALIFICACION
        ListaBancos = oBancos.listar.ToList
        If ListaBancos.Count <> 0 Then
            tablaDatos = rutinasComunes.ConvertToDataTable(ListaBancos)
            rpt.Load(rpt.FileName)
            rpt.SetDataSource(tablaDatos)
            ' Crystal formula text must be a string literal, so each value is wrapped in double
            ' quotes; for example, a centro of ABC becomes "ABC".
            rpt.DataDefinition.FormulaFields.Item("xcol2").Text = """Personas adecuadas"""
            rpt.DataDefinition.FormulaFields.Item("centro").Text = """" & rutinasComunes.centro & """"
        Else
            MessageBox.Show("No hay datos para generar reporte", "Mensaje", MessageBoxButtons.OK)
            Return
        End If

        Dim frm As New FormaReporte(rpt)
        frm.ShowDialog()
    End Sub
    Private Sub Limpiar_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Me.txtNomb.Focus()
            anterior = Nothing
        Catch ex As Exception
            MessageBox.Show("Error:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the text box and labels from the current row first, so an edit starts from the
    ''' highlighted record.
    ''' </summary>
    Private Sub Modificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CargarTextos()
        If Me.lblNUCA.Text.Length = 0 OrElse Me.lblIdCali.Text.Length = 0 Then Return
        desbloquearTextos()
        ' The grid is locked so a selection change cannot overwrite the fields while an edit is in
        ' progress; Aceptar and Cancelar unlock it.
        Me.DataGridView1.Enabled = False
        ' Keeps the row's original values; grabarRegistro passes this to modificar as the old
        ' record.
        anterior = New datos.CALIFICACION
        anterior.NOMB = Me.txtNomb.Text
        ' The labels hold the row's numbers; with no row selected the edit stopped above.
        anterior.NUCA = CShort(Me.lblNUCA.Text)
        anterior.IdCali = CInt(Me.lblIdCali.Text)
    End Sub

    Private Sub Cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        bloquearTextos()
        Me.DataGridView1.Enabled = True
        anterior = Nothing
    End Sub
    Private Sub Eliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.txtNomb.TextLength = 0 Then Return
        Try
            If MessageBox.Show("Esta seguro de borrar Registro", "Mensaje", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                ' The label text is converted to Int64 when passed, so an empty or non-numeric
                ' label raises an error that the Catch below shows.
                eliminarRegistro(lblNUCA.Text)

                limpiarTextos()
                ' After a delete, the whole list is reloaded with no filter.
                cargarDatos("")
            End If

        Catch ex As Exception
            MessageBox.Show("Error:" & ex.Message)
        End Try



    End Sub
    Private Function eliminarRegistro(ByVal nufo As Int64) As Boolean
        Try
            Dim oServicio As New Servicios.dataAccessHandler.DALCALIFICACION
            oServicio.eliminar(nufo)
            Return True
        Catch ex As Exception
            Throw
        End Try
    End Function
    Private Sub Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Guardar cambios y retornar al modo de solo visualizacion de datos
        Try

            ' If the save throws, the steps below are skipped, so the grid stays disabled and
            ' anterior keeps its value until Cancelar.
            grabarRegistro()
            ' Filters the grid by the saved name before limpiarTextos empties the text box.
            cargarDatos(Me.txtNomb.Text)
            limpiarTextos()
            Me.DataGridView1.Enabled = True
            anterior = Nothing
        Catch ex As Exception
            MessageBox.Show("Error:" & ex.Message)
        End Try
    End Sub
    Private Sub grabarRegistro()
        Try

            Dim oServicio As New Servicios.dataAccessHandler.DALCALIFICACION
            ' Nothing means no edit was started, so the typed name is inserted as a new record.
            If IsNothing(anterior) Then
                oServicio.insertar(txtNomb.Text)
            Else
                Dim calificacionACT As New datos.CALIFICACION
                calificacionACT.NOMB = txtNomb.Text

                oServicio.modificar(anterior, calificacionACT)
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' The overload is chosen by argument type: a number checks by NUCA, and a string checks by
    ''' name.
    ''' </summary>
    Private Function existeFormato(ByVal nuca As Int64) As Boolean
        Dim oServicio As New Servicios.dataAccessHandler.DALCALIFICACION
        Return oServicio.existe(nuca)
    End Function
    Private Function existeFormato(ByVal nomb As String) As Boolean
        Dim oServicio As New Servicios.dataAccessHandler.DALCALIFICACION
        Return oServicio.existe(nomb)
    End Function
    Private Sub limpiarTextos()
        ' Clears only controls placed directly on the form, and it empties every label as well,
        ' including lblNUCA and lblIdCali.
        For Each c As Control In Me.Controls
            If TypeOf c Is TextBox Then
                Dim txtb As TextBox = CType(c, TextBox)
                txtb.Text = ""
            End If
            If TypeOf c Is Label Then
                Dim lbl As Label = CType(c, Label)
                lbl.Text = ""
            End If
        Next

    End Sub
    Private Sub CargarTextos()
        Try
            Dim fila As DataGridViewRow = Me.DataGridView1.CurrentRow
            ' With no current row, the fields keep their previous values.
            If Not IsNothing(fila) Then
                txtNomb.Text = CStr(fila.Cells("NOMB").Value)
                lblNUCA.Text = CStr(fila.Cells("NUCA").Value)
                lblIdCali.Text = CStr(fila.Cells("IdCali").Value)
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' An empty criterion lists everything. Errors are shown, leaving the grid on its previous
    ''' source.
    ''' </summary>
    Private Sub cargarDatos(ByVal criterioBusqueda As String)
        Try
            Dim oServicio As New Servicios.dataAccessHandler.DALCALIFICACION
            If criterioBusqueda.Length > 0 Then
                Me.DataGridView1.DataSource = oServicio.listar(criterioBusqueda)
            Else
                Me.DataGridView1.DataSource = oServicio.listar
            End If


            ' When the result is empty, the text boxes keep their enabled state and the column
            ' setup is skipped.
            If Me.DataGridView1.Rows.Count > 0 Then
                bloquearTextos()
                configurarGrid()
            End If
        Catch ex As Exception
            MessageBox.Show("Error:" & ex.Message)
        End Try


    End Sub
    Private Sub configurarGrid()
        DataGridView1.Columns("NUCA").Visible = False
        DataGridView1.Columns("IdCali").Visible = False
        ' The name column is the only visible one and takes the grid's full width.
        DataGridView1.Columns("NOMB").Width = DataGridView1.Width
        DataGridView1.Columns("NOMB").HeaderText = ""
    End Sub
    Private Sub bloquearTextos()

        For Each c As Control In Me.Controls
            If TypeOf c Is TextBox Then
                c.Enabled = False
            End If
        Next
    End Sub
    Private Sub desbloquearTextos()

        For Each c As Control In Me.Controls
            If TypeOf c Is TextBox Then
                c.Enabled = True
            End If
        Next
    End Sub
    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.SelectionChanged
        CargarTextos()
    End Sub

    Private Sub txtnomb_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNomb.KeyDown
        ' Enter only inserts when no edit is active; otherwise, or with an empty box, it just
        ' reloads the full list.
        If e.KeyCode = Keys.Enter And Not modificando Then

            'insertar nuevo registro
            If IsNothing(anterior) And txtNomb.TextLength > 0 Then
                Dim oServicio As New Servicios.dataAccessHandler.DALCALIFICACION
                ' A duplicate name clears the box and returns before the list is reloaded.
                If existeFormato(Me.txtNomb.Text) Then
                    MessageBox.Show("Registro ya existe en " & titulo, "Mensaje", MessageBoxButtons.OK)
                    Me.txtNomb.Text = ""
                    Me.txtNomb.Focus()
                    Return
                End If
                ' insertar reports success as a Boolean, which picks the message shown.
                If oServicio.insertar(Me.txtNomb.Text) Then
                    MessageBox.Show("Registro creado con éxito")
                Else
                    MessageBox.Show("No se pudo crear el registro")
                End If
            End If
            cargarDatos("")
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Searches with the current text; an empty box lists every record.
        cargarDatos(Me.txtNomb.Text)
    End Sub

    Private Sub txtNomb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNomb.TextChanged

    End Sub
End Class
