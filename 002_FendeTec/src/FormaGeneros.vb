''' <summary>
''' Maintains the genre records of one genre type, held in _tipoGenero, which filters every listing,
''' insert and report through the DALGENECINE data-access class. Selecting a grid row fills the name
''' box and the hidden NUGE/IdGene labels. Modificar copies that row into anterior and unlocks the
''' text boxes. Aceptar then saves through grabarRegistro, which inserts when anterior is Nothing
''' and modifies otherwise, and reloads the grid. Cancelar and Limpiar drop the copy. Pressing Enter
''' in the name box takes a quicker path that checks for a duplicate and inserts at once.
''' </summary>
Public Class FormaGeneros : Inherits FormaBaseCRUD
    ''' <summary>
    ''' The third constructor replaces these two fields with its arguments.
    ''' </summary>
    Dim datasource As String = "../../../syverex.mdb"
    Dim password As String = "<ADMIN_PASSWORD>"
    ''' <summary>
    ''' Copy of the genre being edited (name, NUGE, IdGene). Nothing means no edit is in progress,
    ''' which makes grabarRegistro insert and lets the Enter key path insert.
    ''' </summary>
    Private anterior As datos.GENECINE
    ''' <summary>
    ''' Genre type passed to every list, insert and existence call, and written to TIPO on modify.
    ''' It stays 0 unless the second constructor sets it.
    ''' </summary>
    Private _tipoGenero As Integer = 0

    Public Sub New()

        ' Llamada necesaria para definir el diseñador.
        InitializeComponent()
        lblTitulo.ImageIndex = 0
        lblTitulo.Text = "Generos"
        Me.Text = "Generos"
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    ''' <summary>
    ''' One number serves as both the title image index and the genre type, so genero 2 shows image
    ''' 2 and lists only type-2 genres.
    ''' </summary>
    Public Sub New(ByVal genero As Integer, ByVal titulo As String)
        ' Llamada necesaria para definir el diseñador.
        InitializeComponent()
        lblTitulo.ImageIndex = genero
        lblTitulo.Text = titulo
        Me.Text = titulo
        _tipoGenero = genero
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub


    ''' <summary>
    ''' This overload leaves the title text and _tipoGenero at their defaults.
    ''' </summary>
    Public Sub New(ByVal data_source As String, ByVal clave_admin As String)
        ' Llamada necesaria para definir el diseñador.
        InitializeComponent()
        Me.datasource = data_source
        Me.password = clave_admin
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub
    ''' <summary>
    ''' The button Click handlers are attached here when the form loads, not through Handles
    ''' clauses.
    ''' </summary>
    Private Sub FormaGeneros_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        AddHandler btnModificar.Click, AddressOf Modificar_Click
        AddHandler btnAceptar.Click, AddressOf Aceptar_Click
        AddHandler btnCancelar.Click, AddressOf Cancelar_Click
        AddHandler btnEliminar.Click, AddressOf Eliminar_Click
        AddHandler btnLimpiar.Click, AddressOf Limpiar_Click
        AddHandler btnImprimir.Click, AddressOf Imprimir_Click

    End Sub


    Private Sub Imprimir_Click(sender As System.Object, e As System.EventArgs)
        Dim myReportDocument As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        ' The path is a plain concatenation, so directorioReportes must end with a path separator.
        myReportDocument.FileName = rutinasComunes.directorioReportes & "GENELLIS.rpt"
        Dim data As DataTable = New DataTable()
        Dim myForm As FormaReporte

        Dim Tabla As List(Of datos.VGenecine)
        Dim dal = New Servicios.dataAccessHandler.DALGENECINE
        ' Lists every genre of the current type, ignoring any search criterion shown in the grid.
        Tabla = dal.listar(_tipoGenero).ToList

        ' With no rows the document is disposed before any report file is loaded, and no viewer
        ' opens.
        If Tabla.Count = 0 Then
            MessageBox.Show("No hay datos para generar reporte", "Mensaje", MessageBoxButtons.OK)
            myReportDocument.Dispose()
            Exit Sub
        End If

        ' The generic list is converted to a DataTable so SetDataSource receives tabular data.
        data = rutinasComunes.ConvertToDataTable(Of datos.VGenecine)(Tabla)
        myReportDocument.Load(myReportDocument.FileName)
        myReportDocument.SetDataSource(data)
        ' Formula text is parsed as a Crystal formula, so the value is wrapped in quote characters
        ' ("""" yields one quote) to make it a string literal. A title of Generos becomes
        ' "Generos".
        myReportDocument.DataDefinition.FormulaFields("xcol2").Text = """" & Me.Text & """"
        myReportDocument.DataDefinition.FormulaFields("centro").Text = """" & rutinasComunes.centro & """"
        myForm = New FormaReporte(myReportDocument)
        myForm.ShowDialog()
        myForm.Dispose()

    End Sub

    Private Sub Modificar_Click(sender As System.Object, e As System.EventArgs)
        'abre un nuevo record para capturar datos
        If txtNomb.TextLength = 0 Then Exit Sub
        ' Reloads from the current row so the edit starts from the grid's values, not from
        ' whatever was typed.
        CargarTextos()
        desbloquearTextos()
        ' With the grid disabled, selection changes cannot fire CargarTextos and overwrite the
        ' fields during the edit.
        DataGridView1.Enabled = False
        anterior = New datos.GENECINE
        anterior.NOMB = Me.txtNomb.Text
        ' CargarTextos fills the labels from the current grid row. When they are blank there is no
        ' row to edit, so anterior is left empty and grabarRegistro inserts.
        If Me.lblNUGE.Text.Length = 0 Then
            anterior = Nothing
        Else
            ' CInt throws on a non-numeric label. This handler has no Catch, so the exception
            ' leaves the handler.
            anterior.NUGE = CInt(Me.lblNUGE.Text)
            anterior.IdGene = CInt(Me.lblIdGene.Text)
        End If


    End Sub

    Private Sub Cancelar_Click(sender As System.Object, e As System.EventArgs)
        'cancela el marco actual 
        bloquearTextos()
        ' Re-enabling the grid and clearing anterior means the next Aceptar inserts instead of
        ' modifying.
        DataGridView1.Enabled = True
        anterior = Nothing
    End Sub

    Private Sub Eliminar_Click(sender As System.Object, e As System.EventArgs)
        ' An empty name means no row has been loaded into the fields.
        If txtNomb.TextLength = 0 Then Exit Sub
        Try
            If MessageBox.Show("Esta seguro de borrar Registro", "Mensaje", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                ' The key comes from the label CargarTextos filled. CLng on a blank label throws,
                ' and the Catch below shows the error.
                eliminarRegistro(CLng(Me.lblNUGE.Text))
                limpiarTextos()
                cargarDatos("")
            End If
        Catch ex As Exception
            MessageBox.Show("Error:" & ex.Message)
        End Try
    End Sub

    Private Function eliminarRegistro(ByVal nuge As Long) As Boolean
        Try
            Dim dal As New Servicios.dataAccessHandler.DALGENECINE
            dal.eliminar(nuge)
            eliminarRegistro = True
        Catch ex As Exception
            ' Rethrows the original exception so the caller's handler shows its message.
            Throw
        End Try
    End Function

    Private Sub Aceptar_Click(sender As System.Object, e As System.EventArgs)
        'guarda el marco que esta en proceso de creacion
        Try
            ' If saving throws, the reload and clear steps are skipped and anterior is kept, so
            ' the edit stays open. On success the grid is filtered by the saved name.
            grabarRegistro()
            cargarDatos(txtNomb.Text)
            limpiarTextos()
            DataGridView1.Enabled = True
            anterior = Nothing
        Catch ex As Exception
            MessageBox.Show("Error:" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' With anterior Nothing (no edit in progress) the typed name is inserted; otherwise the genre
    ''' in the snapshot is modified.
    ''' </summary>
    Private Sub grabarRegistro()
        Try
            Dim dal As New Servicios.dataAccessHandler.DALGENECINE

            If anterior Is Nothing Then
                ' nuevo record
                dal.insertar(txtNomb.Text, _tipoGenero)
            Else
                ' CAMBIO DE DATOS
                Dim genero As New datos.GENECINE
                genero.NOMB = Me.txtNomb.Text
                genero.TIPO = _tipoGenero
                ' NUGE is read from the label, so the modified record keeps its key. The old
                ' values, including IdGene, travel in anterior.
                genero.NUGE = CInt(Me.lblNUGE.Text)
                dal.modificar(anterior, genero)

            End If
        Catch ex As Exception
            Throw
        End Try

    End Sub

    Private Function existeFormato(ByVal nuge As Long) As Boolean
        Dim rfa As New Servicios.dataAccessHandler.DALGENECINE
        Return rfa.existe(nuge)

    End Function

    ''' <summary>
    ''' Checks by name within one type. The Enter key path uses it to reject duplicates before
    ''' inserting.
    ''' </summary>
    Private Function existeFormato(ByVal nomb As String, ByVal tipo As Integer) As Boolean
        Dim rfa As New Servicios.dataAccessHandler.DALGENECINE
        Return rfa.existe(nomb, tipo)

    End Function

    Private Sub limpiarTextos()
        ' Only direct children of the form are visited. Every TextBox and Label found there is
        ' blanked, including lblNUGE and lblIdGene.
        For Each control As Control In Me.Controls
            If TypeOf control Is TextBox Then
                Dim TextBox As TextBox = control
                TextBox.Text = ""
            End If
            If TypeOf control Is Label Then
                Dim lbl As Label = control
                lbl.Text = ""
            End If
        Next
    End Sub


    Private Sub Limpiar_Click(sender As System.Object, e As System.EventArgs)
        Try

            ' Leaves the text as it is. It only ends any edit, so Enter or Aceptar will insert.
            txtNomb.Focus()
            anterior = Nothing
        Catch ex As Exception
            MessageBox.Show("Error:" & ex.Message)
        End Try
    End Sub


    Private Sub CargarTextos()
        Try
            Dim rw As DataGridViewRow = DataGridView1.CurrentRow
            ' CurrentRow is Nothing when the grid has no rows, and the fields then keep their
            ' previous values.
            If rw Is Nothing Then Exit Sub
            ' Obtiene desde el datagrid la fila activa.
            With rw
                ' If any cell value cannot convert to text, the empty Catch swallows the error and
                ' the fields after it keep their old values.
                txtNomb.Text = .Cells("NOMB").Value
                lblNUGE.Text = .Cells("NUGE").Value
                lblIdGene.Text = .Cells("IdGene").Value
            End With
        Catch ex As Exception
        End Try

    End Sub

    Private Sub cargarDatos(ByVal criterioBusqueda As String)
        'Carga datos para poder seleccionar
        Try
            Dim dal As New Servicios.dataAccessHandler.DALGENECINE

            ' A non-empty criterion uses the filtered overload. An empty one lists the whole type.
            If criterioBusqueda.Length > 0 Then
                DataGridView1.DataSource = dal.listar(criterioBusqueda, _tipoGenero)
            Else
                DataGridView1.DataSource = dal.listar(_tipoGenero)
            End If
            ' When the result is empty, the text boxes are not locked and the columns are not
            ' configured.
            If DataGridView1.Rows.Count > 0 Then
                bloquearTextos()
                configurarGrid()
            End If
        Catch ex As Exception
            MessageBox.Show("Error:" & ex.Message)
        End Try
    End Sub

    Private Sub configurarGrid()
        ' para ocultar o agregar columnas en el datagrid 
        DataGridView1.Columns("NUGE").Visible = False
        DataGridView1.Columns("IdGene").Visible = False
        DataGridView1.Columns("TIPO").Visible = False
        ' Only NOMB stays visible, stretched to the grid width with no header text.
        DataGridView1.Columns("NOMB").Width = DataGridView1.Width
        DataGridView1.Columns("NOMB").HeaderText = ""
    End Sub

    Private Sub bloquearTextos()
        ' Disables only text boxes that are direct children of the form. Labels and the grid are
        ' untouched.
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

    ''' <summary>
    ''' Any selection change, including one caused by rebinding DataSource in cargarDatos, refreshes
    ''' the name box and labels.
    ''' </summary>
    Private Sub DataGridView1_SelectionChanged(sender As Object, e As System.EventArgs) Handles DataGridView1.SelectionChanged
        'cargando datos ala memoria de la grilla
        CargarTextos()
    End Sub

    Private Sub txtnomb_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtNomb.KeyDown

        If e.KeyCode = Keys.Enter And modificando = False Then
            ' Inserts directly, without Modificar/Aceptar, only when no edit copy exists and a
            ' name was typed.
            If anterior Is Nothing And txtNomb.TextLength > 0 Then

                Dim dal As New Servicios.dataAccessHandler.DALGENECINE
                ' A name that already exists in this type is rejected and the box is cleared,
                ' skipping the reload.
                If existeFormato(txtNomb.Text, _tipoGenero) Then
                    MessageBox.Show("Registro ya existe en " & Me.titulo, "Mensaje", MessageBoxButtons.OK)
                    txtNomb.Text = ""
                    txtNomb.Focus()
                    Exit Sub
                End If

                ' insertar reports success as a Boolean, and each outcome gets its own message.
                If dal.insertar(txtNomb.Text, _tipoGenero) Then
                    MessageBox.Show("Registro creado con exito", "Mensaje", MessageBoxButtons.OK)
                Else
                    MessageBox.Show("No se pudo crear el registro", "Mensaje", MessageBoxButtons.OK)
                End If


            End If
            ' The full list is reloaded after every Enter, even when nothing was inserted.
            cargarDatos("")
        End If
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Filters the grid by the typed name through the criterion overload.
        cargarDatos(Me.txtNomb.Text)
    End Sub

    Private Sub txtNomb_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtNomb.TextChanged

    End Sub


End Class
