' Drives the catalogue form's record browsing, lookup lists and per-material layout. The previous
' and next buttons move the shared bsLibros BindingSource, read NULI from its current item into
' the form field Nuli, and then call CargarDatos and modificar to refill the controls. Each lookup
' combo is filled from a DAL class, showing NOMB and using a code column as its value. Pairs of
' controls are kept in step through TextChanged, Click and SelectionChangeCommitted handlers: the
' text box holds the stored code or value, while the combo, checkbox, rater or date picker shows
' it. adecuarPlantilla relabels, shows, hides and resizes fields for material type codes 0, 2, 3,
' 4 and 5.
Imports datos
Imports Servicios.dataAccessHandler
Imports System.Reflection

Partial Public Class FormaLibros
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks the controls placed directly on each tab page of tabLibros and clears the data
    ''' bindings of every tagged TextBox, Label, ComboBox, NumericUpDown and DateTimePicker.
    ''' Controls nested inside panels or group boxes on a page are not reached, because only each
    ''' page's own Controls collection is iterated.
    ''' </summary>
    Private Sub quitarBindingSource()
        For Each tb As TabPage In tabLibros.Controls
            For Each ctl As Control In tb.Controls()
                ' The Tag test limits unbinding to the tagged controls, so untagged controls of
                ' the same types keep whatever bindings they have.
                If TypeOf ctl Is TextBox AndAlso ctl.Tag <> "" Then

                    If CType(ctl, TextBox).DataBindings.Count <> 0 Then
                        CType(ctl, TextBox).DataBindings.Clear()
                    End If
                End If
                If TypeOf ctl Is Label AndAlso ctl.Tag <> "" Then

                    If CType(ctl, Label).DataBindings.Count <> 0 Then
                        CType(ctl, Label).DataBindings.Clear()
                    End If
                End If
                If TypeOf ctl Is ComboBox AndAlso ctl.Tag <> "" Then

                    If CType(ctl, ComboBox).DataBindings.Count <> 0 Then
                        CType(ctl, ComboBox).DataBindings.Clear()
                    End If
                End If
                If TypeOf ctl Is NumericUpDown AndAlso ctl.Tag <> "" Then

                    If CType(ctl, NumericUpDown).DataBindings.Count <> 0 Then
                        CType(ctl, NumericUpDown).DataBindings.Clear()
                    End If
                End If
                If TypeOf ctl Is DateTimePicker AndAlso ctl.Tag <> "" Then

                    If CType(ctl, DateTimePicker).DataBindings.Count <> 0 Then
                        CType(ctl, DateTimePicker).DataBindings.Clear()
                    End If
                End If

            Next
        Next
    End Sub

    ''' <summary>
    ''' Moves to the next item of bsLibros and reloads the whole form from that item's NULI. On the
    ''' last item MoveNext leaves the position unchanged, so the same record is simply loaded again.
    ''' An exception ends the handler without any message.
    ''' </summary>
    Private Sub btnProx_Click(sender As Object, e As EventArgs) Handles btnProx.Click
        Try
            Dim li As Object
            If Not bsLibros Is Nothing Then
                ' Count is used as a Boolean, so any nonzero count passes and an empty list does
                ' nothing.
                If bsLibros.Count Then
                    bsLibros.MoveNext()
                    li = bsLibros.Current
                    ' li is typed Object, so NULI is resolved late at run time; an item without
                    ' that member throws into the Catch.
                    Nuli = li.NULI
                    If Len(Nuli) Then
                        CargarDatos(Nuli)
                        modificar()
                    End If

                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same sequence as btnProx_Click but moving back; on the first item MovePrevious keeps
    ''' position 0 and the current record is reloaded.
    ''' </summary>
    Private Sub btnAnt_Click(sender As Object, e As EventArgs) Handles btnAnt.Click
        Try
            Dim li As Object
            If Not bsLibros Is Nothing Then
                If bsLibros.Count Then
                    bsLibros.MovePrevious()
                    li = bsLibros.Current
                    Nuli = li.NULI
                    If Len(Nuli) Then
                        CargarDatos(Nuli)
                        modificar()
                    End If

                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds a DataTable with one column per public field of T, named and typed after the field,
    ''' and one row per list item whose cells are copied by reflection. Only fields are read, not
    ''' properties, so a T that exposes properties only produces a table with no columns.
    ''' </summary>
    Public Sub bindForm(Of T)(list As IList(Of T))
        Dim dt As New DataTable()
        Dim fields As FieldInfo() = GetType(T).GetFields()
        For Each field As FieldInfo In fields
            dt.Columns.Add(field.Name, field.FieldType)
        Next

        For Each item As T In list
            Dim row As DataRow = dt.NewRow()
            For Each field As FieldInfo In fields
                row(field.Name) = field.GetValue(item)
            Next
            dt.Rows.Add(row)
        Next

    End Sub


    ''' <summary>
    ''' Creates bsLibros if the caller did not supply one, attaches its position and current-item
    ''' handlers, and loads the record in Nuli when it is nonzero. In catalogar mode it then swaps
    ''' TableLayoutPanel3 into TableLayoutPanel2's place and toggles the number: a nonzero Nuli, for
    ''' example 25, is loaded first and then reset to 0 with txtNuli blanked, while 0 becomes 1 with
    ''' txtNuli showing 1.
    ''' </summary>
    Private Sub FormaLibros_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If bsLibros Is Nothing Then
                bsLibros = New BindingSource
            End If
            AddHandler bsLibros.PositionChanged, AddressOf bslibros_PositionChanged
            AddHandler bsLibros.CurrentItemChanged, AddressOf bslibros_CurrentItemChanged
            If Len(Nuli) Then
                ' A numeric Nuli converts to True when nonzero, so Nuli = 0 skips loading.
                If Nuli Then
                    CargarDatos(Nuli)
                    modificar()
                End If
            End If
            If catalogar Then
                If Nuli Then
                    Nuli = 0
                    txtNuli.Text = Nothing
                Else
                    Nuli = 1
                    txtNuli.Text = 1
                End If
                anterior = Nothing
                TableLayoutPanel2.Visible = False
                TableLayoutPanel3.Visible = True
                TableLayoutPanel3.Location = TableLayoutPanel2.Location
            End If
            ' And is not short-circuited in VB, but both operands are plain flags, so the
            ' repositioning runs only when catalogar and modificando are both set.
            If catalogar And modificando Then
                TableLayoutPanel3.Location = TableLayoutPanel2.Location
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies an existing record under a new number. listar_libro fetches the original into
    ''' anterior, and dallib.duplicar returns the new NULI, which is written to txtNuli. Then the
    ''' content memo, the original's references and the picture in PictureBox1 are stored under that
    ''' new number, and the form is reloaded. txtNuli must be set before these steps because each of
    ''' them reads the new number back from it. Exceptions are rethrown to the caller.
    ''' </summary>
    Private Sub duplicarRegistro(NULI1 As Double)
        Try
            Dim dallib As New DALlIBROS
            Dim NULIorig As Double
            Dim NULINew As Double
            anterior = dallib.listar_libro(NULI1)
            NULIorig = anterior.NULI
            NULINew = 0
            If Not anterior Is Nothing Then
                NULINew = dallib.duplicar(anterior)
                txtNuli.Text = NULINew
                If txtCONTMEMO.TextLength > 0 Then
                    Dim DALCONTENIDO As New DALCONTENIDO
                    DALCONTENIDO.insertar(CDbl(txtNuli.Text), txtCONTMEMO.Text)
                End If
                ' References are copied from the original number NULIorig to the new one, so the
                ' duplicate starts with the same reference links.
                insertarReferencias(NULIorig, CDbl(txtNuli.Text))
                traerReferencias(Nuli)
                Nuli = CDbl(txtNuli.Text)
                ' guardaImagen saves the picture under the new number, and its return value is
                ' kept in txtFOTO.
                txtFOTO.Text = rutinasComunes.guardaImagen(CDbl(txtNuli.Text), PictureBox1)

                CargarDatos(Nuli)

            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Fills cmbTipo with the material types, showing NOMB and using TIPO as the value, then clears
    ''' the selection so that no type looks chosen until the user picks one. A data error is
    ''' rethrown before the selection is reset.
    ''' </summary>
    Private Sub llenaComboLibros()
        Dim Tipo As New List(Of datos.TIPOMATERIAL)
        Dim DALTIPOMATERIAL As DALTIPOMATERIAL
        Try
            DALTIPOMATERIAL = New DALTIPOMATERIAL
            Tipo = DALTIPOMATERIAL.listar
            cmbTipo.DataSource = Tipo
            cmbTipo.DisplayMember = "NOMB"
            cmbTipo.ValueMember = "TIPO"
        Catch ex As Exception
            Throw
        End Try
        Me.cmbTipo.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Loads the rating list into cmbPUBL with NUCA as the value. It runs on every click and
    ''' drop-down of the combo, so the list is queried again each time, and it does not clear the
    ''' current selection.
    ''' </summary>
    Private Sub llenaCombosPUBL()
        Dim Tipo As New List(Of datos.CALIFICACION)
        Dim DALCALIFICACION As DALCALIFICACION
        Try
            DALCALIFICACION = New DALCALIFICACION
            Tipo = DALCALIFICACION.listar
            cmbPUBL.DataSource = Tipo
            cmbPUBL.DisplayMember = "NOMB"
            cmbPUBL.ValueMember = "NUCA"
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Puts the stored contents text for record nuli into txtCONTMEMO.
    ''' </summary>
    Private Sub traerContenido(ByVal nuli As Double)
        Dim DALCONTENIDO As New DALCONTENIDO
        If Len(nuli) > 0 Then
            txtCONTMEMO.Text = DALCONTENIDO.listar(nuli)
        End If
    End Sub
    ''' <summary>
    ''' Binds the references linked to record nuli to dtvRefeIncorp and shapes the grid. The nuli
    ''' and NURE key columns are hidden, and REFE, with a blank header, is widened to the grid width
    ''' minus 5 pixels. The bound data must expose all three column names, or the column lookups
    ''' below fail.
    ''' </summary>
    Private Sub traerReferencias(ByVal nuli As Double)
        Dim DALVLIBROREFERENC As New DALVLIBROREFERENC
        If Len(nuli) > 0 Then
            dtvRefeIncorp.DataSource = DALVLIBROREFERENC.listar(nuli)
        End If
        btnRemoveRef.Enabled = True
        dtvRefeIncorp.Columns("nuli").Visible = False
        dtvRefeIncorp.Columns("NURE").Visible = False
        dtvRefeIncorp.Columns("REFE").HeaderText = ""
        dtvRefeIncorp.Columns("REFE").Width = dtvRefeIncorp.Width - 5
    End Sub

    Private Sub TabPage4_Click(sender As Object, e As EventArgs) Handles TabPage4.Click
        ' txtNuli.Text is converted implicitly to Double here, so an empty or non-numeric number
        ' throws.
        traerReferencias(txtNuli.Text)
    End Sub

    Private Sub cmbTipo_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbTipo.KeyDown

    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only on a user choice, not when code sets the selection, so
    ''' the form's tipo and txtTipo change only through the user.
    ''' </summary>
    Private Sub cmbTipo_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbTipo.SelectionChangeCommitted
        If Me.cmbTipo.SelectedIndex <> -1 Then
            tipo = cmbTipo.SelectedValue
            txtTipo.Text = tipo
        End If
    End Sub

    ''' <summary>
    ''' Reconfigures shared controls for a material type: 0 book, 2 film, 3 music, 4 application, 5
    ''' newspaper. Any other code, such as 1, leaves the layout as it was. When the form combo
    ''' cmbForm is shown, the title box sits at (295, 29) with width 266. When cmbForm is hidden,
    ''' the title box takes cmbForm's location and widens to 424. The title label always takes
    ''' Label2's Y.
    ''' </summary>
    Private Sub adecuarPlantilla(ByVal Tipo As Integer)
        Dim ps As Point
        'libro
        If Tipo = 0 Then
            Me.Label2.Visible = True
            Me.cmbForm.Visible = True
            lblAUT2.Visible = True
            txtAUT2.Visible = True
            txtAUT2.Text = ""
            ' ps is reused. X and Y are set for the text box, then only Y is replaced, so the
            ' label keeps X = 295 and lines up vertically with Label2.
            ps.X = 295
            ps.Y = 29
            txtTITU.Location = ps
            txtTITU.Width = 266
            ps.Y = Label2.Location.Y
            Me.lblTitulo.Text = "Titulo"
            Me.lblTitulo.Location = ps
            Me.lblTIT1.Text = "Subtitulo"
            Me.lblAuto.Text = "Autor"
            Me.Label15.Text = "Autor"
            Me.lblAut1.Text = "Segundo Autor"
            Me.lblTRAD.Text = "Traductor"
            Me.lblISBN.Text = "ISBN"
            lblISBN.Visible = True
            Me.txtISBN.Visible = True
            Me.txtTRAD.Width = 340
            Me.lblTORI.Text = "Titulo Original"
            Me.lblADAP.Visible = False
            Me.txtADAP.Visible = False
            Me.txtTORI.Width = Me.txtAUTO.Width
            Me.lblGENE.Visible = True
            Me.cmbGene.Visible = True
            Me.lblAUT2.Text = "Tercer Autor"
            Me.txtAUT1.Width = 342
            Me.lblCIUD.Text = "Publicado en"
            Me.lblEDIT.Text = "Editorial"
            Me.lblEDIC.Text = "Edición"
            Me.txtVOLU.Visible = True
            Me.lblVOLU.Visible = True
            Me.lblPAGI.Text = "Paginas"
            Me.cmbForm1.Visible = False
            cmbFotografia.Visible = False
            txtFOTOGRAFIA.Text = ""
            Me.Label29.Text = "Observaciones"
            Me.Label28.Text = "Colección"
        End If
        If Tipo = 2 Then
            'cine
            Me.Label2.Visible = False
            Me.cmbForm.Visible = False
            lblAUT2.Visible = False
            txtAUT2.Visible = False
            ' cmbForm keeps its Location while hidden, so the title box can move into its slot.
            ps = Me.cmbForm.Location
            txtTITU.Location = ps
            txtTITU.Width = 424
            ps.Y = Label2.Location.Y
            Me.lblTitulo.Location = ps
            Me.lblTIT1.Text = "Subtitulo"
            lblAuto.Text = "Director"
            Label15.Text = "Director"
            lblAut1.Text = "Reparto"
            lblTRAD.Text = "Guion"
            Me.lblISBN.Visible = True
            Me.txtISBN.Visible = True
            txtTRAD.Width = 340
            lblISBN.Text = "Cont. específico"
            lblTORI.Text = "Titulo Original"
            lblADAP.Visible = True
            txtADAP.Visible = True
            ' Film shows an adaptation box beside the original title, so txtTORI shrinks by that
            ' box's width plus a 10 pixel gap. The other types restore the full txtAUTO width.
            txtTORI.Width = txtAUTO.Width - txtADAP.Width - 10
            lblGENE.Visible = True
            cmbGene.Visible = True
            txtAUT1.Width = 638
            lblCIUD.Text = "Nacionalidad"
            lblEDIT.Text = "Productora"
            lblEDIC.Text = "Fotografía"
            txtVOLU.Visible = False
            lblVOLU.Visible = False
            lblPAGI.Text = "Duración"
            cmbForm1.Visible = True
            cmbFotografia.Visible = True
            Label29.Text = "Premios"
            Label28.Text = "Distribuidora"
        End If
        If Tipo = 3 Then
            'musica
            Me.Label2.Visible = True
            Me.cmbForm.Visible = True
            lblAUT2.Visible = True
            txtAUT2.Visible = True
            lblAUT2.Text = "Orquesta"
            ps.X = 295
            ps.Y = 29
            txtTITU.Location = ps
            txtTITU.Width = 266
            ps.Y = Label2.Location.Y
            Me.lblTitulo.Location = ps
            Me.lblTitulo.Text = "Titulo de la Obra"
            Me.lblTIT1.Text = "Titulo del Disco"
            Me.lblAuto.Text = "Compositor"
            Me.Label15.Text = "Compositor"
            Me.lblAut1.Text = "Director"
            Me.lblTRAD.Text = "Traductor"
            ' With the ISBN box hidden, txtTRAD grows by txtISBN's width to fill the freed space.
            ' Types that show ISBN set it back to 340.
            Me.txtTRAD.Width = 340 + txtISBN.Width
            Me.lblISBN.Visible = False
            Me.txtISBN.Visible = False
            Me.lblTORI.Text = "Solista"
            Me.lblADAP.Visible = False
            Me.txtADAP.Visible = False
            Me.txtTORI.Width = Me.txtAUTO.Width
            Me.lblGENE.Visible = True
            Me.cmbGene.Visible = True
            Me.lblAUT2.Text = "Orquesta"
            Me.txtAUT1.Width = 342
            Me.lblCIUD.Text = "Editado en"
            Me.lblEDIT.Text = "Sello Discografico"
            Me.lblEDIC.Text = "Sonido"
            Me.txtVOLU.Visible = True
            Me.lblVOLU.Visible = True
            Me.lblPAGI.Text = "Duración"
            Me.cmbForm1.Visible = True
            Me.cmbFotografia.Visible = True
            Me.Label29.Text = "Observaciones"
            Me.Label28.Text = "Colección"
        End If
        If Tipo = 4 Then
            'Aplicativo
            Me.Label2.Visible = True
            Me.cmbForm.Visible = True
            lblAUT2.Visible = True
            txtAUT2.Visible = True
            lblAUT2.Text = "Tercer Autor"
            ps.X = 295
            ps.Y = 29
            txtTITU.Location = ps
            txtTITU.Width = 266
            ps.Y = Label2.Location.Y
            Me.lblTitulo.Text = "Titulo"
            Me.lblTitulo.Location = ps
            Me.lblTIT1.Text = "Subtitulo"
            Me.lblAuto.Text = "Autor"
            Me.Label15.Text = "Autor"
            Me.lblAut1.Text = "Segundo Autor"
            Me.lblTRAD.Text = "Realizador"
            Me.lblISBN.Text = "ISBN"
            lblISBN.Visible = False
            Me.txtISBN.Visible = False
            Me.txtTRAD.Width = 340 + txtISBN.Width
            Me.lblTORI.Text = "Titulo Original"
            Me.lblADAP.Visible = False
            Me.txtADAP.Visible = False
            Me.txtTORI.Width = Me.txtAUTO.Width
            Me.lblGENE.Visible = False
            Me.cmbGene.Visible = False
            Me.lblAUT2.Text = "Tercer Autor"
            Me.txtAUT1.Width = 342
            Me.lblCIUD.Text = "Publicado en"
            Me.lblEDIT.Text = "Editorial"
            Me.lblEDIC.Text = "Edición"
            Me.txtVOLU.Visible = True
            Me.lblVOLU.Visible = True
            Me.lblPAGI.Text = "No. Diapositivas"
            Me.cmbForm1.Visible = True
            cmbFotografia.Visible = False
            Me.Label29.Text = "Observaciones"
            Me.Label28.Text = "Colección"
        End If
        If Tipo = 5 Then
            'Periodico
            Me.Label2.Visible = False
            Me.cmbForm.Visible = False
            lblAUT2.Visible = True
            txtAUT2.Visible = True
            lblAUT2.Text = "Tercer Autor"
            ps = Me.cmbForm.Location
            txtTITU.Location = ps
            txtTITU.Width = 424
            ps.Y = Label2.Location.Y
            Me.lblTitulo.Location = ps
            Me.lblTitulo.Text = "Titulo"
            Me.lblTitulo.Location = ps
            Me.lblTIT1.Text = "Subtitulo"
            Me.lblAuto.Text = "Autor"
            Me.Label15.Text = "Autor"
            Me.lblAut1.Text = "Segundo Autor"
            Me.lblTRAD.Text = "Traductor"
            Me.lblISBN.Text = "ISBN"
            lblISBN.Visible = True
            Me.txtISBN.Visible = True
            Me.txtTRAD.Width = 340
            Me.lblTORI.Text = "Titulo Original"
            Me.lblADAP.Visible = False
            Me.txtADAP.Visible = False
            Me.txtTORI.Width = Me.txtAUTO.Width
            Me.lblGENE.Visible = False
            Me.cmbGene.Visible = False
            Me.txtAUT1.Width = 342
            Me.lblCIUD.Text = "Publicado en"
            Me.lblEDIT.Text = "Editorial"
            Me.lblEDIC.Text = "Edición"
            Me.txtVOLU.Visible = True
            Me.lblVOLU.Visible = True
            Me.lblPAGI.Text = "Paginas"
            Me.cmbForm1.Visible = False
            Me.cmbFotografia.Visible = False
            Me.Label29.Text = "Observaciones"
            Me.Label28.Text = "Colección"
        End If

    End Sub

    ''' <summary>
    ''' Lists the forms for the material type into cmbForm, with NUFO as the value. A data error
    ''' leaves the combo as it was, and the selection is cleared either way.
    ''' </summary>
    Private Sub llenaComboForm(ByVal tipo As Integer)
        Dim Formas As New List(Of datos.FORM)
        Dim DALFORM As DALFORM
        DALFORM = New DALFORM
        Try
            Formas = DALFORM.listar(tipo)
            cmbForm.DataSource = Formas
            cmbForm.DisplayMember = "NOMB"
            cmbForm.ValueMember = "NUFO"
        Catch ex As Exception

        End Try
        cmbForm.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Lists genres filtered by material type and form into cmbGene, with NUGE as the value, and
    ''' clears the selection. cmbGene_Click passes form 0 for films.
    ''' </summary>
    Private Sub llenaComboGene(ByVal tipo As Integer, ByVal FORMA As Integer)
        Dim Formas As New List(Of datos.GENECINE)
        Dim DALGENECINE As DALGENECINE
        DALGENECINE = New DALGENECINE
        Try
            Formas = DALGENECINE.listar(tipo, FORMA)
            cmbGene.DataSource = Formas
            cmbGene.DisplayMember = "NOMB"
            cmbGene.ValueMember = "NUGE"
        Catch ex As Exception

        End Try
        cmbGene.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' Single-argument variant: genres for the type only, with no error handling, and the selection
    ''' is not cleared.
    ''' </summary>
    Private Sub llenaCombosGene(ByVal tipo As Integer)
        Dim Generos As New List(Of datos.GENECINE)
        Dim DALGENECINE As DALGENECINE
        DALGENECINE = New DALGENECINE
        Generos = DALGENECINE.listar(CLng(tipo))
        cmbGene.DataSource = Generos
        cmbGene.DisplayMember = "NOMB"
        cmbGene.ValueMember = "NUGE"
    End Sub
    Private Sub llenaComboIdio()
        Dim Idiomas As New List(Of datos.IDIOMAS)
        Dim DALIDIOMAS As DALIDIOMAS
        DALIDIOMAS = New DALIDIOMAS
        Try
            Idiomas = DALIDIOMAS.listar
            cmbIdio.DataSource = Idiomas
            cmbIdio.DisplayMember = "NOMB"
            cmbIdio.ValueMember = "NUID"
        Catch ex As Exception

        End Try
        cmbIdio.SelectedIndex = -1
    End Sub

    Private Sub llenaComboForm1()
        Dim Formas As New List(Of datos.FORMATOS)
        Dim DALFORMATOS As DALFORMATOS
        DALFORMATOS = New DALFORMATOS
        Try
            Formas = DALFORMATOS.listar
            cmbForm1.DataSource = Formas.ToList
            cmbForm1.DisplayMember = "NOMB"
            cmbForm1.ValueMember = "NUFO"
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Filters quality entries by the form-level tipo rather than by a parameter, so it must run
    ''' after tipo is set; idCal is the value column.
    ''' </summary>
    Private Sub llenaComboFotografia()
        Dim Formas As New List(Of datos.CALIDADMATERIAL)
        Dim DALCALIDADMATERIAL As DALCALIDADMATERIAL
        DALCALIDADMATERIAL = New DALCALIDADMATERIAL
        Try
            Formas = DALCALIDADMATERIAL.listar(tipo)
            cmbFotografia.DataSource = Formas.ToList
            cmbFotografia.DisplayMember = "NOMB"
            cmbFotografia.ValueMember = "idCal"
        Catch ex As Exception

        End Try
    End Sub

#Region "Funciones con bindings"

    Private Sub bslibros_CurrentChanged(sender As Object, e As EventArgs)
        MessageBox.Show("Cambio")
    End Sub

    Private Sub bslibros_PositionChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub bslibros_CurrentItemChanged(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' txtGENE holds the genre code. Each change shows the matching name in cmbGene, and CInt
    ''' throws on non-numeric text.
    ''' </summary>
    Private Sub txtGENE_TextChanged(sender As Object, e As EventArgs) Handles txtGENE.TextChanged
        Dim DALGENECINE = New DALGENECINE
        If txtGENE.TextLength > 0 Then
            cmbGene.Text = DALGENECINE.listar_NOMB(CInt(txtGENE.Text))
        End If

    End Sub

    ''' <summary>
    ''' Refills the genre list when the combo is clicked. Films (tipo 2) ignore the form; other
    ''' types filter by formato, which txtFORM_TextChanged sets.
    ''' </summary>
    Private Sub cmbGene_Click(sender As Object, e As EventArgs) Handles cmbGene.Click
        If tipo = 2 Then
            llenaComboGene(tipo, 0)
        Else
            llenaComboGene(tipo, formato)
        End If
    End Sub


    Private Sub cmbGene_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbGene.SelectionChangeCommitted
        If cmbGene.SelectedIndex <> -1 Then
            ' Writing the code to txtGENE raises txtGENE_TextChanged, which looks the name up
            ' again and sets the combo text.
            txtGENE.Text = cmbGene.SelectedValue
        End If
    End Sub

    ''' <summary>
    ''' txtFORM holds the form code; it also updates formato, which the genre filter reads, and
    ''' shows the form name in cmbForm.
    ''' </summary>
    Private Sub txtFORM_TextChanged(sender As Object, e As EventArgs) Handles txtFORM.TextChanged
        If txtFORM.TextLength > 0 Then
            formato = txtFORM.Text
            Dim DALFORM = New DALFORM
            Me.cmbForm.Text = DALFORM.listar_NOMB(CInt(txtFORM.Text))
        End If
    End Sub
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        If TextBox1.TextLength > 0 Then
            ' Setting Value raises ValueChanged, which writes the picker's value back as text. The
            ' round trip stops because neither control raises its change event when given an equal
            ' value.
            DateTimePicker1.Value = TextBox1.Text
        End If
    End Sub

    Private Sub DateTimePicker1_MouseDown(sender As Object, e As MouseEventArgs) Handles DateTimePicker1.MouseDown
        ' Copies the picker's value into TextBox1 when the picker is clicked.
        TextBox1.Text = DateTimePicker1.Value
    End Sub

    Private Sub DateTimePicker1_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker1.ValueChanged
        TextBox1.Text = DateTimePicker1.Value
    End Sub


    ''' <summary>
    ''' txtValo holds the rating as text for Rater1; empty text shows a zero rating.
    ''' </summary>
    Private Sub TxtValo_TextChanged(sender As Object, e As EventArgs) Handles txtValo.TextChanged
        If txtValo.TextLength > 0 Then
            Rater1.CurrentRating = txtValo.Text
        Else
            Rater1.CurrentRating = 0
        End If
    End Sub
    ''' <summary>
    ''' txtPUBL holds the NUCA code, and its name is shown in cmbPUBL.
    ''' </summary>
    Private Sub txtPUBL_TextChanged(sender As Object, e As EventArgs) Handles txtPUBL.TextChanged
        Dim DALCALIFICACION = New DALCALIFICACION
        If txtPUBL.TextLength > 0 Then
            cmbPUBL.Text = DALCALIFICACION.listar_Nomb(txtPUBL.Text)
        End If

    End Sub

    Private Sub cmbPUBL_Click(sender As Object, e As EventArgs) Handles cmbPUBL.Click
        llenaCombosPUBL()
    End Sub

    Private Sub cmbPUBL_DropDown(sender As Object, e As EventArgs) Handles cmbPUBL.DropDown
        llenaCombosPUBL()
    End Sub
    Private Sub cmbPUBL_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbPUBL.SelectionChangeCommitted
        If cmbPUBL.SelectedIndex <> -1 Then
            txtPUBL.Text = cmbPUBL.SelectedValue
        End If
    End Sub

    Private Sub txtDESI_TextChanged(sender As Object, e As EventArgs) Handles txtDESI.TextChanged
        If txtDESI.TextLength > 0 Then
            ' CBool accepts "True"/"False" or numeric text, so txtDESI can hold either form; empty
            ' text unchecks the box.
            chkDESI.Checked = CBool(txtDESI.Text)
        Else
            chkDESI.Checked = False
        End If
    End Sub

    Private Sub chkDESI_Click(sender As Object, e As EventArgs) Handles chkDESI.Click
        If chkDESI.Checked Then
            ' A Boolean assigned to Text becomes "True" or "False", which CBool in
            ' txtDESI_TextChanged reads back.
            txtDESI.Text = True
        Else
            txtDESI.Text = False
        End If
    End Sub

    ''' <summary>
    ''' Enter with text asks for confirmation, creates a new reference from txtRefe and reports the
    ''' result. CargarDatosreferencia("") then reloads the list, on Enter even when the box was
    ''' empty or the insert failed, but not when the user answers No.
    ''' </summary>
    Private Sub txtRefe_KeyDown(sender As Object, e As KeyEventArgs) Handles txtRefe.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtRefe.TextLength > 0 Then
                'guardar referencia
                Dim resp1 As DialogResult = MessageBox.Show("Está seguro de crear referencia", "Mensaje", MessageBoxButtons.YesNo)
                If resp1 = DialogResult.No Then
                    Exit Sub
                End If
                Dim DALREFERENC = New DALREFERENC
                If DALREFERENC.insertarREFERENC(txtRefe.Text) Then
                    MessageBox.Show("Referencia creada con exito")
                Else
                    MessageBox.Show("No se pudo crear referencia")
                End If

            End If
            CargarDatosreferencia("")
        Else

            If e.KeyValue = 13 Then
                MostrarReferencias(txtRefe.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the references matching Refe in dtgReferencias, or every reference when Refe is empty.
    ''' </summary>
    Private Sub MostrarReferencias(Refe As String)
        Dim DALREFERENC = New DALREFERENC
        If Len(Refe) > 0 Then
            dtgReferencias.DataSource = DALREFERENC.listaREFERENC(Refe)
        Else
            Dim Editorial As ICollection(Of datos.custom.REFERENC) = DALREFERENC.listaREFERENC
            dtgReferencias.DataSource = Editorial
        End If
    End Sub

    ''' <summary>
    ''' Links the reference selected in dtgReferencias to the current record and refreshes the
    ''' linked list. It does nothing when txtNuli is empty, and any error ends the handler silently.
    ''' </summary>
    Private Sub btnAddRef_Click(sender As Object, e As EventArgs) Handles btnAddRef.Click
        Try
            Dim RefSel As DataGridViewRow
            Dim nuli As Double
            Dim nure As Double
            nuli = txtNuli.Text
            If txtNuli.TextLength = 0 Then
                Exit Sub
            End If
            RefSel = dtgReferencias.CurrentRow
            ' The first cell of the selected row must hold the reference number NURE.
            nure = RefSel.Cells(0).Value
            Dim DALVCL_REF = New DALVCL_REF
            DALVCL_REF.insertar(nuli, nure)
            traerReferencias(nuli)
        Catch ex As Exception

        End Try
    End Sub

#End Region
End Class
