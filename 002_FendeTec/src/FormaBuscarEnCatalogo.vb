Imports System.Windows.Forms
Imports Servicios.dataAccessHandler
''' <summary>
''' Builds a book search condition step by step from controls created at run time in the left panel.
''' Each choice or typed value disables its control, appends its value to lblCriterios (the
''' condition text sent to the search) and its display text to ultimoTextoCriterio, then adds the
''' next control right below it.
''' </summary>
Public Class FormaBuscarEnCatalogo

    ''' <summary>
    ''' Last comparison operator chosen; when it is "LIKE", typed text values are wrapped as
    ''' '%text%' instead of 'text'.
    ''' </summary>
    Private ultimoOperando As String = ""

    Private Sub FormaBuscarEnCatalogo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        campoDeArranque()
    End Sub

    ''' <summary>
    ''' Resets the builder to its first step; runs on load and again from Button1_Click after the
    ''' panel's controls are cleared, so each chain starts from one field combo at (10,10).
    ''' </summary>
    Private Sub campoDeArranque()
        Dim ubicacion As New System.Drawing.Point
        ubicacion.X = 10
        ubicacion.Y = 10
        crearCombo(ubicacion)
        lblCriterios.Text = String.Empty
        lblNroRegistros.Text = ""
        DataGridView1.DataSource = Nothing
        textoCriterios.Text = ""
        ' Clearing the readable text of the criterion in progress keeps the previous search's text
        ' out of the history box.
        ultimoTextoCriterio = ""
        AddHandler textoCriterios.Paint, AddressOf rutinasComunes.colocarFondoConLeyenda
    End Sub

    ''' <summary>
    ''' Creates the first field combo from DALCAMPOSBUSQUEDA, where COLU is the text appended to the
    ''' condition and NOMB is what the user reads. Neither crearCombo overload sets a Name, so a
    ''' field choice falls to the Case Else branch that offers operators.
    ''' </summary>
    Private Sub crearCombo(ubicacion As Point)
        Dim cmb As New ComboBox
        Dim dalCampos As New Servicios.dataAccessHandler.DALCAMPOSBUSQUEDA
        Dim query As List(Of datos.custom.CAMPOSBUSQUEDA)
        query = dalCampos.listar().ToList()
        cmb.DataSource = query
        cmb.ValueMember = "COLU"
        cmb.DisplayMember = "NOMB"
        cmb.SelectedText = "Elija el Campo"
        cmb.Location = ubicacion
        ' Width leaves a 40-pixel margin against the panel's right edge; the value combos below
        ' use the same rule.
        cmb.Width = SplitContainer2.Panel1.Width - 40
        SplitContainer2.Panel1.Controls.Add(cmb)
        AddHandler cmb.SelectionChangeCommitted, AddressOf ComboBox_SelectionChangeCommitted
    End Sub
    ''' <summary>
    ''' Field combo for a later criterion, placed under the control that finished the previous one
    ''' (its Y is that control's bottom edge), so the chain grows downward.
    ''' </summary>
    Private Sub crearCombo(control As Control)
        Dim cmb As New ComboBox
        Dim dalCampos As New Servicios.dataAccessHandler.DALCAMPOSBUSQUEDA
        Dim query As List(Of datos.custom.CAMPOSBUSQUEDA)
        query = dalCampos.listar().ToList()
        cmb.DataSource = query
        cmb.ValueMember = "COLU"
        cmb.DisplayMember = "NOMB"
        Dim ubicacion As New System.Drawing.Point
        ubicacion.X = control.Location.X
        ubicacion.Y = control.Location.Y + control.Height
        cmb.Location = ubicacion
        cmb.Width = SplitContainer2.Panel1.Width - 40
        SplitContainer2.Panel1.Controls.Add(cmb)
        AddHandler cmb.SelectionChangeCommitted, AddressOf ComboBox_SelectionChangeCommitted
    End Sub

    ''' <summary>
    ''' Adds the connector list from DALCAMPOSCONDICIONBUSQUEDA once a value is complete;
    ''' ComboBoxOperandos_SelectionChangeCommitted then either starts a new criterion or, for
    ''' "NONE", ends the chain.
    ''' </summary>
    Private Sub crearComboOperandos(control As Control)
        Dim cmb As New ComboBox
        Dim dalCampos As New Servicios.dataAccessHandler.DALCAMPOSCONDICIONBUSQUEDA
        Dim query As List(Of datos.custom.CAMPOSCONDICIONBUSQUEDA)
        query = dalCampos.listar().ToList()
        cmb.DataSource = query
        cmb.ValueMember = "COLU"
        cmb.DisplayMember = "NOMB"
        Dim ubicacion As New System.Drawing.Point
        ubicacion.X = control.Location.X
        ubicacion.Y = control.Location.Y + control.Height
        ' Operator and connector combos take the width of the control above them instead of the
        ' panel width.
        cmb.Width = control.Width
        cmb.Location = ubicacion
        SplitContainer2.Panel1.Controls.Add(cmb)
        AddHandler cmb.SelectionChangeCommitted, AddressOf ComboBoxOperandos_SelectionChangeCommitted
    End Sub

    ''' <summary>
    ''' Adds the comparison operator list; ComboBoxOperadores_SelectionChangeCommitted appends the
    ''' chosen COLU value and then picks the value control from the field's display text.
    ''' </summary>
    Private Sub crearComboOperadores(control As Control)
        Dim cmb As New ComboBox
        Dim dalCampos As New Servicios.dataAccessHandler.DALOPERADORES
        Dim query As List(Of datos.custom.OPERADORES)
        query = dalCampos.listar().ToList()
        cmb.DataSource = query
        cmb.ValueMember = "COLU"
        cmb.DisplayMember = "NOMB"
        Dim ubicacion As New System.Drawing.Point
        ubicacion.X = control.Location.X
        ubicacion.Y = control.Location.Y + control.Height
        cmb.Width = control.Width
        cmb.Location = ubicacion
        SplitContainer2.Panel1.Controls.Add(cmb)
        AddHandler cmb.SelectionChangeCommitted, AddressOf ComboBoxOperadores_SelectionChangeCommitted
    End Sub

    Private Sub crearComboIdioma(control As Control)
        Dim cmb As New ComboBox
        Dim dalCampos As New Servicios.dataAccessHandler.DALIDIOMAS
        Dim query As List(Of datos.IDIOMAS)
        query = dalCampos.listar().ToList()
        cmb.DataSource = query
        cmb.ValueMember = "NUID"
        cmb.DisplayMember = "NOMB"
        ' The Name is the key ComboBox_SelectionChangeCommitted switches on to know a value was
        ' chosen and a connector list should follow.
        cmb.Name = "cmbIdioma"
        Dim ubicacion As New System.Drawing.Point
        ubicacion.X = control.Location.X
        ubicacion.Y = control.Location.Y + control.Height
        cmb.Location = ubicacion
        cmb.Width = SplitContainer2.Panel1.Width - 40
        SplitContainer2.Panel1.Controls.Add(cmb)
        AddHandler cmb.SelectionChangeCommitted, AddressOf ComboBox_SelectionChangeCommitted
    End Sub
    ''' <summary>
    ''' Lists material types; the chosen type decides whether a form list is offered before the
    ''' connector (see the cmbTipoMaterial case).
    ''' </summary>
    Private Sub crearComboTipoMaterial(control As Control)
        Dim cmb As New ComboBox
        Dim dalCampos As New Servicios.dataAccessHandler.DALTIPOMATERIAL
        Dim query As List(Of datos.TIPOMATERIAL)
        query = dalCampos.listar().ToList()
        cmb.DataSource = query
        ' ValueMember is "tipo" here, not COLU or NUID; the handler compares this value with 2 and
        ' 5.
        cmb.ValueMember = "tipo"
        cmb.DisplayMember = "NOMB"
        cmb.Name = "cmbTipoMaterial"
        Dim ubicacion As New System.Drawing.Point
        ubicacion.X = control.Location.X
        ubicacion.Y = control.Location.Y + control.Height
        cmb.Location = ubicacion
        cmb.Width = SplitContainer2.Panel1.Width - 40
        SplitContainer2.Panel1.Controls.Add(cmb)
        AddHandler cmb.SelectionChangeCommitted, AddressOf ComboBox_SelectionChangeCommitted
    End Sub

    ''' <summary>
    ''' Lists the forms of the given material type. A failed load is swallowed, and since the Add
    ''' sits inside the Try, no combo appears and the chain stops at the type combo.
    ''' </summary>
    Private Sub crearComboForm(tipo As Integer, control As Control)
        Dim cmb As New ComboBox
        Dim ls2 As New List(Of datos.FORM)
        Dim d As New Servicios.dataAccessHandler.DALFORM
        Try
            ls2 = d.listar(tipo)
            cmb.DataSource = ls2
            cmb.DisplayMember = "NOMB"
            cmb.ValueMember = "NUFO"
            cmb.Name = "cmbForm"
            Dim ubicacion As New System.Drawing.Point
            ubicacion.X = control.Location.X
            ubicacion.Y = control.Location.Y + control.Height
            cmb.Location = ubicacion
            cmb.Width = SplitContainer2.Panel1.Width - 40
            SplitContainer2.Panel1.Controls.Add(cmb)
            AddHandler cmb.SelectionChangeCommitted, AddressOf ComboBox_SelectionChangeCommitted
        Catch ex As Exception
        End Try
        ' With no item selected, the user must actively pick a form to raise
        ' SelectionChangeCommitted.
        cmb.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Lists qualifications; unlike the form and genre loaders, a load error is rethrown out of the
    ''' event handler that called this method.
    ''' </summary>
    Private Sub crearComboAdecuadoPara(control As Control)
        Dim cmb As New ComboBox
        Try
            Dim ls2 As New List(Of datos.CALIFICACION)
            Dim calDal As New Servicios.dataAccessHandler.DALCALIFICACION
            ls2 = calDal.listar()
            cmb.DataSource = ls2
            cmb.DisplayMember = "NOMB"
            cmb.ValueMember = "NUCA"
        Catch ex As Exception
            Throw
        End Try
        cmb.Name = "cmbPUBL"
        Dim ubicacion As New System.Drawing.Point
        ubicacion.X = control.Location.X
        ubicacion.Y = control.Location.Y + control.Height
        cmb.Location = ubicacion
        cmb.Width = SplitContainer2.Panel1.Width - 40
        SplitContainer2.Panel1.Controls.Add(cmb)
        AddHandler cmb.SelectionChangeCommitted, AddressOf ComboBox_SelectionChangeCommitted
        cmb.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Lists genres filtered by the two numbers passed from the operator handler, e.g. (3, 5) for
    ''' the music genre field; a load error leaves the combo empty, but it is still added.
    ''' </summary>
    Private Sub crearComboGene(tipo As Integer, forma As Integer, control As Control)
        Dim cmb As New ComboBox
        Dim ls2 As New List(Of datos.GENECINE)
        Dim d As New Servicios.dataAccessHandler.DALGENECINE
        Try
            ls2 = d.listar(tipo, forma)
            cmb.DataSource = ls2
            cmb.DisplayMember = "NOMB"
            cmb.ValueMember = "NUGE"
        Catch ex As Exception
        End Try
        cmb.SelectedIndex = -1
        cmb.Name = "cmbGene"
        Dim ubicacion As New System.Drawing.Point
        ubicacion.X = control.Location.X
        ubicacion.Y = control.Location.Y + control.Height
        cmb.Location = ubicacion
        cmb.Width = SplitContainer2.Panel1.Width - 40
        SplitContainer2.Panel1.Controls.Add(cmb)
        AddHandler cmb.SelectionChangeCommitted, AddressOf ComboBox_SelectionChangeCommitted
        cmb.SelectedIndex = -1
    End Sub


    ''' <summary>
    ''' Adds the free-text value box under the control above, borrowing that control's width.
    ''' </summary>
    Private Sub creartextbox(control As Control)
        Dim txt As New TextBox
        Dim ubicacion As New System.Drawing.Point
        ubicacion.X = control.Location.X
        ubicacion.Y = control.Location.Y + control.Height
        txt.Location = ubicacion
        txt.Width = control.Width
        ' A field combo renamed "SIGNATURA" marks the box, so Enter or losing focus fills the ?, #
        ' and ! markers instead of appending a value.
        If UCase(control.Name) = "SIGNATURA" Then
            txt.Tag = "SIGNATURA"
        End If
        SplitContainer2.Panel1.Controls.Add(txt)
        ' TextChanged adds the connector list on the first typed character; KeyDown (Enter) and
        ' LostFocus both commit the text, and the Tag set on commit stops a second commit.
        AddHandler txt.TextChanged, AddressOf TextBox_TextChanged
        AddHandler txt.KeyDown, AddressOf TextBox_KeyDown
        AddHandler txt.LostFocus, AddressOf TextBox1_LostFocus
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Handles every field and value combo. The first value starts lblCriterios without a leading
    ''' space; later ones are joined with a space, and a form value is joined as a separate " and
    ''' Form=" condition.
    ''' </summary>
    Private Sub ComboBox_SelectionChangeCommitted(sender As Object, e As EventArgs)
        Dim combo As ComboBox = CType(sender, ComboBox)
        If combo.SelectedIndex <> -1 Then
            If Len(lblCriterios.Text) = 0 Then
                lblCriterios.Text = combo.SelectedValue
            Else
                If combo.Name = "cmbForm" Then
                    lblCriterios.Text &= " and Form=" & combo.SelectedValue
                Else
                    lblCriterios.Text &= " " & combo.SelectedValue
                End If
            End If
            ' Memo and note fields skip the operator step: LIKE is written at once, and the combo
            ' is renamed to its value so the Select Case below opens a text box.
            If CStr(combo.SelectedValue) = "CONTMEMO" Or CStr(combo.SelectedValue) = "NOTA" Then
                lblCriterios.Text &= " LIKE"
                ultimoTextoCriterio &= " LIKE"
                ultimoOperando = "LIKE"
                combo.Name = combo.SelectedValue
            End If
            ' Matched on the display text, in any letter case, so any field shown starting with
            ' "SIGNAT" gets the signature box.
            If UCase(combo.GetItemText(combo.SelectedItem)) Like "SIGNAT*" Then
                combo.Name = "SIGNATURA"
            End If
            ' Whatever readable text has built up since the last combo choice is written to the
            ' history box as one line, then replaced by this combo's display text; on the very
            ' first choice that line is empty.
            textoCriterios.Text &= ultimoTextoCriterio & vbCrLf
            ultimoTextoCriterio = combo.Text
            ' Disabled so the step cannot be chosen again; changing an earlier step means clearing
            ' everything with Button1_Click.
            combo.Enabled = False
            ' The Name decides the next control: value combos lead to connectors, text fields to a
            ' text box, and an unnamed field combo (Case Else) to the operator list.
            Select Case combo.Name
                Case "cmbIdioma"
                    crearComboOperandos(combo)
                Case "cmbPUBL"
                    crearComboOperandos(combo)
                Case "cmbGene"
                    crearComboOperandos(combo)
                Case "cmbTipoMaterial"
                    ' Types 2 and 5 go straight to the connector; any other type, e.g. 1, first
                    ' offers the forms of that type through crearComboForm(1, combo).
                    If combo.SelectedValue <> 2 And combo.SelectedValue <> 5 Then
                        crearComboForm(combo.SelectedValue, combo)
                    Else
                        crearComboOperandos(combo)
                    End If
                Case "cmbForm"
                    crearComboOperandos(combo)
                Case "CONTMEMO"
                    creartextbox(combo)
                Case "NOTA"
                    creartextbox(combo)
                Case "SIGNATURA"
                    creartextbox(combo)
                Case Else
                    crearComboOperadores(combo)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' After an operator, the value control is chosen by searching the field's readable text, which
    ''' ultimoTextoCriterio still holds at this point.
    ''' </summary>
    Private Sub ComboBoxOperadores_SelectionChangeCommitted(sender As Object, e As EventArgs)
        Dim combo As ComboBox = CType(sender, ComboBox)
        If combo.SelectedIndex <> -1 Then
            Dim cmbTemp As ComboBox = CType(sender, ComboBox)
            lblCriterios.Text &= " " & combo.SelectedValue
            ultimoTextoCriterio &= " " & combo.SelectedValue
            ultimoOperando = combo.SelectedValue
            combo.Enabled = False
            ' Select Case True takes the first matching Case, so a field text containing both
            ' "Tipo" and "Adecuado para" gets the material type list; anything unmatched gets a
            ' free-text box.
            Select Case True
                Case ultimoTextoCriterio.Contains("Idioma")
                    crearComboIdioma(combo)
                Case ultimoTextoCriterio.Contains("Tipo")
                    crearComboTipoMaterial(combo)
                Case ultimoTextoCriterio.Contains("Adecuado para")
                    crearComboAdecuadoPara(combo)
                Case ultimoTextoCriterio.Contains("Genero Literario")
                    crearComboGene(0, 1, combo)
                Case ultimoTextoCriterio.Contains("Genero Musical")
                    crearComboGene(3, 5, combo)
                Case ultimoTextoCriterio.Contains("Genero Cinematográfico")
                    crearComboGene(2, 0, combo)
                Case Else
                    creartextbox(combo)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Connector choice. A value other than "NONE" is appended and a new field combo starts the
    ''' next criterion below; "NONE" leaves the combo enabled and adds nothing, so the condition
    ''' ends there.
    ''' </summary>
    Private Sub ComboBoxOperandos_SelectionChangeCommitted(sender As Object, e As EventArgs)
        Dim combo As ComboBox = CType(sender, ComboBox)
        If combo.SelectedIndex <> -1 Then
            If combo.SelectedValue <> "NONE" Then
                lblCriterios.Text &= " " & combo.SelectedValue
                ultimoTextoCriterio &= " " & combo.Text
                combo.Enabled = False
                crearCombo(combo)
            End If
        End If
    End Sub

#Region "box"


    ''' <summary>
    ''' Adds the connector list under the box once it first holds text.
    ''' </summary>
    Private Sub TextBox_TextChanged(sender As Object, e As EventArgs)
        Dim txt As TextBox = CType(sender, TextBox)
        If txt.TextLength > 0 Then
            crearComboOperandos(txt)
            ' One operand list per box, however many letters are typed.
            RemoveHandler txt.TextChanged, AddressOf TextBox_TextChanged
        End If
    End Sub

    ''' <summary>
    ''' Starts over: removes every generated control, including the first field combo, then rebuilds
    ''' through campoDeArranque.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        SplitContainer2.Panel1.Controls.Clear()
        campoDeArranque()
    End Sub

    ''' <summary>
    ''' Enter commits the box: a plain box (empty Tag) through llenarTextoCriterios, a signature box
    ''' through llenarTextoSignatura; a box already tagged "USO" matches neither branch and is left
    ''' as it is.
    ''' </summary>
    Private Sub TextBox_KeyDown(sender As Object, e As KeyEventArgs)
        Dim text As TextBox = CType(sender, TextBox)
        If e.KeyCode = Keys.Enter Then
            If text.TextLength > 0 And Len(text.Tag) = 0 Then
                llenarTextoCriterios(text)
            ElseIf text.Tag = "SIGNATURA" Then
                If e.KeyCode = Keys.Enter Then
                    If text.TextLength > 0 Then
                        llenarTextoSignatura(text)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Splits the typed signature on single spaces and hands each word with its 1-based position to
    ''' the overload, e.g. "R 820 ABC" fills ?, # and ! in turn; consecutive spaces give empty words
    ''' that still take a position.
    ''' </summary>
    Private Sub llenarTextoSignatura(txt As TextBox)
        Dim temp As String = txt.Text
        Try
            Dim someString As String = temp
            Dim stringArray As String() = someString.Split(" "c)
            Dim cont As Integer = 0
            ' The readable text built so far is dropped, so the history line for this criterion
            ' holds only what follows it, such as the connector.
            ultimoTextoCriterio = ""
            For Each word As String In stringArray
                cont += 1
                llenarTextoSignatura(cont, word)
            Next
        Catch ex As Exception
        End Try
        txt.Enabled = False
    End Sub
    ''' <summary>
    ''' Commits a plain text box. Text that converts to a nonzero Integer is appended bare, e.g.
    ''' "42" adds " 42"; text that fails to convert leaves valor at 0 and is appended as a quoted
    ''' literal.
    ''' </summary>
    Private Sub llenarTextoCriterios(txt As TextBox)
        Dim valor As Integer = 0
        Try
            ' Implicit String-to-Integer conversion; a non-numeric entry throws, skipping the
            ' three lines below, and the empty Catch moves on to the quoted branch.
            valor = txt.Text
            lblCriterios.Text &= " " & valor.ToString(System.Globalization.CultureInfo.InvariantCulture)
            ultimoTextoCriterio &= " " & txt.Text
            ' "USO" marks the box as committed, so a later LostFocus or Enter finds a nonempty Tag
            ' that is not "SIGNATURA" and does nothing.
            txt.Tag = "USO"
        Catch ex As Exception
        End Try
        If valor = 0 Then
            ' Single quotes are doubled only in the condition text; ultimoTextoCriterio keeps what
            ' the user typed. With LIKE, O'Neil becomes '%O''Neil%' in lblCriterios and '%O'Neil%'
            ' in the history.
            Dim textoSeguro As String = txt.Text.Replace("'", "''")
            If ultimoOperando = "LIKE" Then
                lblCriterios.Text &= " '%" & textoSeguro & "%'"
                ultimoTextoCriterio &= " '%" & txt.Text & "%'"
            Else
                lblCriterios.Text &= " '" & textoSeguro & "'"
                ultimoTextoCriterio &= " '" & txt.Text & "'"
            End If
            txt.Tag = "USO"
        End If
        txt.Enabled = False
    End Sub

    ''' <summary>
    ''' Replaces every occurrence of one marker in lblCriterios with the quoted word: position 1
    ''' fills "?", 2 fills "#", 3 fills "!", and any later word changes nothing. If a marker is
    ''' absent, Replace leaves the text unchanged.
    ''' </summary>
    Private Sub llenarTextoSignatura(cont As Integer, txt As String)
        Dim stringBuild As String
        Dim valor As Integer = 0
        stringBuild = lblCriterios.Text
        ' Setting "=" means a LIKE from an earlier memo criterion no longer wraps later text
        ' values in %.
        ultimoOperando = "="
        txt = txt.Replace("'", "''")
        If cont = 1 Then
            stringBuild = stringBuild.Replace("?", "'" & txt & "'")
        End If
        If cont = 2 Then
            stringBuild = stringBuild.Replace("#", "'" & txt & "'")
        End If
        If cont = 3 Then
            stringBuild = stringBuild.Replace("!", "'" & txt & "'")
        End If
        lblCriterios.Text = stringBuild
    End Sub


    ''' <summary>
    ''' Losing focus commits the box the same way Enter does, so a value is used even when the user
    ''' moves on to the connector list without pressing Enter.
    ''' </summary>
    Private Sub TextBox1_LostFocus(sender As Object, e As EventArgs)
        Dim txt As TextBox = CType(sender, TextBox)
        If txt.TextLength > 0 And Len(txt.Tag) = 0 Then
            llenarTextoCriterios(txt)
        ElseIf txt.Tag = "SIGNATURA" Then
            llenarTextoSignatura(txt)
        End If
    End Sub

    ''' <summary>
    ''' Sends lblCriterios.Text as the filter to DALVlIBROS.listar, shows the row count, writes the
    ''' pending readable text to the history box, and binds the rows to the grid with hand-made
    ''' columns.
    ''' </summary>
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        Try
            Dim dalLibros As New Servicios.dataAccessHandler.DALVlIBROS
            Dim query As List(Of datos.splistalibrosavanzada_Result)
            query = dalLibros.listar(lblCriterios.Text, "").ToList()
            lblNroRegistros.Text = query.Count
            textoCriterios.Text &= ultimoTextoCriterio & vbCrLf
            Me.CrearColumnasGrid(Me.DataGridView1, 0, 0)
            DataGridView1.DataSource = query
            ' Hides the first column, NULI, which the double-click handler reads to open the
            ' record.
            DataGridView1.Columns(0).Visible = False
        Catch ex As Exception
            ' Any failure in the query or binding is reported in a message box, and the remaining
            ' steps are skipped.
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Public Sub CrearColumnasGrid(ByRef grid As DataGridView, ByVal AlturaBase As Integer, ByVal AnchoBase As Integer)

        ' evitar que el mismo datagrid cree el grid
        grid.AutoGenerateColumns = False

        ' borra las columnas existentes
        grid.Columns.Clear()

        ' Crear una columna Codigo depende de tu base de datos
        Dim columna As DataGridViewTextBoxColumn

        ' The null placeholder for three of the styles is read from the form's resources under the
        ' key DataGridViewCellStyle1.NullValue.
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormaBuscarEnCatalogo))

        Dim CentrarTextoEnLaColumna As DataGridViewCellStyle = New DataGridViewCellStyle
        CentrarTextoEnLaColumna.Alignment = DataGridViewContentAlignment.TopCenter
        CentrarTextoEnLaColumna.NullValue = resources.GetObject("DataGridViewCellStyle1.NullValue")


        Dim CentrarHeaderEnLaColumna As DataGridViewCellStyle = New DataGridViewCellStyle
        CentrarHeaderEnLaColumna.Alignment = DataGridViewContentAlignment.TopCenter

        Dim WrapConCentro As DataGridViewCellStyle = New DataGridViewCellStyle
        WrapConCentro.Alignment = DataGridViewContentAlignment.TopLeft
        WrapConCentro.NullValue = resources.GetObject("DataGridViewCellStyle1.NullValue")

        Dim Wrap As DataGridViewCellStyle = New DataGridViewCellStyle
        Wrap.Alignment = DataGridViewContentAlignment.TopLeft
        Wrap.NullValue = resources.GetObject("DataGridViewCellStyle1.NullValue")
        Wrap.WrapMode = DataGridViewTriState.True


        ' NULI goes in at index 0 because CellDoubleClick reads row.Cells(0) to open the record.
        columna = New DataGridViewTextBoxColumn
        ' propiedad Datapropertyname debe coincidir con un campo de tu recordset
        columna.HeaderText = "NULI"
        columna.Name = "NULI"
        columna.Visible = False
        columna.DataPropertyName = "NULI"
        columna.DefaultCellStyle = Wrap
        columna.Width = 5
        grid.Columns.Insert(0, columna)

        columna = New DataGridViewTextBoxColumn
        ' propiedad Datapropertyname debe coincidir con un campo de tu recordset
        columna.DataPropertyName = "AUTO"
        columna.DefaultCellStyle = Wrap
        columna.HeaderText = "Autor"
        columna.Name = "auto"
        columna.Width = 180
        grid.Columns.Insert(1, columna)

        columna = New DataGridViewTextBoxColumn
        ' propiedad Datapropertyname debe coincidir con un campo de tu recordset
        columna.DataPropertyName = "TIPO"
        columna.DefaultCellStyle = CentrarTextoEnLaColumna
        columna.HeaderText = "TIPO"
        columna.Visible = False
        columna.Name = "TIPO"
        columna.Width = 10
        grid.Columns.Insert(2, columna)

        columna = New DataGridViewTextBoxColumn
        columna.HeaderText = "Titulo"
        columna.Name = "TITU"
        columna.DataPropertyName = "TITU"
        columna.DefaultCellStyle = Wrap
        columna.Width = 240
        grid.Columns.Insert(3, columna)

        columna = New DataGridViewTextBoxColumn
        columna.HeaderText = "Prestado"
        columna.Name = "P"
        columna.DataPropertyName = "P"
        columna.DefaultCellStyle = Wrap
        columna.Width = 80
        grid.Columns.Insert(4, columna)

    End Sub
#End Region


    ' Not wired to the grid: a double click on a cell's text raises CellDoubleClick as well, and that
    ' handler already does this.
    Private Sub DataGridView1_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs)
        Try
            Dim row As DataGridViewRow = DataGridView1.CurrentRow
            If Not row Is Nothing Then
                Dim nuli As Double = row.Cells(0).Value
                Dim frm As New FormaConsultarFichas
                frm.Nuli = nuli
                frm.ShowDialog()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the selected record: reads NULI from the first cell of the current row, converts it to
    ''' Double and shows FormaConsultarFichas modally. A null or non-numeric cell raises an error
    ''' that is shown in a message box.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Try
            Dim row As DataGridViewRow = DataGridView1.CurrentRow
            If Not row Is Nothing Then
                Dim nuli As Double = row.Cells(0).Value
                Dim frm As New FormaConsultarFichas
                frm.Nuli = nuli
                frm.ShowDialog()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private arrCriterios As New ArrayList
    ''' <summary>
    ''' Readable text of the criterion being built, written to textoCriterios as one line when the
    ''' next field or value is chosen and when a search runs.
    ''' </summary>
    Private ultimoTextoCriterio As String
End Class
