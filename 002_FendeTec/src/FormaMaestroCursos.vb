' Maintains courses in a grid with a name box and a combo, stores them through the DALCURSOS
' data-access class, and prints them through a Crystal report. Selecting a grid row copies it into
' the inputs. Modificar records those values in OLDCURSOS and unlocks the inputs; Aceptar then
' updates when that record has a nonzero NUCU and inserts otherwise. Pressing Enter in either
' input inserts a new course when there is no record in OLDCURSOS and the name is not already
' stored. Each change reloads the grid, which locks the inputs again whenever rows come back.
Imports datos
Imports Servicios.dataAccessHandler
Imports CrystalDecisions.CrystalReports.Engine
Public Class FormaMaestroCursos
    Inherits FormaBaseCRUD

    Private datasource As String = "../../../syverex.mdb"
    Private password As String = "<admin-password>"
    ''' <summary>
    ''' Record of the values being edited, set by Modificar_Click and cleared by Cancelar and
    ''' Limpiar. grabarRegistro passes it as the old values to the update, and Enter only inserts
    ''' while it is Nothing.
    ''' </summary>
    Private OLDCURSOS As CURSOS

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal data_source As String, ByVal clave_admin As String)

        InitializeComponent()
        datasource = data_source
        password = clave_admin
    End Sub

    Private Sub FormaMaestroCursos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The buttons are wired here rather than by Handles clauses, so none of these handlers
        ' runs until the form's Load event has fired.
        AddHandler btnModificar.Click, AddressOf Modificar_Click
        AddHandler btnAceptar.Click, AddressOf Aceptar_Click
        AddHandler btnCancelar.Click, AddressOf Cancelar_Click
        AddHandler btnEliminar.Click, AddressOf Eliminar_Click
        AddHandler btnLimpiar.Click, AddressOf limpiar_Click
        AddHandler btnImprimir.Click, AddressOf Imprimir_Click

    End Sub

    Private Sub Imprimir_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim rIN As New ReportDocument
        rIN.FileName = directorioReportes + "CURSOLIS.rpt"
        Dim dt4 As DataTable = New DataTable
        Dim f As CURSOS
        Dim dalT As New Servicios.dataAccessHandler.DALCURSOS
        Dim lst As List(Of CURSOS)
        ' The whole list is fetched without a filter. An empty result shows a message and returns
        ' before any report window opens.
        lst = dalT.listaCURSOS.ToList
        If lst.Count <> 0 Then
            dt4 = ConvertToDataTable(lst)
            rIN.Load(rIN.FileName)
            rIN.SetDataSource(dt4)
            ' Wrapping each value in Chr(34) makes it a string literal inside the Crystal formula,
            ' so CURSO is stored as "CURSO" and prints as text instead of being parsed as formula
            ' code.
            rIN.DataDefinition.FormulaFields("xcol2").Text = Chr(34) & "CURSO" & Chr(34)
            rIN.DataDefinition.FormulaFields("xcol3").Text = Chr(34) & "GRUPO" & Chr(34)
            rIN.DataDefinition.FormulaFields("centro").Text = Chr(34) & centro & Chr(34)
        Else
            MessageBox.Show("No hay datos para generar reporte", "Mensaje", MessageBoxButtons.OK)
            Exit Sub
        End If
        Dim mform As New FormaReporte(rIN)
        mform.ShowDialog()

    End Sub


    Private Sub Modificar_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' An empty name box means no row is loaded, so there is nothing to edit.
        If txtOCUP.TextLength = 0 Then Exit Sub
        ' The inputs are reloaded from the current row first, so OLDCURSOS matches the stored
        ' record rather than any unsaved typing.
        CargarTextos()
        desbloquearTextos()
        ' Disabling the grid stops selection changes from overwriting the inputs through
        ' CargarTextos while editing.
        DataGridView1.Enabled = False
        OLDCURSOS = New CURSOS
        OLDCURSOS.OCUP = txtOCUP.Text
        OLDCURSOS.SIN = cmbSIN.SelectedItem
        ' A blank label means no row to edit; NUCU stays 0 and grabarRegistro inserts.
        If lblNUCU.Text.Length > 0 Then OLDCURSOS.NUCU = lblNUCU.Text

    End Sub

    Private Sub Cancelar_Click(ByVal sender As Object, ByVal e As EventArgs)
        bloquearTextos()
        DataGridView1.Enabled = True
        ' With OLDCURSOS cleared, both Aceptar and the Enter key go back to inserting.
        OLDCURSOS = Nothing
    End Sub

    Private Sub Eliminar_Click(ByVal sender As Object, ByVal e As EventArgs)
        If txtOCUP.TextLength = 0 Then Exit Sub
        Try
            If MessageBox.Show("Esta seguro de borrar Registro", "Mensaje", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                ' The label text is converted to Integer when it is passed, so a blank label
                ' raises an exception that the Catch below reports.
                eliminarRegistro(lblNUCU.Text)
                limpiarTextos()
                cargarDatos("")
            End If
        Catch ex As Exception
            MessageBox.Show("Error:" & ex.Message)
        End Try
    End Sub

    Private Function eliminarRegistro(ByVal nucu As Integer) As Boolean

        Try
            Dim dalT As New Servicios.dataAccessHandler.DALCURSOS
            dalT.eliminarCURSO(nucu)

        Catch ex As Exception
            Throw
        End Try
        Return False
    End Function

    Private Sub Aceptar_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            grabarRegistro()
            ' After saving, the grid is filtered by the saved name, and then the inputs are
            ' cleared.
            cargarDatos(txtOCUP.Text)
            limpiarTextos()
            DataGridView1.Enabled = True
        Catch ex As Exception
            MessageBox.Show("Error:" & ex.Message)
        End Try
    End Sub

    Private Sub limpiar_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try

            ' Unlocks the inputs and clears OLDCURSOS so the next save inserts a new course.
            ' Existing text is left in place.
            desbloquearTextos()
            txtOCUP.Focus()
            OLDCURSOS = Nothing
        Catch ex As Exception

        End Try
    End Sub

    Private Sub grabarRegistro()
        Dim dalT As New Servicios.dataAccessHandler.DALCURSOS
        Dim CURSON As CURSOS
        Try
            ' Inserts when OLDCURSOS is Nothing or its NUCU is 0, for example after Limpiar or
            ' when Modificar found a blank label. Otherwise it updates, passing the old and new
            ' values.
            If OLDCURSOS Is Nothing OrElse OLDCURSOS.NUCU = 0 Then
                dalT.insertarCURSO(txtOCUP.Text, cmbSIN.SelectedItem)
            Else
                CURSON = New CURSOS
                CURSON.OCUP = txtOCUP.Text
                CURSON.SIN = cmbSIN.SelectedItem
                dalT.modificarCCURSO(OLDCURSOS, CURSON)
            End If

        Catch ex As Exception
            Throw
        End Try

    End Sub
    Private Function existe(ByVal nucu As Integer) As Boolean
        Dim dalT As New Servicios.dataAccessHandler.DALCURSOS
        Return dalT.existe(nucu)
    End Function
    Private Sub limpiarTextos()
        Dim c As Control
        ' Only direct children of the form are visited, so inputs inside containers keep their
        ' values. Comboboxes are left with no selection.
        For Each c In Me.Controls
            If TypeOf c Is TextBox Then
                Dim txtb As TextBox
                txtb = c
                txtb.Text = ""
            End If
            If TypeOf c Is ComboBox Then
                Dim cmb As ComboBox
                cmb = c
                cmb.SelectedIndex = -1
            End If

        Next

    End Sub
    Private Sub CargarTextos()
        ' CurrentRow is Nothing when the grid has no current row, and then the inputs keep their
        ' values.
        Dim row As DataGridViewRow = Me.DataGridView1.CurrentRow
        If row IsNot Nothing Then
            Me.txtOCUP.Text = row.Cells("ocup").Value
            Me.cmbSIN.SelectedItem = row.Cells("sin").Value
            Me.lblNUCU.Text = row.Cells("NUCU").Value
        End If
    End Sub
    Private Sub cargarDatos(ByVal criterioBusqueda As String)
        Try
            Dim dalT As New Servicios.dataAccessHandler.DALCURSOS
            ' A nonempty criterion asks the data layer for matching courses, and an empty one
            ' lists every course.
            If criterioBusqueda.Length > 0 Then
                DataGridView1.DataSource = dalT.listaCURSOS(criterioBusqueda)
            Else
                DataGridView1.DataSource = dalT.listaCURSOS()
            End If

            ' Inputs are locked and columns set up only when rows come back. With zero rows the
            ' inputs stay as they were.
            If DataGridView1.Rows.Count > 0 Then
                bloquearTextos()
                configurarGrid()
            End If

        Catch ex As Exception
            MessageBox.Show("Error:" & ex.Message)
        End Try
    End Sub
    Private Sub configurarGrid()
        ' Only OCUP stays visible, spanning the grid width with no header. This needs NUCU, SIN
        ' and OCUP columns in the bound data.
        DataGridView1.Columns.Item("NUCU").Visible = False
        DataGridView1.Columns.Item("SIN").Visible = False
        DataGridView1.Columns.Item("OCUP").Width = DataGridView1.Width
        DataGridView1.Columns.Item("OCUP").HeaderText = ""

    End Sub

    Private Sub bloquearTextos()
        Dim c As Control
        For Each c In Me.Controls
            If TypeOf c Is TextBox Then c.Enabled = False
            If TypeOf c Is ComboBox Then c.Enabled = False
        Next
    End Sub
    Private Sub desbloquearTextos()
        Dim c As Control

        For Each c In Me.Controls
            If TypeOf c Is TextBox Then c.Enabled = True
            If TypeOf c Is ComboBox Then c.Enabled = True
        Next

    End Sub

    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DataGridView1.SelectionChanged
        ' Also fires when cargarDatos rebinds the grid, so the inputs follow the new current row.
        CargarTextos()
    End Sub

    Private Sub txtocup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtOCUP.KeyDown, cmbSIN.KeyDown
        'Procedimiento para grabar o crear
        If e.KeyCode = Keys.Enter And modificando = False Then
            ' Inserting needs no record in OLDCURSOS and a nonempty name. A name that already
            ' exists is rejected and the box is cleared.
            If OLDCURSOS Is Nothing And txtOCUP.TextLength > 0 Then
                Dim dalT As New Servicios.dataAccessHandler.DALCURSOS
                If existeCurso(txtOCUP.Text) Then
                    MessageBox.Show("Registro ya existe en " & titulo, "Mensaje", MessageBoxButtons.OK)
                    txtOCUP.Text = ""
                    txtOCUP.Focus()

                    Exit Sub
                End If
                If dalT.insertarCURSO(txtOCUP.Text, cmbSIN.SelectedItem) Then
                    MessageBox.Show("Curso creado con exito")
                Else
                    MessageBox.Show("No se pudo crear el curso")
                End If

            End If

            ' After Enter, the grid reloads with every course whether or not an insert happened.
            cargarDatos("")
            Exit Sub
        End If
        If e.KeyCode = Keys.Enter And modificando = False Then
            cargarDatos(txtOCUP.Text)
        End If

    End Sub

    Private Function existeCurso(ByVal OCUP As String) As Boolean
        Dim dalT As New Servicios.dataAccessHandler.DALCURSOS
        ' Checks by course name, unlike existe, which checks by number.
        Return dalT.existe(OCUP)
    End Function


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Filters the grid by the text currently in the name box.
        cargarDatos(txtOCUP.Text)
    End Sub
End Class
