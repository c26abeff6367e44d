' Creates a new book record from whatever the tab pages of tabLibros hold, which lets an existing
' record be duplicated under a freshly reserved number. Each input on those pages carries a Tag
' naming the LIBROS field or view column it maps to: llenarLibro copies tagged values into a
' LIBROS object, and llenarControles fills tagged controls back from a DataTable row. On load, and
' again on Referenciar, duplicarRegistro reserves the next number and clears anterior. Aceptar
' then saves the cover image, inserts the record if the allowed book count is not reached, and
' stores its contents. Paired handlers keep code text boxes and name combo boxes in step, and the
' reference buttons link or unlink references to the saved number.
Imports datos
Imports datos.custom
Imports Servicios

Public Class FormaLibrosDuplicar
    ''' <summary>
    ''' Set True by modificar and False only after a save completes without error.
    ''' </summary>
    Property modificando As Boolean = False
    Dim lista As IEnumerable(Of LIBROS)
    ''' <summary>
    ''' Holds the LIBROS just inserted by grabarRegistro; btnAceptar resets it to Nothing right
    ''' after a successful save, and duplicarRegistro does too, so a Nothing value sends the next
    ''' save down the insert path.
    ''' </summary>
    Dim anterior As LIBROS
    ''' <summary>
    ''' Numeric copy of txtNuli, refreshed whenever a number is reserved or returned by an insert.
    ''' </summary>
    Property Nuli As Double
    ''' <summary>
    ''' Material type code chosen in cmbTipoDocumento; cmbForm_SelectedValueChanged reuses it as the
    ''' first filter for genres, so a type must be chosen before a format.
    ''' </summary>
    Property tipo As Integer

    ''' <summary>
    ''' The combos are filled after InitializeComponent because the controls must exist first;
    ''' exceptions from llenaCombos and llenaCombosPUBL are rethrown and reach whoever creates the
    ''' form.
    ''' </summary>
    Sub New()
        MyBase.New

        InitializeComponent()

        llenaCombos() 'Tipo de Documento que define el formato
        llenaCombosPUBL()

    End Sub

    Private Sub btnSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    Private Sub btnLimpiar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLimpiar.Click
        limpiar()
    End Sub

    ''' <summary>
    ''' Resets only the direct children of each tab page, so controls nested inside other containers
    ''' are not visited; NumericUpDown controls are re-enabled but keep their value.
    ''' </summary>
    Private Sub limpiar()
        Dim tb As TabPage
        Dim c1 As Control

        For Each tb In Me.tabLibros.Controls
            For Each c1 In tb.Controls
                Dim txt As TextBox
                Dim dtv As DataGridView
                Dim dta As Label
                Dim box As ComboBox
                Dim FECHA As DateTimePicker
                Dim nume As NumericUpDown

                If TypeOf c1 Is TextBox Then
                    txt = c1
                    txt.Enabled = True
                    txt.Text = ""
                End If
                If TypeOf c1 Is DataGridView Then
                    dtv = c1
                    dtv.Enabled = True
                    dtv.DataSource = Nothing
                    dtv.Refresh()
                End If
                If TypeOf c1 Is Label Then
                    ' A Label with no Tag compares equal to "" in Visual Basic, so caption labels
                    ' keep their text and only data labels are blanked.
                    If c1.Tag <> "" Then
                        dta = c1
                        dta.Text = String.Empty
                    End If
                End If
                If TypeOf c1 Is ComboBox Then
                    box = c1
                    box.Enabled = True
                    box.Text = String.Empty
                End If
                If TypeOf c1 Is DateTimePicker Then
                    FECHA = c1
                    FECHA.Enabled = True
                    FECHA.Text = String.Empty
                End If
                If TypeOf c1 Is NumericUpDown Then
                    nume = c1
                    nume.Enabled = True
                End If
            Next
        Next
        btnAceptar.Enabled = True
    End Sub

    Public Overridable Sub btnModificar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnModificar.Click
        Try
            ' Any error while switching to edit mode is shown.
            modificar()
        Catch ex As Exception
            MessageBox.Show("Error:" & ex.Message)
        End Try

    End Sub

    Private Sub modificar()
        btnAceptar.Enabled = True
        btnModificar.Enabled = False
        btnReferenciar.Enabled = False
        btnAddRef.Enabled = True
        btnRemoveRef.Enabled = True
        btnReferenciar.Enabled = False
        habilitarTextos(True)
        _modificando = True
    End Sub
   
    ''' <summary>
    ''' The buttons are switched before the save, so after a failure Aceptar stays disabled and the
    ''' early Exit Sub also skips locking the fields and clearing the edit flag.
    ''' </summary>
    Public Overridable Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click

        btnAceptar.Enabled = False
        btnModificar.Enabled = True

        ' The cover is stored first, under the number in txtNuli, so the file name that
        ' guardaImagen returns is already in txtFOTO when grabarRegistro reads the tagged fields.
        If txtNuli.TextLength > 0 And Not PictureBox1 Is Nothing Then
            txtFOTO.Text = rutinasComunes.guardaImagen(txtNuli.Text, PictureBox1)
        End If
        Try
            grabarRegistro()
            ' limpiarTextos walks Me.Controls only, so text boxes and labels inside the tab pages
            ' keep their values after a save.
            limpiarTextos()
            anterior = Nothing
        Catch ex As Exception
            MessageBox.Show("Error:" & ex.Message)
            Exit Sub
        End Try

        habilitarTextos(False)
        _modificando = False
    End Sub

    ''' <summary>
    ''' Chooses insert or update. With no earlier save and the book count below nroLibrosPermitidos
    ''' (for example 499 against 500), it inserts, and a returned number above 0 counts as success.
    ''' At 500 of 500 no insert is attempted. Only the first insert branch also stores the contents
    ''' memo.
    ''' </summary>
    Private Sub grabarRegistro()
        Try
            Dim libro As LIBROS
            Dim DALlibro As New dataAccessHandler.DALlIBROS
            libro = New LIBROS
            Dim resultadoInsert As Double = 0

            Dim cantidadlibros As Long

            llenarLibro(libro)

            Dim dd As New dataAccessHandler.DALlIBROS
            cantidadlibros = dd.cantidadLibros

            If anterior Is Nothing AndAlso cantidadlibros < rutinasComunes.nroLibrosPermitidos Then
                resultadoInsert = DALlibro.insertar(libro)
                If resultadoInsert > 0 Then
                    Dim contenido As String
                    If txtCONTMEMO.TextLength > 0 Then
                        contenido = txtCONTMEMO.Text
                        Dim daContenido As New dataAccessHandler.DALCONTENIDO
                        ' Contents are stored under the number returned by the insert.
                        daContenido.insertar(resultadoInsert, contenido)
                    End If
                    ' Writing the new number into txtNuli fires txtNuli_TextChanged, which copies
                    ' it to the heading labels.
                    txtNuli.Text = resultadoInsert
                    Nuli = txtNuli.Text
                    anterior = libro
                    btnAddRef.Enabled = True
                    btnRemoveRef.Enabled = True
                    btnReferenciar.Enabled = True
                Else
                    MessageBox.Show("Ocurrio un problema al tratar de crear nuevo registro", "Error")
                    Exit Sub
                End If

            Else
                ' A previously saved object whose NULI is 0 is inserted again. Otherwise the
                ' stored object and the new one are both handed to modificar.
                If anterior.NULI = 0 AndAlso cantidadlibros < rutinasComunes.nroLibrosPermitidos Then
                    'registro nuevo
                    resultadoInsert = DALlibro.insertar(libro)
                    If resultadoInsert > 0 Then
                        txtNuli.Text = resultadoInsert
                        Nuli = txtNuli.Text
                        anterior = libro
                        btnAddRef.Enabled = True
                        btnRemoveRef.Enabled = True
                        btnReferenciar.Enabled = True
                    Else
                        MessageBox.Show("Ocurrio un problema al tratar de crear nuevo registro", "Error")
                    End If
                Else
                    DALlibro.modificar(anterior, libro)
                End If
            End If

        Catch ex As Exception
            ' Rethrowing lets btnAceptar show the message and skip its remaining steps.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' The overload of asignarValor is picked by the declared type of the cast variable. Tagged
    ''' combo boxes are only locked, since their values reach the record through the text boxes they
    ''' mirror.
    ''' </summary>
    Private Sub llenarLibro(ByRef libro As LIBROS)
        Dim tb As TabPage
        Dim c As Control

        For Each tb In Me.tabLibros.Controls
            For Each c In tb.Controls
                Dim texto As TextBox
                Dim fecha As DateTimePicker

                ' Len of a Nothing Tag is 0, so untagged controls are neither copied nor locked.
                If TypeOf c Is TextBox AndAlso Len(c.Tag) > 0 Then
                    texto = c
                    asignarValor(libro, texto)
                    c.Enabled = False
                End If

                If TypeOf c Is DateTimePicker AndAlso Len(c.Tag) > 0 Then
                    fecha = c
                    asignarValor(libro, fecha)
                    c.Enabled = False
                End If

                If TypeOf c Is ComboBox AndAlso Len(c.Tag) > 0 Then
                    c.Enabled = False
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Only the SOLI tag is read from a date picker; any error is swallowed and the field keeps its
    ''' default.
    ''' </summary>
    Private Sub asignarValor(ByRef libro As LIBROS, ByVal fecha As DateTimePicker)
        Try
            If fecha.Tag = "SOLI" Then
                libro.SOLI = fecha.Value
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The Tag must match a property name exactly; unknown tags are ignored. If an assignment
    ''' throws, for instance on a failed conversion of the text, the error is swallowed and that
    ''' property keeps its previous value.
    ''' </summary>
    Private Sub asignarValor(ByRef libro As LIBROS, ByVal texto As TextBox)
        Try
            If texto.Tag = "ADAP" Then
                libro.ADAP = texto.Text
            End If
            If texto.Tag = "ANOP" Then
                libro.ANOP = texto.Text
            End If
            If texto.Tag = "AUT1" Then
                libro.AUT1 = texto.Text
            End If
            If texto.Tag = "AUT2" Then
                libro.AUT2 = texto.Text
            End If
            If texto.Tag = "AUTO" Then
                libro.AUTO = texto.Text
            End If
            If texto.Tag = "CIUD" Then
                libro.CIUD = texto.Text
            End If
            If texto.Tag = "COLE" Then
                libro.COLE = texto.Text
            End If
            If texto.Tag = "CONS" Then
                libro.CONS = texto.Text
            End If
            If texto.Tag = "DESI" Then
                libro.DESI = texto.Text
            End If
            If texto.Tag = "EDIC" Then
                libro.EDIC = texto.Text
            End If
            If texto.Tag = "EDIT" Then
                libro.EDIT = texto.Text
            End If
            If texto.Tag = "FICH" Then
                libro.FICH = texto.Text
            End If
            If texto.Tag = "FORM" Then
                libro.FORM = texto.Text
            End If
            If texto.Tag = "FOTO" Then
                libro.FOTO = texto.Text
            End If
            If texto.Tag = "GENE" Then
                libro.GENE = texto.Text
            End If
            If texto.Tag = "IDIO" Then
                libro.IDIO = texto.Text
            End If
            If texto.Tag = "ISBN" Then
                libro.ISBN = texto.Text
            End If
            If texto.Tag = "LETI" Then
                libro.LETI = texto.Text
            End If
            If texto.Tag = "NOTA" Then
                libro.NOTA = texto.Text
            End If
            If texto.Tag = "NUCO" Then
                libro.NUCO = texto.Text
            End If
            If texto.Tag = "OBSE" Then
                libro.OBSE = texto.Text
            End If
            If texto.Tag = "PAGI" Then
                libro.PAGI = texto.Text
            End If
            If texto.Tag = "PUBL" Then
                libro.PUBL = texto.Text
            End If
            If texto.Tag = "SIGL" Then
                libro.SIGL = texto.Text
            End If
            If texto.Tag = "SOLI" Then
                libro.SOLI = texto.Text
            End If
            If texto.Tag = "TAMA" Then
                libro.TAMA = texto.Text
            End If
            If texto.Tag = "TIPO" Then
                libro.TIPO = texto.Text
            End If
            If texto.Tag = "TIT1" Then
                libro.TIT1 = texto.Text
            End If
            If texto.Tag = "TITU" Then
                libro.TITU = texto.Text
            End If
            If texto.Tag = "TORI" Then
                libro.TORI = texto.Text
            End If
            If texto.Tag = "TRAD" Then
                libro.TRAD = texto.Text
            End If
            If texto.Tag = "UBIC" Then
                libro.UBIC = texto.Text
            End If
            If texto.Tag = "VALO" Then
                libro.VALO = texto.Text
            End If
            If texto.Tag = "VOLU" Then
                libro.VOLU = texto.Text
            End If


        Catch ex As Exception

        End Try
    End Sub

    Private Sub limpiarTextos()
        Dim c As Control
        For Each c In Me.Controls
            If TypeOf c Is TextBox Then
                Dim txt As TextBox
                txt = c
                txt.Text = ""
            End If
            If TypeOf c Is Label Then
                Dim lb As Label
                lb = c
                lb.Text = ""
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reloads the record whose number is in txtNuli and then locks the fields; non-numeric text
    ''' fails the implicit conversion to Double.
    ''' </summary>
    Private Sub btnOtro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOtro.Click
        If txtNuli.TextLength > 0 Then
            CargarDatos(txtNuli.Text)
        End If
        habilitarTextos(False)
    End Sub

    ''' <summary>
    ''' The view rows are turned into a DataTable so llenarControles can fetch each column by the
    ''' Tag name of its control.
    ''' </summary>
    Public Sub CargarDatos(nuli As Double)
        Dim DAlvlibros As New dataAccessHandler.DALVlIBROS
        Dim libros As List(Of VLibros) = DAlvlibros.listar_uno(nuli).ToList()
        Dim dt As New DataTable
        dt = rutinasComunes.ConvertToDataTable(libros)
        llenarControles(dt)
        traerContenido(nuli)
        habiliTarBotones(True)
    End Sub

    ''' <summary>
    ''' Every tagged TextBox or Label receives the column named by its Tag, and DBNull becomes "". A
    ''' tag without a matching column makes DataRow.Item throw, and with several rows the last one
    ''' wins.
    ''' </summary>
    Private Sub llenarControles(ByVal tabla As DataTable)
        Dim row As DataRow

        For Each row In tabla.Rows
            Dim tb As TabPage

            For Each tb In Me.tabLibros.Controls
                Dim c As Control

                For Each c In tb.Controls
                    If TypeOf c Is TextBox Or TypeOf c Is Label Then
                        If c.Tag <> "" Then
                            ' Setting Text fires the TextChanged handlers below, so combos, the
                            ' check box, the value spinner and the cover follow the loaded codes.
                            c.Text = IIf(row.Item(c.Tag) Is DBNull.Value, "", row.Item(c.Tag))
                        End If

                    End If
                Next

            Next
        Next
    End Sub

    ''' <summary>
    ''' True enables and False disables every input type listed; labels and grids are left alone.
    ''' </summary>
    Private Sub habilitarTextos(ByVal bloquear As Boolean)
        Dim tb As TabPage
        Dim c As Control

        For Each tb In Me.tabLibros.Controls
            For Each c In tb.Controls
                If TypeOf c Is TextBox Then
                    c.Enabled = bloquear
                End If
                If TypeOf c Is ComboBox Then
                    c.Enabled = bloquear
                End If
                If TypeOf c Is DateTimePicker Then
                    c.Enabled = bloquear
                End If
                If TypeOf c Is NumericUpDown Then
                    c.Enabled = bloquear
                End If
                If TypeOf c Is CheckBox Then
                    c.Enabled = bloquear
                End If
            Next
        Next

    End Sub

    Private Sub habiliTarBotones(ByVal habilitar As Boolean)
        btnModificar.Enabled = habilitar
        btnReferenciar.Enabled = habilitar
    End Sub

    ''' <summary>
    ''' Columns come from public fields via GetFields, not properties, so a type that exposes only
    ''' properties yields a table with no columns; each item becomes one row.
    ''' </summary>
    Public Sub bindForm(Of T)(list As IList(Of T))
        Dim dTable As New DataTable
        Dim fields As System.Reflection.FieldInfo() = GetType(T).GetFields
        For Each field In fields
            dTable.Columns.Add(field.Name, field.FieldType)
        Next
        For Each item As T In list
            Dim row As DataRow = dTable.NewRow
            For Each field In fields
                row(field.Name) = field.GetValue(item)
            Next
            dTable.Rows.Add(row)
        Next
    End Sub

    ''' <summary>
    ''' Load failures are only shown, so the form still opens, possibly without a reserved number.
    ''' </summary>
    Private Sub FormaLibrosDuplicar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            duplicarRegistro()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fields are not cleared, so whatever is displayed becomes a duplicate under the new number.
    ''' Clearing anterior forces the next save to insert, and the reference buttons stay off until
    ''' that insert succeeds.
    ''' </summary>
    Private Sub duplicarRegistro()
        Dim DAlLIBROS As New dataAccessHandler.DALlIBROS
        anterior = Nothing
        txtNuli.Text = DAlLIBROS.proximo
        Nuli = txtNuli.Text
        btnModificar.Enabled = False
        btnAddRef.Enabled = False
        btnRemoveRef.Enabled = False
        btnReferenciar.Enabled = False
    End Sub


    ''' <summary>
    ''' Binding the DataSource selects item 0, which the SelectedValueChanged handler ignores;
    ''' resetting to -1 leaves no type chosen.
    ''' </summary>
    Private Sub llenaCombos()
        Try
            Dim tipoMaterial As List(Of TIPOMATERIAL) = New List(Of TIPOMATERIAL)
            Dim datipomaterial As New dataAccessHandler.DALTIPOMATERIAL
            tipoMaterial = datipomaterial.listar
            'LLenar el combo de tipos de material
            Me.cmbTipoDocumento.DataSource = tipoMaterial
            Me.cmbTipoDocumento.DisplayMember = "NOMB"
            Me.cmbTipoDocumento.ValueMember = "TIPO"
            Me.cmbTipoDocumento.SelectedIndex = -1
        Catch ex As Exception
            Throw
        End Try
    End Sub


    Private Sub llenaCombosGene(ByVal tipo As Integer)

        Dim genero As List(Of GENECINE) = New List(Of GENECINE)


        Dim daGenero As New dataAccessHandler.DALGENECINE

        genero = daGenero.listar(tipo)

        Me.cmbGene.DataSource = genero
        Me.cmbGene.DisplayMember = "NOMB"
        Me.cmbGene.ValueMember = "NUGE"

    End Sub
    ''' <summary>
    ''' Codes come from NUCA and names from NOMB; txtPUBL and cmbPUBL translate between them.
    ''' </summary>
    Private Sub llenaCombosPUBL()
        Try
            Dim califica As List(Of CALIFICACION) = New List(Of CALIFICACION)
            Dim daCalifica As New dataAccessHandler.DALCALIFICACION
            califica = daCalifica.listar
            Me.cmbPUBL.DataSource = califica
            Me.cmbPUBL.DisplayMember = "NOMB"
            Me.cmbPUBL.ValueMember = "NUCA"
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' A failed load is swallowed and the previous list stays bound; the selection is cleared
    ''' either way, so no format is preselected.
    ''' </summary>
    Private Sub llenaComboForm(ByVal tipo As Integer)

        Dim Form As List(Of datos.FORM) = New List(Of datos.FORM)

        Dim daForm As New dataAccessHandler.DALFORM
        Try

            Form = daForm.listar(tipo)
            'Llenar el combo FORMATOS
            Me.cmbForm.DataSource = Form
            Me.cmbForm.DisplayMember = "NOMB"
            Me.cmbForm.ValueMember = "NUFO"

        Catch ex As Exception

        End Try
        Me.cmbForm.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Genres are filtered by both material type and format; errors leave the old list bound, and
    ''' the selection is always cleared.
    ''' </summary>
    Private Sub llenaComboGene(ByVal tipo As Integer, ByVal FORM As Integer)

        Dim listaGene As List(Of GENECINE) = New List(Of GENECINE)

        Dim dagene As New dataAccessHandler.DALGENECINE
        Try

            listaGene = dagene.listar(tipo, FORM)
            Me.cmbGene.DataSource = listaGene
            Me.cmbGene.DisplayMember = "NOMB"
            Me.cmbGene.ValueMember = "NUGE"


        Catch ex As Exception

        End Try
        Me.cmbGene.SelectedIndex = -1
    End Sub

    Private Sub TabPage3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage3.Click

    End Sub

    ''' <summary>
    ''' Puts the stored contents memo for the given number into txtCONTMEMO.
    ''' </summary>
    Private Sub traerContenido(ByVal nuli As Double)
        Dim contenido As New dataAccessHandler.DALCONTENIDO
        If Len(nuli) > 0 Then
            txtCONTMEMO.Text = contenido.listar(nuli)
        End If
    End Sub

    ''' <summary>
    ''' Rebinds the grid of references linked to the book; Remove is enabled even when the list is
    ''' empty.
    ''' </summary>
    Private Sub traerReferencias(ByVal nuli As Double)
        Dim REFEMATERIAL As New dataAccessHandler.DALVLIBROREFERENC
        If Len(nuli) > 0 Then
            dtvRefeIncorp.DataSource = REFEMATERIAL.listar(nuli)
        End If
        btnRemoveRef.Enabled = True
    End Sub
    ''' <summary>
    ''' References load only when the page itself is clicked; txtNuli is converted to Double, so
    ''' empty text raises an error here.
    ''' </summary>
    Private Sub TabPage4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage4.Click
        traerReferencias(txtNuli.Text)
    End Sub
    ''' <summary>
    ''' Index 0 is skipped so the automatic selection made by binding triggers no lookup; a user
    ''' choosing the first item is still handled by SelectionChangeCommitted, which fires only on
    ''' user action.
    ''' </summary>
    Private Sub cmbTipoDocumento_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTipoDocumento.SelectedValueChanged
        If Me.cmbTipoDocumento.SelectedIndex > 0 Then
            tipo = Me.cmbTipoDocumento.SelectedValue
            Me.txtTipo.Text = tipo
            llenaComboForm(tipo)
        End If
    End Sub
    Private Sub cmbTipoDocumento_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTipoDocumento.SelectionChangeCommitted
        If Me.cmbTipoDocumento.SelectedIndex <> -1 Then
            tipo = Me.cmbTipoDocumento.SelectedValue
            txtTipo.Text = tipo
            llenaComboForm(tipo)
        End If
    End Sub
    ''' <summary>
    ''' Setting txtFORM fires txtFORM_TextChanged, which looks the name up again and sets
    ''' cmbForm.Text.
    ''' </summary>
    Private Sub cmbForm_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbForm.SelectedValueChanged
        If cmbForm.SelectedIndex > 0 Then
            Dim tipoForm As Integer = cmbForm.SelectedValue
            llenaComboGene(tipo, tipoForm)
            txtFORM.Text = cmbForm.SelectedValue

        End If

    End Sub

    Private Sub bslibros_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub bslibros_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub bslibros_CurrentItemChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Setting cmbGene.Text selects the matching item, whose SelectedValueChanged writes the same
    ''' code back. The round trip stops because assigning identical text raises no TextChanged.
    ''' </summary>
    Private Sub txtGENE_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGENE.TextChanged

        Dim daGENE As New dataAccessHandler.DALGENECINE
        If txtGENE.TextLength > 0 Then
            Me.cmbGene.Text = daGENE.listar_NOMB(txtGENE.Text)
        End If

    End Sub
    Private Sub cmbGene_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGene.SelectedValueChanged
        If cmbGene.SelectedIndex > 0 Then
            txtGENE.Text = cmbGene.SelectedValue
        End If
    End Sub
    Private Sub cmbGene_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGene.SelectionChangeCommitted
        If cmbGene.SelectedIndex <> -1 Then
            txtGENE.Text = cmbGene.SelectedValue
        End If
    End Sub
    Private Sub txtFORM_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFORM.TextChanged
        Dim daFORMATO As New dataAccessHandler.DALFORM
        If txtFORM.TextLength > 0 Then
            Me.cmbForm.Text = daFORMATO.listar_NOMB(txtFORM.Text)
        End If
    End Sub

    ''' <summary>
    ''' IsDate and CDate parse using the current culture, and ValueChanged writes the date back in
    ''' that same format, so the two controls agree.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If TextBox1.TextLength > 0 AndAlso IsDate(TextBox1.Text) Then
            DateTimePicker1.Value = CDate(TextBox1.Text)
        End If
    End Sub
    Private Sub DateTimePicker1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DateTimePicker1.MouseDown
        TextBox1.Text = DateTimePicker1.Value
    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        TextBox1.Text = DateTimePicker1.Value
    End Sub

    ''' <summary>
    ''' The text is converted to Decimal, so non-numeric text or a value outside the spinner's range
    ''' throws. Clearing the box sets 1; if the spinner held 5, ValueChanged then writes "1" back,
    ''' but if it already held 1 the box stays empty.
    ''' </summary>
    Private Sub TxtValo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValo.TextChanged
        If txtValo.TextLength > 0 Then
            numdownValo.Value = txtValo.Text
        Else
            numdownValo.Value = 1
        End If
    End Sub

    Private Sub numdownValo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles numdownValo.Validated
        txtValo.Text = numdownValo.Value
    End Sub
    Private Sub numdownValo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numdownValo.ValueChanged
        txtValo.Text = numdownValo.Value
    End Sub

    Private Sub txtPUBL_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPUBL.TextChanged
        Dim daCalifica As New dataAccessHandler.DALCALIFICACION
        If txtPUBL.TextLength > 0 Then
            Me.cmbPUBL.Text = daCalifica.listar_Nomb(txtPUBL.Text)
        End If
    End Sub

    Private Sub cmbPUBL_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPUBL.SelectedValueChanged
        If Me.cmbPUBL.SelectedIndex > 0 Then
            Me.txtPUBL.Text = Me.cmbPUBL.SelectedValue
        End If
    End Sub

    Private Sub cmbPUBL_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPUBL.SelectionChangeCommitted
        If Me.cmbPUBL.SelectedIndex <> -1 Then
            Me.txtPUBL.Text = Me.cmbPUBL.SelectedValue
        End If
    End Sub

    Private Sub txtPUBL_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPUBL.Validated

    End Sub

    ''' <summary>
    ''' The text is converted to Boolean, so it must read True, False or a number; chkDESI_Click
    ''' writes True or False back.
    ''' </summary>
    Private Sub txtDESI_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDESI.TextChanged
        If txtDESI.TextLength > 0 Then
            Me.chkDESI.Checked = txtDESI.Text
        Else
            Me.chkDESI.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Checked already holds the toggled state when Click fires, so the text records the new state.
    ''' </summary>
    Private Sub chkDESI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDESI.Click
        If chkDESI.Checked Then
            txtDESI.Text = True
        Else
            txtDESI.Text = False
        End If
    End Sub

    ''' <summary>
    ''' Enter with text asks for confirmation, creates the reference and then reloads the full list.
    ''' Declining leaves without reloading, while Enter on an empty box just reloads everything.
    ''' </summary>
    Private Sub txtRefe_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRefe.KeyDown
        If e.KeyCode = Keys.Enter Then

            If txtRefe.TextLength > 0 Then
                If MessageBox.Show("Está seguro de crear referencia", "Mensaje", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    Dim DALREFERENC As New dataAccessHandler.DALREFERENC
                    If DALREFERENC.insertarREFERENC(txtRefe.Text) Then

                        MessageBox.Show("Referencia creada con exito")

                    Else
                        MessageBox.Show("No se pudo crear referencia")
                    End If
                Else
                    Exit Sub
                End If
            End If
            CargarDatosreferencia("")

        ElseIf e.KeyValue = Keys.Enter Then
            Call MostrarReferencias(txtRefe.Text)
        End If
    End Sub
    ''' <summary>
    ''' Empty text lists every reference; otherwise the text is passed as the filter.
    ''' </summary>
    Private Sub MostrarReferencias(ByVal Refe As String)
        Dim REFEMATERIAL As New dataAccessHandler.DALREFERENC
        If Len(Refe) > 0 Then
            dtgReferencias.DataSource = REFEMATERIAL.listaREFERENC(Refe)
        Else
            Dim listacliente As ICollection(Of custom.REFERENC) = REFEMATERIAL.listaREFERENC()
            dtgReferencias.DataSource = listacliente
        End If
    End Sub

    ''' <summary>
    ''' Links the reference selected in dtgReferencias, whose first cell holds its number, to the
    ''' book in txtNuli. Errors such as no current row are silently ignored.
    ''' </summary>
    Private Sub btnAddRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddRef.Click
        Try

            Dim numero As Double
            Dim nuli As Double
            Dim fila As DataGridViewRow
            numero = txtNuli.Text
            fila = dtgReferencias.CurrentRow
            nuli = fila.Cells(0).Value
            Dim dalVcl_Refe As New dataAccessHandler.DALVCL_REF
            dalVcl_Refe.insertar(numero, nuli)
            traerReferencias(numero)
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Empty text clears the picture, so records without a cover show none.
    ''' </summary>
    Private Sub txtFOTO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFOTO.TextChanged
        If txtFOTO.TextLength > 0 Then
            MostrarFoto(txtFOTO.Text)
        Else
            PictureBox1.Image = Nothing
        End If

    End Sub

    ''' <summary>
    ''' The name is appended directly to directorioPortadas, so that path needs its trailing
    ''' separator. A missing or unreadable file is ignored and the previous image stays.
    ''' </summary>
    Private Sub MostrarFoto(ByVal foto As String)
        Try
            Dim nombreRandom As String = rutinasComunes.directorioPortadas + foto
            If txtFOTO.TextLength > 0 Then
                ' The file is read into memory, so it is not kept open while the image is shown.
                ponerImagen(nombreRandom)
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Only the picture box changes here; the file is copied and txtFOTO filled by guardaImagen
    ''' when Aceptar is pressed.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            ponerImagen(OpenFileDialog1.FileName)
        End If
    End Sub

    ''' <summary>
    ''' GDI+ needs the stream alive for the image's lifetime, which the in-memory stream satisfies.
    ''' The old image is disposed only after the new one is assigned, so the box never shows a
    ''' disposed image.
    ''' </summary>
    Private Sub ponerImagen(ByVal ruta As String)
        Dim previa As Image = PictureBox1.Image
        PictureBox1.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(ruta)))
        If previa IsNot Nothing Then previa.Dispose()
    End Sub

    ''' <summary>
    ''' Looks up the type name for the code and shows it in the combo; an unknown code raises an
    ''' error from the lookup result.
    ''' </summary>
    Private Sub txtTipo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTipo.TextChanged
        If txtTipo.TextLength > 0 Then
            Dim daMateria As New dataAccessHandler.DALTIPOMATERIAL
            Me.cmbTipoDocumento.Text = daMateria.listar(txtTipo.Text).NOMB
        End If
    End Sub
    ''' <summary>
    ''' After confirmation, reserves a new number so the displayed data can be saved again as
    ''' another copy.
    ''' </summary>
    Private Sub btnReferenciar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReferenciar.Click
        If MessageBox.Show("Está seguro de duplicar registro", "Mensaje", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            duplicarRegistro()
        End If
    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Call CargarDatosreferencia(txtRefe.Text)
    End Sub
    ''' <summary>
    ''' Results are sorted by REFE, and Add is enabled only when rows exist. Errors, including a
    ''' Nothing criterion, are swallowed and leave the grid and button unchanged.
    ''' </summary>
    Private Sub CargarDatosreferencia(ByVal criterioBusqueda As String)
        Try
            Dim REFEMATERIAL As New dataAccessHandler.DALREFERENC
            If criterioBusqueda.Length > 0 Then
                dtgReferencias.DataSource = REFEMATERIAL.listaREFERENC(criterioBusqueda).OrderBy(Function(x) x.REFE).ToList()
            Else
                dtgReferencias.DataSource = REFEMATERIAL.listaREFERENC().OrderBy(Function(x) x.REFE).ToList()
            End If

            If dtgReferencias.Rows.Count > 0 Then
                btnAddRef.Enabled = True
            Else
                btnAddRef.Enabled = False
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' In the linked-references grid the referenced number is in the second cell, unlike the first
    ''' cell used by btnAddRef; the grid is reloaded after deletion.
    ''' </summary>
    Private Sub btnRemoveRef_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemoveRef.Click
        Try

            Dim numero As Double
            Dim nuli As Double
            Dim fila As DataGridViewRow
            numero = txtNuli.Text
            fila = dtvRefeIncorp.CurrentRow
            nuli = fila.Cells(1).Value
            Dim dalVcl_Refe As New dataAccessHandler.DALVCL_REF
            dalVcl_Refe.eliminar(numero, nuli)
            traerReferencias(numero)
        Catch ex As Exception
            MessageBox.Show("Error:" & ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the number into three heading labels and the title into Label19. Emptying txtNuli
    ''' leaves the labels with their last values.
    ''' </summary>
    Private Sub txtNuli_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNuli.TextChanged
        If txtNuli.TextLength > 0 Then
            Label20.Text = txtNuli.Text
            Label33.Text = txtNuli.Text
            Label35.Text = txtNuli.Text
            Label19.Text = txtTITU.Text

        End If

    End Sub
End Class
