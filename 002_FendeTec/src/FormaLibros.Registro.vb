' Loads, edits, saves and duplicates book records on this form, moving values between tagged
' controls on the tab pages and LIBROS objects through the data-access classes. Each control's Tag
' names a record column: llenarLibro reads tagged inputs into a LIBROS, llenarControles writes a
' VLibros table into them, and asignarBindingSource binds them to the bsLibros list. The form
' fields anterior, Nuli, lista and tipo carry state between calls. grabarRegistro chooses between
' insert and update from anterior, while CargarDatos sets Nuli, which duplication and saving then
' reuse. Saving locks the tagged inputs, and loading enables the navigation buttons.
Imports datos


Partial Public Class FormaLibros
    Inherits System.Windows.Forms.Form

#Region "Variables globales"


#End Region

#Region "Procedimientos para traer o grabar registros"


    ''' <summary>
    ''' grabara el registro, ya sea nuevo o modificado
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub grabarRegistro()

        Try
            Dim dal As New Servicios.dataAccessHandler.DALlIBROS
            Dim libro As New LIBROS
            Dim n_nuli As Double = 0
            ' llenarLibro runs first, so the tagged inputs are copied into libro and disabled even
            ' when the limit check below refuses the insert.
            llenarLibro(libro)

            'validamos si aun existe licencia para insertar libros
            Dim dallibros As New Servicios.dataAccessHandler.DALlIBROS
            ' The count is read before branching, but it is compared against the limit only on the
            ' two insert paths; updates go through regardless of the count.
            Dim cant As Long = dallibros.cantidadLibros

            ' The branch depends on anterior: Nothing or NULI = 0 means an insert that also stores
            ' the content, and any other NULI updates the existing record.
            If anterior Is Nothing Then
                ' Example: with nroLibrosPermitidos at 100 and 100 books already stored, cant >=
                ' 100 holds, so nothing is inserted and the accept and new-record buttons are
                ' disabled.
                If cant >= rutinasComunes.nroLibrosPermitidos Then
                    MessageBox.Show("Número de libros guardados excede el limite permitido", "Mensaje", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    btnAceptar.Enabled = False
                    btnOtro.Enabled = False
                    Return
                End If

                n_nuli = dal.insertar(libro)


                ' insertar returns the new book number; any value not above zero is treated as a
                ' failed insert.
                If n_nuli > 0 Then
                    txtNuli.Text = CStr(n_nuli)
                    ' Nuli is read back from the text box, so the form field and txtNuli hold the
                    ' same number for later saves and duplication.
                    Nuli = CDbl(txtNuli.Text)
                    ' Content is stored only when the memo has text; an empty memo creates no
                    ' content row for the new book.
                    If txtCONTMEMO.TextLength > 0 Then Call (New Servicios.dataAccessHandler.DALCONTENIDO).insertar(Nuli, txtCONTMEMO.Text)
                    ' anterior now holds the record just inserted, and the next save picks its
                    ' branch from this object and its NULI.
                    anterior = libro
                    ' The reference and duplicate buttons are enabled only after an insert that
                    ' returned a number.
                    btnAddRef.Enabled = True
                    btnRemoveRef.Enabled = True
                    btnDuplicar.Enabled = True
                    Return
                Else
                    MessageBox.Show("Ocurrio un problema al tratar de crear nuevo registro", "Error")
                End If


            ElseIf (anterior.NULI = 0) Then

                If cant >= rutinasComunes.nroLibrosPermitidos Then
                    MessageBox.Show("Número de libros guardados excede el limite permitido", "Mensaje", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    btnAceptar.Enabled = False
                    btnOtro.Enabled = False
                    Return
                End If

                n_nuli = dal.insertar(libro)
                If n_nuli > 0 Then
                    txtNuli.Text = CStr(n_nuli)
                    Nuli = CDbl(txtNuli.Text)

                    ' The content is keyed by re-reading txtNuli, which was just set from n_nuli,
                    ' so both insert paths store it under the new number.
                    If txtCONTMEMO.TextLength > 0 Then
                        Dim oDalContenido As New Servicios.dataAccessHandler.DALCONTENIDO
                        oDalContenido.insertar(CDbl(txtNuli.Text), txtCONTMEMO.Text)
                    End If

                    anterior = libro
                    btnAddRef.Enabled = True
                    btnRemoveRef.Enabled = True
                    btnDuplicar.Enabled = True
                Else
                    MessageBox.Show("Ocurrio un problema al tratar de crear nuevo registro", "Error")
                End If

            Else
                ' modificar gets both the earlier object and the freshly filled one; anterior
                ' itself is not replaced on this path.
                dal.modificar(anterior, libro)
                If txtCONTMEMO.TextLength > 0 Then
                    Dim oDalContenido As New Servicios.dataAccessHandler.DALCONTENIDO
                    ' The content key here is the number shown in txtNuli, not anterior.NULI.
                    oDalContenido.modificar(CDbl(txtNuli.Text), txtCONTMEMO.Text)
                End If
            End If

        Catch ex As Exception
            ' Throw without an argument rethrows the same exception with its stack trace, so a
            ' data-layer failure reaches the caller of grabarRegistro unchanged.
            Throw
        End Try

    End Sub


    ''' <summary>
    ''' Duplica el registro actual y deja en la interfaz los
    ''' datos del nuevo registro para que pueda ser llenado
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub duplicarRegistro()

        Try
            Dim dal As New Servicios.dataAccessHandler.DALlIBROS
            ' The last book is taken as one below the next number: if proximo returns 51, book 50
            ' is read and becomes anterior.
            Dim ultimo As Double = dal.proximo - 1
            anterior = dal.listar_libro(ultimo)
            Dim nuevo As Double
            Dim n_nuli As Double

            ' When no book is found under that number, nothing is duplicated and the form is left
            ' as it was.
            If anterior IsNot Nothing Then
                ' The source number is kept before duplicating so that its references can be
                ' copied to the new book.
                n_nuli = anterior.NULI
                ' duplicar returns the copy's number, which is shown in txtNuli and used below as
                ' the key for content, references and image.
                nuevo = dal.duplicar(anterior)
                txtNuli.Text = CStr(nuevo)

                ' Content comes from the memo currently on screen, not from the source book's
                ' stored content.
                If txtCONTMEMO.TextLength > 0 Then
                    Dim oDalContenido As New Servicios.dataAccessHandler.DALCONTENIDO
                    oDalContenido.insertar(CDbl(txtNuli.Text), txtCONTMEMO.Text)
                End If

                insertarReferencias(n_nuli, CDbl(txtNuli.Text))
                traerReferencias(Nuli)
                Nuli = CDbl(txtNuli.Text)
                ' The picture in PictureBox1 is saved under the new number, and the returned value
                ' goes into txtFOTO.
                txtFOTO.Text = rutinasComunes.guardaImagen(CDbl(txtNuli.Text), PictureBox1)
                ' CargarDatos reloads the new record from the view, refreshing the tagged
                ' controls, the content and the references.
                CargarDatos(Nuli)
            End If


        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' permite duplicar el ultimo registro insertado.
    ''' </summary>
    ''' <param name="nuli">numero de libro</param>
    ''' <remarks></remarks>
    Private Sub duplicarRegistro(ByVal nuli As Integer)

        Try
            Dim dal As New Servicios.dataAccessHandler.DALlIBROS
            ' As in the parameterless overload, the source is chosen by proximo - 1; the nuli
            ' argument only feeds the reference reload and is then overwritten with the new
            ' number.
            Dim ultimo As Double = dal.proximo - 1
            anterior = dal.listar_libro(ultimo)
            Dim nuevo As Double
            Dim n_nuli As Double

            If anterior IsNot Nothing Then
                n_nuli = anterior.NULI
                nuevo = dal.duplicar(anterior)
                txtNuli.Text = CStr(nuevo)

                If txtCONTMEMO.TextLength > 0 Then
                    Dim oDalContenido As New Servicios.dataAccessHandler.DALCONTENIDO
                    oDalContenido.insertar(CDbl(txtNuli.Text), txtCONTMEMO.Text)
                End If

                insertarReferencias(n_nuli, CDbl(txtNuli.Text))
                traerReferencias(nuli)
                nuli = CInt(txtNuli.Text)
                txtFOTO.Text = rutinasComunes.guardaImagen(CDbl(txtNuli.Text), PictureBox1)
                CargarDatos(CDbl(nuli))
            End If
        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' inserta las referencias en las temporales los libros modificados
    ''' </summary>
    ''' <param name="ant_nuli"></param>
    ''' <param name="nuevo_nuli"></param>
    ''' <remarks></remarks>
    Private Sub insertarReferencias(ByVal ant_nuli As Double, ByVal nuevo_nuli As Double)
        Dim oServicio As New Servicios.dataAccessHandler.DALVCL_REF
        Dim referencias As IEnumerable(Of vcl_ref) = oServicio.listar(ant_nuli)

        ' Each reference listed for ant_nuli is inserted again with the same NURE under
        ' nuevo_nuli, so a book with no references adds nothing.
        For Each referencia As vcl_ref In referencias
            oServicio.insertar(nuevo_nuli, referencia.NURE)
        Next
    End Sub


    ''' <summary>
    ''' recorrera cada componente de la ventana que tenga Tag
    ''' y su correspondencia sea alguna propiedad de la tabla, le 
    ''' asignara un valor
    ''' </summary>
    ''' <param name="libro"></param>
    ''' <remarks></remarks>
    Private Sub llenarLibro(ByRef libro As LIBROS)

        ' Only controls placed directly on each tab page are visited; a control inside a panel or
        ' group box on a page is not reached.
        For Each tabPagina As TabPage In tabLibros.Controls
            For Each Ctrl As Control In tabPagina.Controls
                If TypeOf Ctrl Is TextBox Then
                    ' An empty or missing Tag gives Len 0, so untagged controls are skipped
                    ' entirely.
                    If Len(Ctrl.Tag) > 0 Then
                        Dim texto As TextBox = CType(Ctrl, TextBox)
                        asignarValor(libro, texto)
                        ' Each tagged control is disabled after its value is read, so saving
                        ' leaves the inputs locked until habilitarTextos(True) reopens them.
                        Ctrl.Enabled = False
                    End If
                End If

                If TypeOf Ctrl Is DateTimePicker Then
                    If Len(Ctrl.Tag) > 0 Then
                        Dim fecha As DateTimePicker = CType(Ctrl, DateTimePicker)
                        asignarValor(libro, fecha)
                        Ctrl.Enabled = False

                    End If
                End If

                ' Tagged combo boxes are locked along with the other inputs, but no value is read
                ' from them here.
                If TypeOf Ctrl Is ComboBox Then
                    If Len(Ctrl.Tag) > 0 Then
                        Ctrl.Enabled = False
                    End If
                End If

                If TypeOf Ctrl Is NumericUpDown Then
                    If Len(Ctrl.Tag) > 0 Then
                        Dim Num As NumericUpDown = CType(Ctrl, NumericUpDown)
                        asignarValor(libro, Num)
                        Ctrl.Enabled = False
                    End If
                End If

            Next
        Next
    End Sub

    ''' <summary>
    ''' recibe y asigna valor a los campos que sean de fechas
    ''' </summary>
    ''' <param name="libro">libro</param>
    ''' <param name="fecha">datetimepicker con valor</param>
    ''' <remarks></remarks>
    Private Sub asignarValor(ByRef libro As LIBROS, ByVal fecha As DateTimePicker)
        ' Only the SOLI tag is handled, and any exception is swallowed, so the property keeps its
        ' prior value.
        Try
            If fecha.Tag = "SOLI" Then libro.SOLI = fecha.Value
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' If assigning Value to ANOP fails, the exception is swallowed and ANOP keeps its value.
    ''' </summary>
    Private Sub asignarValor(ByRef libro As LIBROS, ByVal Num As NumericUpDown)
        Try
            If Num.Tag = "ANOP" Then libro.ANOP = Num.Value
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' recibe y asigna valor a los campos que sean de texto
    ''' </summary>
    ''' <param name="libro">libro</param>
    ''' <param name="texto">textbox con valor</param>
    ''' <remarks></remarks>
    Private Sub asignarValor(ByRef libro As LIBROS, ByVal texto As TextBox)
        ' Only one tag can match per call, so a failed conversion, such as CShort on text outside
        ' the Short range, ends the method and leaves just that field of libro unchanged.
        Try
            If texto.Tag = "ADAP" Then libro.ADAP = texto.Text
            If texto.Tag = "ANOP" Then libro.ANOP = texto.Text
            If texto.Tag = "AUT1" Then libro.AUT1 = texto.Text
            If texto.Tag = "AUT2" Then libro.AUT2 = texto.Text
            If texto.Tag = "AUTO" Then libro.AUTO = texto.Text
            If texto.Tag = "CIUD" Then libro.CIUD = texto.Text
            If texto.Tag = "COLE" Then libro.COLE = texto.Text
            ' Example: CBool("True") gives True and CBool("0") gives False, while empty text
            ' throws and leaves CONS unset.
            If texto.Tag = "CONS" Then libro.CONS = CBool(texto.Text)
            If texto.Tag = "DESI" Then libro.DESI = CBool(texto.Text)
            If texto.Tag = "EDIC" Then libro.EDIC = texto.Text
            If texto.Tag = "EDIT" Then libro.EDIT = texto.Text
            If texto.Tag = "FICH" Then libro.FICH = CBool(texto.Text)
            If texto.Tag = "FORM" Then libro.FORM = CShort(texto.Text)
            If texto.Tag = "FOTO" Then libro.FOTO = texto.Text
            If texto.Tag = "GENE" Then libro.GENE = CInt(texto.Text)
            If texto.Tag = "IDIO" Then libro.IDIO = CShort(texto.Text)
            If texto.Tag = "ISBN" Then libro.ISBN = texto.Text
            If texto.Tag = "LETI" Then libro.LETI = texto.Text
            If texto.Tag = "NOTA" Then libro.NOTA = texto.Text
            If texto.Tag = "NUCO" Then libro.NUCO = texto.Text
            If texto.Tag = "OBSE" Then libro.OBSE = texto.Text
            If texto.Tag = "PAGI" Then libro.PAGI = texto.Text
            If texto.Tag = "PUBL" Then libro.PUBL = CShort(texto.Text)
            If texto.Tag = "SIGL" Then libro.SIGL = texto.Text
            If texto.Tag = "SOLI" Then libro.SOLI = CDate(texto.Text)
            If texto.Tag = "TAMA" Then libro.TAMA = texto.Text
            If texto.Tag = "TIPO" Then libro.TIPO = CShort(texto.Text)
            If texto.Tag = "TIT1" Then libro.TIT1 = texto.Text
            If texto.Tag = "TITU" Then libro.TITU = texto.Text
            If texto.Tag = "TORI" Then libro.TORI = texto.Text
            If texto.Tag = "TRAD" Then libro.TRAD = texto.Text
            If texto.Tag = "UBIC" Then libro.UBIC = texto.Text
            If texto.Tag = "VALO" Then libro.VALO = texto.Text
            If texto.Tag = "VOLU" Then libro.VOLU = texto.Text

            If texto.Tag = "IDCAL" Then libro.IDCAL = CShort(texto.Text)
            If texto.Tag = "FORM1" Then libro.FORM1 = CShort(texto.Text)
            ' NULI read from txtNuli sets the book number carried by libro; an empty txtNuli makes
            ' CDbl throw, so NULI is not set.
            If texto.Tag = "NULI" Then libro.NULI = CDbl(texto.Text)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' vacia los textos para dejarlos listos para insercion
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub limpiarTextos()
        ' Only direct children of the form are visited, so text boxes and labels placed on the tab
        ' pages are not cleared by this loop.
        For Each ctr As Control In Me.Controls
            If TypeOf ctr Is TextBox Then
                Dim oTexto As TextBox = CType(ctr, TextBox)
                oTexto.Text = ""
            End If

            If TypeOf ctr Is Label Then
                Dim l As Label = CType(ctr, Label)
                l.Text = ""
            End If
        Next
    End Sub


    Private Sub btnBuscar_Click(sender As System.Object, e As System.EventArgs) Handles btnBuscar.Click
        ' A number in txtNuli loads that single book, and an empty box loads the full list and
        ' shows its first entry; non-numeric text makes CDbl throw here.
        If txtNuli.TextLength > 0 Then
            CargarDatos(CDbl(txtNuli.Text))
        Else
            CargarDatos()
        End If

        ' In both cases the inputs are left disabled, so the loaded record can only be viewed
        ' until editing is enabled again.
        habilitarTextos(False)
    End Sub

    ''' <summary>
    ''' para traer un libro
    ''' </summary>
    ''' <param name="nuli">nulo del libro</param>
    ''' <remarks>modificado: se carga toda la informacion desde la vista VLIBROS</remarks>
    Sub CargarDatos(ByVal nuli As Double)
        Try
            Dim dal As New Servicios.dataAccessHandler.DALVlIBROS
            ' The query result is materialized so that registro(0) can be read; if no book
            ' matches, registro(0) throws and the catch shows the message and returns without
            ' touching the controls.
            Dim registro As List(Of VLibros) = dal.listar_uno(nuli).ToList

            'llenar datatable con resultados de vista
            Dim dt As New DataTable
            ' ConvertToDataTable turns the VLibros list into rows whose column names are matched
            ' against control Tags.
            dt = rutinasComunes.ConvertToDataTable(Of VLibros)(registro)

            ' tipo and Me.Nuli are set before the controls are filled, so both hold the requested
            ' book even if filling stops partway.
            tipo = registro(0).TIPO
            Me.Nuli = nuli
            'recorremos la tabla y sus registros e iremos poniendo valores a las componentes
            llenarControles(dt)
            ' Filling txtTipo runs adecuarPlantilla, which empties txtAUT2 for a book: the record's own
            ' third author goes back in.
            txtAUT2.Text = registro(0).AUT2

            ' Content and references are fetched with the same number after the controls are
            ' filled, and then the navigation and edit buttons are enabled.
            traerContenido(nuli)
            traerReferencias(nuli)
            habiliTarBotones(True)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return
        End Try
    End Sub


    Private Sub llenarControles(ByVal tabla As Data.DataTable)
        Dim valor As String = ""
        Try
            ' Every row is written to the same controls, so with several rows the last one wins;
            ' with no rows nothing changes.
            For Each registro As DataRow In tabla.Rows
                For Each tabPagina As TabPage In tabLibros.Controls
                    For Each Ctrl As Control In tabPagina.Controls
                        If TypeOf Ctrl Is TextBox Or TypeOf Ctrl Is Label Then
                            If Ctrl.Tag <> "" Then

                                ' The current tag is kept in valor so the catch can show which
                                ' column stopped the fill; controls after it keep their old text.
                                valor = Ctrl.Tag
                                Ctrl.Text = obtenerValor(registro, Ctrl.Tag)

                            End If
                        End If
                    Next
                Next
            Next

        Catch ex As Exception
            MessageBox.Show(valor)
            Return
        End Try
    End Sub

    Private Function obtenerValor(ByVal reg As DataRow, ByVal columna As String) As String
        Dim valor As String = String.Empty
        Try
            ' A column name missing from the table, or a DBNull value that cannot convert to
            ' String, throws inside the Try, so the caller gets an empty string.
            If reg IsNot DBNull.Value Then
                valor = reg(columna)
            End If
        Catch ex As Exception
        End Try

        Return valor
    End Function

    Private Sub habilitarTextos(ByVal bloquear As Boolean)
        ' True enables and False disables each input type on the tab pages; labels and buttons are
        ' not touched.
        For Each tabPagina As TabPage In tabLibros.Controls
            For Each Ctrl As Control In tabPagina.Controls
                If TypeOf Ctrl Is TextBox Then Ctrl.Enabled = bloquear
                If TypeOf Ctrl Is ComboBox Then Ctrl.Enabled = bloquear
                If TypeOf Ctrl Is DateTimePicker Then Ctrl.Enabled = bloquear
                If TypeOf Ctrl Is NumericUpDown Then Ctrl.Enabled = bloquear
                If TypeOf Ctrl Is CheckBox Then Ctrl.Enabled = bloquear
            Next
        Next
    End Sub
#End Region

#Region "Procedimientos para llenar grilla o controles con data"


    ''' <summary>
    ''' para traer todos los registros de los libros
    ''' </summary>
    ''' <remarks></remarks>
    Sub CargarDatos()
        Dim dal As New Servicios.dataAccessHandler.DALlIBROS
        ' lista keeps the full book list and becomes the data source of bsLibros, whose current
        ' position drives the bound controls.
        lista = dal.listar

        bsLibros.DataSource = lista
        ' Bindings are added after the data source is set, so each tagged control binds to the
        ' LIBROS property named by its Tag.
        asignarBindingSource()
        ' The first document of the list is loaded as the arrows load one, so it is the one saved.
        If bsLibros.Count Then CargarDatos(CType(bsLibros.Current, LIBROS).NULI)
        ' The buttons are enabled even when the list is empty.
        habiliTarBotones(True)
    End Sub


    Private Sub habiliTarBotones(ByVal habilitar As Boolean)
        ' One flag sets the navigation, edit, delete, duplicate and cancel buttons together; the
        ' accept, new-record and reference buttons are not changed here.
        btnAnt.Enabled = habilitar
        btnProx.Enabled = habilitar
        btnCancelar.Enabled = habilitar
        btnEliminar.Enabled = habilitar
        btnModificar.Enabled = habilitar
        btnDuplicar.Enabled = habilitar
        btnFirst.Enabled = habilitar
        btnLast.Enabled = habilitar
    End Sub


    Private Sub asignarBindingSource()

        Try
            For Each tabPagina As TabPage In tabLibros.Controls
                For Each Ctrl As Control In tabPagina.Controls

                    If TypeOf Ctrl Is TextBox Then
                        If Ctrl.Tag <> "" Then
                            Dim txt As TextBox = CType(Ctrl, TextBox)

                            ' Binding only when the control has none means that repeated calls,
                            ' such as one per CargarDatos(), do not add a second Text binding,
                            ' which Windows Forms would reject.
                            If txt.DataBindings.Count = 0 Then
                                txt.DataBindings.Add("Text", bsLibros, txt.Tag)
                                ' AcceptsTab lets a tab keystroke go into a multiline text box
                                ' instead of moving focus.
                                txt.AcceptsTab = True
                            End If
                        End If
                    End If

                    If TypeOf Ctrl Is Label Then
                        If Ctrl.Tag <> "" Then
                            Dim lbl As Label = CType(Ctrl, Label)

                            If lbl.DataBindings.Count = 0 Then
                                lbl.DataBindings.Add("Text", bsLibros, lbl.Tag)
                            End If
                        End If
                    End If

                    If TypeOf Ctrl Is ComboBox Then
                        If Ctrl.Tag <> "" Then
                            Dim cb As ComboBox = CType(Ctrl, ComboBox)

                            If cb.DataBindings.Count = 0 Then
                                ' Combo boxes bind SelectedValue, so the tagged column is matched
                                ' against the combo's value member.
                                cb.DataBindings.Add("SelectedValue", bsLibros, cb.Tag)
                            End If
                        End If
                    End If

                    If TypeOf Ctrl Is NumericUpDown Then
                        If Ctrl.Tag <> "" Then
                            Dim num As NumericUpDown = CType(Ctrl, NumericUpDown)

                            If num.DataBindings.Count = 0 Then
                            End If
                        End If
                    End If

                    If TypeOf Ctrl Is DateTimePicker Then
                        If Ctrl.Tag <> "" Then
                            Dim dtp As DateTimePicker = CType(Ctrl, DateTimePicker)

                            If dtp.DataBindings.Count = 0 Then
                                ' Date pickers bind Value to the tagged column of the current
                                ' LIBROS.
                                dtp.DataBindings.Add("Value", bsLibros, dtp.Tag)
                            End If
                        End If
                    End If

                Next
            Next
        Catch ex As Exception
            Throw
        End Try

    End Sub
#End Region

End Class
