' A Windows form for showing, browsing, editing, inserting and deleting SOCIOS records one at a
' time. Each data control's Tag holds the column or property it maps to. Loading by number runs a
' DALVSOCIOS query and copies a DataTable into the tagged text boxes and labels. Loading with no
' number puts the whole DALSOCIOS list in bsSocios and binds the tagged controls to it, and the
' navigation buttons reload each current item by its number. Saving builds a SOCIOS from the
' tagged controls and either inserts it under a member limit or updates it against anterior, which
' modificar fills and limpiar clears.
Imports Servicios
Imports datos
Imports System.Data.OleDb
Imports System.IO
Imports System.Drawing.Imaging

Public Class FormaSocios
    ''' <summary>
    ''' Set True by modificar and back to False after accepting or cancelling an edit.
    ''' </summary>
    Private _modificando As Boolean = False
    ''' <summary>
    ''' A caller may replace this after construction; Load creates a new one only if it has been set
    ''' to Nothing.
    ''' </summary>
    Public Property bsSocios As BindingSource
    ''' <summary>
    ''' Holds the result of the number-based query, used only as the source of the DataTable in
    ''' CargarDatos(Double).
    ''' </summary>
    Private lista As IEnumerable(Of VTodosSocios)
    ''' <summary>
    ''' The stored record read before editing. Nothing or a record whose NUSO is 0 makes
    ''' grabarRegistro insert; any other record is passed as the old value to the update.
    ''' </summary>
    Private anterior As SOCIOS
    ''' <summary>
    ''' Number of the member on screen, with 0 meaning none. A caller can set it before showing the
    ''' form, and it is also written by txtNuso's change handler, by navigation and after an insert.
    ''' </summary>
    Public Property Nuso As Double
    Public Property tipo As Integer

    ''' <summary>
    ''' A property without an initializer is still Nothing here, so every new form starts with its
    ''' own BindingSource once the designer controls exist.
    ''' </summary>
    Sub New()
        InitializeComponent()
        If bsSocios Is Nothing Then
            bsSocios = New BindingSource
        End If
    End Sub
    Private Sub btnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Text in txtNuso is implicitly converted to Double for a single-member load, and an empty box
    ''' loads and binds the full list instead. Either way, the inputs are disabled afterwards.
    ''' </summary>
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        If txtNuso.TextLength > 0 Then
            CargarDatos(txtNuso.Text)
        Else
            CargarDatos()
        End If

        habilitarTextos(False)
    End Sub
    ''' <summary>
    ''' The same number is passed as both arguments of listar. The rows reach the form by copying
    ''' values, so bsSocios and any bindings it already drives are left as they were.
    ''' </summary>
    Private Sub CargarDatos(nuso As Double)
        Dim alistar As New Servicios.dataAccessHandler.DALVSOCIOS
        lista = alistar.listar(nuso, nuso)
        Dim tabla As New DataTable
        tabla = rutinasComunes.ConvertToDataTable(Of VTodosSocios)(lista.ToList)
        llenarControles(tabla)
        habiliTarBotones(True)
    End Sub
    ''' <summary>
    ''' Every row is applied in turn, so when several rows come back the last one's values remain,
    ''' and zero rows leave the controls untouched. If an error occurs, the loop stops and the
    ''' message shows the Tag of the control being filled.
    ''' </summary>
    Private Sub llenarControles(tabla As DataTable)
        Dim columnas As String = ""

        Try

            For Each reg As DataRow In tabla.Rows
                For Each ctrl As Control In Me.Controls
                    If TypeOf ctrl Is TextBox Or TypeOf ctrl Is Label Then
                        ' Tag is an Object, and VB treats Nothing as equal to "" here, so untagged
                        ' controls are skipped.
                        If ctrl.Tag <> "" Then
                            columnas = ctrl.Tag
                            ctrl.Text = obtenerValor(reg, ctrl.Tag)
                        End If
                    End If
                Next
            Next
        Catch ex As Exception
            MessageBox.Show(columnas)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the cell as a String. A Tag naming no column, or a DBNull cell that cannot be
    ''' converted to String, raises an exception that is swallowed, and the empty string is returned
    ''' instead.
    ''' </summary>
    Private Function obtenerValor(ByVal reg As DataRow, ByVal columna As String) As String
        Dim nada As String
        nada = String.Empty
        Try
            If reg IsNot DBNull.Value Then
                nada = reg.Item(columna)
            End If
        Catch ex As Exception

        End Try
        Return nada
    End Function
    ''' <summary>
    ''' True enables and False disables. Buttons are included, so every Button placed directly on
    ''' the form follows the flag as well. Controls nested in panels or group boxes are not part of
    ''' Me.Controls and are not reached.
    ''' </summary>
    Private Sub habilitarTextos(bloquear As Boolean)

        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is TextBox Then

                ctrl.Enabled = bloquear
            End If
            If TypeOf ctrl Is ComboBox Then

                ctrl.Enabled = bloquear
            End If
            If TypeOf ctrl Is DateTimePicker Then

                ctrl.Enabled = bloquear
            End If
            If TypeOf ctrl Is NumericUpDown Then

                ctrl.Enabled = bloquear
            End If
            If TypeOf ctrl Is CheckBox Then

                ctrl.Enabled = bloquear
            End If
            If TypeOf ctrl Is Button Then

                ctrl.Enabled = bloquear
            End If

        Next

    End Sub
    ''' <summary>
    ''' btnAceptar is left out; modificar, btnAceptar_Click and btnCancelar_Click manage it.
    ''' </summary>
    Private Sub habiliTarBotones(habilitar As Boolean)
        btnAnt.Enabled = habilitar
        btnProx.Enabled = habilitar
        btnCancelar.Enabled = habilitar
        btnEliminar.Enabled = habilitar
        btnModificar.Enabled = habilitar
        btnFirst.Enabled = habilitar
        btnLast.Enabled = habilitar


    End Sub
    ''' <summary>
    ''' The whole list is placed in bsSocios as a List(Of SOCIOS), which is what the navigation
    ''' buttons move through and what limpiar empties.
    ''' </summary>
    Private Sub CargarDatos()

        Dim acarga As New Servicios.dataAccessHandler.DALSOCIOS
        Dim lista2 As IEnumerable(Of SOCIOS)
        lista2 = acarga.listar("").ToList
        bsSocios.DataSource = lista2
        asignarBindingSource()
        habiliTarBotones(True)
    End Sub
    ''' <summary>
    ''' Text boxes and labels bind Text, combo boxes bind SelectedValue, date pickers bind Value and
    ''' check boxes bind CheckState, each to the member named by the Tag. A control that already has
    ''' a binding is skipped, so repeated loads reuse the first bindings rather than adding a second
    ''' one for the same property, which would throw.
    ''' </summary>
    Private Sub asignarBindingSource()
        Try

            For Each ctrl As Control In Me.Controls

                If TypeOf ctrl Is TextBox AndAlso ctrl.Tag <> "" Then
                    Dim texto As TextBox
                    texto = ctrl
                    If texto.DataBindings.Count = 0 Then
                        texto.DataBindings.Add("Text", bsSocios, texto.Tag)
                    End If
                End If
                If TypeOf ctrl Is Label AndAlso ctrl.Tag <> "" Then
                    Dim lbl As Label
                    lbl = ctrl
                    If lbl.DataBindings.Count = 0 Then
                        lbl.DataBindings.Add("Text", bsSocios, lbl.Tag)
                    End If
                End If
                If TypeOf ctrl Is ComboBox AndAlso ctrl.Tag <> "" Then
                    Dim cmb As ComboBox
                    cmb = ctrl
                    If cmb.DataBindings.Count = 0 Then
                        cmb.DataBindings.Add("SelectedValue", bsSocios, cmb.Tag)
                    End If
                End If
                If TypeOf ctrl Is NumericUpDown AndAlso ctrl.Tag <> "" Then
                    Dim nud As NumericUpDown
                    nud = ctrl
                    If nud.DataBindings.Count = 0 Then

                    End If
                End If
                If TypeOf ctrl Is DateTimePicker AndAlso ctrl.Tag <> "" Then
                    Dim dtp As DateTimePicker
                    dtp = ctrl
                    If dtp.DataBindings.Count = 0 Then
                        dtp.DataBindings.Add("Value", bsSocios, dtp.Tag)
                    End If
                End If
                If TypeOf ctrl Is CheckBox AndAlso ctrl.Tag <> "" Then
                    Dim cbo As CheckBox
                    cbo = ctrl
                    If cbo.DataBindings.Count = 0 Then
                        cbo.DataBindings.Add("CheckState", bsSocios, cbo.Tag)
                    End If
                End If

            Next
        Catch ex As Exception
            ' Any failure while adding a binding goes to the caller unchanged.
            Throw
        End Try


    End Sub
    ''' <summary>
    ''' Removes the bindings that asignarBindingSource adds, except on check boxes, which keep
    ''' theirs.
    ''' </summary>
    Private Sub quitarBindingSource()
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is TextBox AndAlso ctrl.Tag <> "" Then
                Dim texto As TextBox
                texto = ctrl
                If texto.DataBindings.Count <> 0 Then
                    texto.DataBindings.Clear()
                End If
            End If
            If TypeOf ctrl Is Label AndAlso ctrl.Tag <> "" Then
                Dim lbl As Label
                lbl = ctrl
                If lbl.DataBindings.Count <> 0 Then
                    lbl.DataBindings.Clear()
                End If
            End If
            If TypeOf ctrl Is ComboBox AndAlso ctrl.Tag <> "" Then
                Dim cmb As ComboBox
                cmb = ctrl
                If cmb.DataBindings.Count <> 0 Then
                    cmb.DataBindings.Clear()
                End If
            End If
            If TypeOf ctrl Is NumericUpDown AndAlso ctrl.Tag <> "" Then
                Dim nud As NumericUpDown
                nud = ctrl
                If nud.DataBindings.Count <> 0 Then
                    nud.DataBindings.Clear()
                End If
            End If
            If TypeOf ctrl Is DateTimePicker AndAlso ctrl.Tag <> "" Then
                Dim dtp As DateTimePicker
                dtp = ctrl
                If dtp.DataBindings.Count <> 0 Then
                    dtp.DataBindings.Clear()
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' With a nonzero Nuso set by the caller, that member is loaded and edit mode starts at once.
    ''' Otherwise the form opens empty for a new member, with today's short date in txtALTA and the
    ''' record buttons disabled.
    ''' </summary>
    Private Sub FormaSocios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If bsSocios Is Nothing Then
            bsSocios = New BindingSource
        End If
        If Len(Nuso) <> 0 AndAlso Nuso <> 0 Then
            CargarDatos(Nuso)
            modificar()
        Else
            txtALTA.Text = Now.ToShortDateString
            habiliTarBotones(False)
        End If

    End Sub
    ''' <summary>
    ''' MoveNext on the last item stays there, so repeated clicks reload the same member. Nothing
    ''' happens until bsSocios holds the full list, and errors are ignored.
    ''' </summary>
    Private Sub btnProx_Click(sender As System.Object, e As System.EventArgs) Handles btnProx.Click
        Try
            If bsSocios IsNot Nothing AndAlso bsSocios.Count <> 0 Then
                bsSocios.MoveNext()
                cargarRegistroActual(bsSocios)
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' The parameter hides the form's property of the same name. The current item is cast to
    ''' SOCIOS, and its NUSO is reloaded through the number query, after which modificar refreshes
    ''' anterior for that member. Len of a Double is its size in bytes, so this branch runs for
    ''' every item.
    ''' </summary>
    Private Sub cargarRegistroActual(bsSocios As BindingSource)
        Dim psocio As SOCIOS
        psocio = bsSocios.Current

        Nuso = psocio.NUSO
        If Len(Nuso) <> 0 Then
            CargarDatos(Nuso)
            modificar()


        End If
    End Sub

    ''' <summary>
    ''' Same as btnProx_Click, moving back; on the first item the position does not change.
    ''' </summary>
    Private Sub btnAnt_Click(sender As System.Object, e As System.EventArgs) Handles btnAnt.Click
        Try
            If bsSocios IsNot Nothing AndAlso bsSocios.Count <> 0 Then
                bsSocios.MovePrevious()
                cargarRegistroActual(bsSocios)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Jumps to the last item of bsSocios and reloads it for editing.
    ''' </summary>
    Private Sub btnLast_Click(sender As System.Object, e As System.EventArgs) Handles btnLast.Click
        Try
            If bsSocios IsNot Nothing AndAlso bsSocios.Count <> 0 Then
                bsSocios.MoveLast()
                cargarRegistroActual(bsSocios)
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Jumps to the first item of bsSocios and reloads it for editing.
    ''' </summary>
    Private Sub btnFirst_Click(sender As System.Object, e As System.EventArgs) Handles btnFirst.Click
        Try
            If bsSocios IsNot Nothing AndAlso bsSocios.Count <> 0 Then
                bsSocios.MoveFirst()
                cargarRegistroActual(bsSocios)
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Overridable, so a derived form can replace what happens on this button.
    ''' </summary>
    Public Overridable Sub btnModificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModificar.Click
        modificar()
    End Sub
    ''' <summary>
    ''' The stored record is read into anterior before the inputs open, so the update later has the
    ''' values as they were. If listar fails, or SingleOrDefault finds more than one match, the
    ''' exception is swallowed. In that case the inputs stay disabled and anterior keeps its
    ''' previous value.
    ''' </summary>
    Private Sub modificar()
        Try
            btnAceptar.Enabled = True
            btnCancelar.Enabled = True
            btnModificar.Enabled = False

            Dim abuscar As New Servicios.dataAccessHandler.DALSOCIOS
            anterior = abuscar.listar(Nuso).SingleOrDefault
            habilitarTextos(True)
            _modificando = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The buttons are reset before saving, so they end up the same whether or not the save
    ''' succeeds. Any exception from grabarRegistro is shown here.
    ''' </summary>
    Public Overridable Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        btnAceptar.Enabled = False
        btnCancelar.Enabled = False
        btnModificar.Enabled = True


        Try
            grabarRegistro()
            ' This is also reached after the member-limit early return. A further update therefore
            ' needs modificar to read the stored record again.
            anterior = Nothing
        Catch ex As Exception
            MessageBox.Show("Error:" + ex.Message)
        End Try


        habilitarTextos(False)
        _modificando = False
    End Sub
    ''' <summary>
    ''' Empties every direct text box and tagged label. And evaluates the Tag test for every
    ''' control, not only labels.
    ''' </summary>
    Private Sub limpiarTextos()

        'limpiar el formulario
        Dim txt As TextBox
        Dim lbl As Label

        Try

            For Each ctrl As Control In Me.Controls
                If TypeOf ctrl Is TextBox Then

                    txt = ctrl
                    txt.Text = ""
                End If
                If TypeOf ctrl Is Label And ctrl.Tag <> "" Then

                    lbl = ctrl
                    lbl.Text = ""
                End If

            Next
        Catch ex As Exception

        End Try

    End Sub
    Private Sub asignarValor(ByRef libro As datos.LIBROS, fecha As DateTimePicker)
        Try
            If fecha.Value = CDate("NACI") Then
                libro.SOLI = fecha.Value
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Builds a fresh SOCIOS from the form, then chooses a path. With no anterior it inserts a new
    ''' member. With anterior.NUSO = 0 it also inserts. Otherwise it updates. Both insert paths
    ''' compare cantidadSocios with nroSociosPermitidos first: with a limit of 100 and 100 members
    ''' stored, nothing is inserted and btnAceptar is disabled. Errors go to btnAceptar_Click.
    ''' </summary>
    Private Sub grabarRegistro()
        Dim resultado As Double = 0

        Try
            Dim agrabar As New Servicios.dataAccessHandler.DALSOCIOS
            Dim socio As New SOCIOS

            'llena socio
            llenarSocio(socio)

            Dim abuscar As New Servicios.dataAccessHandler.DALSOCIOS
            If anterior Is Nothing Then 'es nuevo socio
                If abuscar.cantidadSocios >= rutinasComunes.nroSociosPermitidos Then
                    MessageBox.Show("Numero de socios supera el limite permitido", "Mensaje", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    btnAceptar.Enabled = False
                    Exit Sub
                End If
                ' Runs after llenarSocio, so for a new member this computed value replaces
                ' whatever the BAJA box held.
                socio.BAJA = rutinasComunes.fechaRenovacion(Now.Date)
                ' A result greater than 0 is taken as the new member's number; anything else
                ' counts as a failed insert.
                resultado = agrabar.insertar(socio)
                If resultado > 0 Then
                    ' Setting the text also fires txtNuso_TextChanged, which writes the same
                    ' number into Nuso.
                    txtNuso.Text = resultado
                    Nuso = txtNuso.Text
                    anterior = socio
                    ' The photo can only be saved once the number exists, because guardaImagen
                    ' names the file by it. The record is then updated to carry the returned file
                    ' name.
                    If PictureBox1.Image IsNot Nothing Then
                        txtFOTO.Text = rutinasComunes.guardaImagen(resultado, PictureBox1, rutinasComunes.directorioSocios)
                        socio.foto = txtFOTO.Text
                        agrabar.modificar(anterior, socio)
                    End If
                Else
                    MessageBox.Show("Ocurrio un problema al tratar de crear nuevo registro", "Error")
                End If

            Else

                Dim lst = abuscar.listar
                If anterior.NUSO = 0 Then
                    If abuscar.cantidadSocios >= rutinasComunes.nroSociosPermitidos Then
                        MessageBox.Show("Numero de socios supera el limite permitido", "Mensaje", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        btnAceptar.Enabled = False
                        Exit Sub
                    End If
                    resultado = agrabar.insertar(socio)
                    If resultado > 0 Then
                        txtNuso.Text = resultado
                        Nuso = txtNuso.Text
                        ' Here the saved file name is written only to txtFOTO.
                        txtFOTO.Text = rutinasComunes.guardaImagen(txtNuso.Text, PictureBox1, rutinasComunes.directorioSocios)
                        anterior = socio
                    Else
                        MessageBox.Show("Ocurrio un problema al tratar de crear nuevo registro", "Error")
                    End If

                Else
                    ' anterior supplies the old values and socio the new ones read from the form.
                    agrabar.modificar(anterior, socio)
                End If

            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Fires both when a load fills the box and when a photo is saved. Any non-empty name is loaded
    ''' from the socios directory, and an empty one clears the picture.
    ''' </summary>
    Private Sub txtFOTO_TextChanged(sender As Object, e As EventArgs) Handles txtFOTO.TextChanged
        If txtFOTO.TextLength > 0 Then
            rutinasComunes.MostrarFoto(txtFOTO.Text, rutinasComunes.directorioSocios, PictureBox1)
        Else
            PictureBox1.Image = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Only tagged text boxes and date pickers feed values; tagged combo boxes are only disabled.
    ''' The check boxes are not read, and their state reaches the record through txtVaro and
    ''' txtUSARE, which the click handlers keep in step.
    ''' </summary>
    Private Sub llenarSocio(ByRef socio As SOCIOS)
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is TextBox AndAlso Len(ctrl.Tag) > 0 Then
                Dim texto As TextBox
                texto = ctrl
                asignarValor(socio, texto)
                ctrl.Enabled = False
            End If
            If TypeOf ctrl Is DateTimePicker AndAlso Len(ctrl.Tag) > 0 Then
                Dim fecha As DateTimePicker
                fecha = ctrl
                asignarValor(socio, fecha)
                ctrl.Enabled = False
            End If
            If TypeOf ctrl Is ComboBox AndAlso Len(ctrl.Tag) > 0 Then
                ctrl.Enabled = False
            End If

        Next
    End Sub
    Private Sub asignarValor(ByRef socio As SOCIOS, fecha As DateTimePicker)
        Try
            If fecha.Value = CDate("ALTA") Then
                socio.ALTA = fecha.Value
            End If
            If fecha.Value = CDate("BAJA") Then
                socio.BAJA = fecha.Value
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Each control has one Tag, so at most one property is set per call. Assignment relies on
    ''' implicit conversion, so text that does not fit the property's type is caught and that
    ''' property keeps its default. Tags not listed, such as the member number, are never copied
    ''' from the form.
    ''' </summary>
    Private Sub asignarValor(ByRef socio As SOCIOS, texto As TextBox)
        Try
            If texto.Tag = "ALTA" Then
                socio.ALTA = texto.Text
            End If
            If texto.Tag = "ADUL" Then
                socio.ADUL = texto.Text
            End If
            If texto.Tag = "APEL" Then
                socio.APEL = texto.Text
            End If
            If texto.Tag = "BAJA" Then
                socio.BAJA = texto.Text
            End If
            If texto.Tag = "CARN" Then
                socio.CARN = texto.Text
            End If
            If texto.Tag = "CODI" Then
                socio.CODI = texto.Text
            End If
            If texto.Tag = "DIRE" Then
                socio.DIRE = texto.Text
            End If
            If texto.Tag = "EMAIL" Then
                socio.EMAIL = texto.Text
            End If
            If texto.Tag = "FOTO" Then
                socio.foto = texto.Text
            End If
            If texto.Tag = "NCTO" Then
                socio.NCTO = texto.Text
            End If
            If texto.Tag = "NOMB" Then
                socio.NOMB = texto.Text
            End If
            If texto.Tag = "OBSE" Then
                socio.OBSE = texto.Text
            End If
            If texto.Tag = "SANC" Then
                socio.SANC = texto.Text
            End If
            If texto.Tag = "TELE" Then
                socio.TELE = texto.Text
            End If
            If texto.Tag = "USARE" Then
                socio.USARE = texto.Text
            End If
            If texto.Tag = "VARO" Then
                socio.VARO = texto.Text
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The chosen file is shown from its own folder. Once the member has a number, a copy is saved
    ''' in the socios directory under that number, and its name goes to txtFOTO. For a new member,
    ''' the picture waits in PictureBox1 until grabarRegistro saves it after the insert.
    ''' </summary>
    Private Sub btnSubirFoto_Click(sender As Object, e As EventArgs) Handles btnSubirFoto.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            If File.Exists(OpenFileDialog1.FileName) Then
                Dim nombre As String = Path.GetFileName(OpenFileDialog1.FileName)
                Dim dir As String = Path.GetDirectoryName(OpenFileDialog1.FileName)

                rutinasComunes.MostrarFoto(nombre, dir, PictureBox1)
                If Len(Nuso) > 0 AndAlso Nuso > 0 Then


                    txtFOTO.Text = rutinasComunes.guardaImagen(Nuso, PictureBox1, rutinasComunes.directorioSocios)
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the text into DateTimePicker1 through implicit conversion to Date; the picker's own
    ''' handlers write back, keeping both in step.
    ''' </summary>
    Private Sub txtNCTO_TextChanged(sender As Object, e As EventArgs) Handles txtNCTO.TextChanged
        If txtNCTO.TextLength > 0 Then
            DateTimePicker1.Value = txtNCTO.Text

            DateTimePicker1.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' "S" checks CheckBox1, and any other text, including empty, leaves it unchecked because it is
    ''' cleared first.
    ''' </summary>
    Private Sub txtVaro_TextChanged(sender As Object, e As EventArgs) Handles txtVaro.TextChanged
        Try
            CheckBox1.Checked = False
            If txtVaro.TextLength > 0 Then


                If txtVaro.Text = "S" Then
                    CheckBox1.Checked = True
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The text is read as a Boolean, so "True" and "False" from CheckBox2_Click both work. Text
    ''' that does not convert is swallowed and leaves the box unchecked.
    ''' </summary>
    Private Sub txtUSARE_TextChanged(sender As Object, e As EventArgs) Handles txtUSARE.TextChanged
        Try
            CheckBox2.Checked = False
            If txtUSARE.TextLength > 0 Then
                If txtUSARE.Text Then
                    CheckBox2.Checked = True
                Else
                    CheckBox2.Checked = False
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Drops the edit: the member is shown again as stored and the form goes back to browsing.
    ''' </summary>
    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        ' Reloading by number overwrites the edited values in the tagged controls; anterior stays
        ' as modificar read it.
        CargarDatos(Nuso)
        btnAceptar.Enabled = False
        btnCancelar.Enabled = False
        habilitarTextos(False)
        _modificando = False
    End Sub

    Private Sub btnLimpiar_Click(sender As Object, e As EventArgs) Handles btnLimpiar.Click
        limpiar()

    End Sub

    ''' <summary>
    ''' Re-enables and empties the direct inputs, clears grids and pictures, and empties bsSocios,
    ''' so the navigation buttons have nothing left to move through.
    ''' </summary>
    Private Sub limpiar()
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is TextBox Then
                Dim texto As TextBox = ctrl
                texto.Enabled = True
                texto.Text = ""
            End If
            If TypeOf ctrl Is DataGridView Then
                Dim gri As DataGridView = ctrl
                gri.Enabled = True
                gri.DataSource = ""
                gri.Refresh()
            End If
            If TypeOf ctrl Is Label AndAlso ctrl.Tag <> "" Then
                Dim lbl As Label = ctrl
                lbl.Text = String.Empty

            End If
            If TypeOf ctrl Is ComboBox Then
                Dim cmb As ComboBox = ctrl

                cmb.Enabled = True
                cmb.Text = String.Empty
            End If
            If TypeOf ctrl Is DateTimePicker Then
                Dim dtp As DateTimePicker = ctrl
                dtp.Enabled = True
                dtp.Text = String.Empty

            End If
            If TypeOf ctrl Is NumericUpDown Then
                Dim ndp As NumericUpDown = ctrl
                ndp.Enabled = True

            End If
            If TypeOf ctrl Is CheckBox Then
                Dim chb As CheckBox = ctrl
                chb.Enabled = True

            End If
            If TypeOf ctrl Is PictureBox Then
                Dim imgp As PictureBox = ctrl
                imgp.Image = Nothing

            End If

        Next
        bsSocios.Clear()
        ' The next save inserts a new member, and a photo waits for its number.
        anterior = Nothing
        Nuso = 0
        btnAceptar.Enabled = True
    End Sub

    ''' <summary>
    ''' Shared by the three boxes: focusing any of them disables all three, so their values only
    ''' come from loading and saving.
    ''' </summary>
    Private Sub txtNuso_GotFocus(sender As Object, e As EventArgs) Handles txtNuso.GotFocus, txtALTA.GotFocus, txtBAJA.GotFocus
        txtALTA.Enabled = False
        txtBAJA.Enabled = False
        txtNuso.Enabled = False
    End Sub

    ''' <summary>
    ''' Deletes the member whose number is in Nuso, after confirmation. True clears the form. False
    ''' shows a message. Exceptions are ignored without notice.
    ''' </summary>
    Private Sub btnEliminar_Click(sender As Object, e As EventArgs) Handles btnEliminar.Click
        'eliminar fisico
        Try
            If MessageBox.Show("Esta seguro de eliminar este registro", "Mensaje", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                Dim abaja As New Servicios.dataAccessHandler.DALSOCIOS
                Dim rst As Boolean
                rst = abaja.eliminar(Nuso)
                If rst Then
                    limpiar()
                Else
                    MessageBox.Show("Ocurrió error intentando eliminar registro", "Error", MessageBoxButtons.OK)
                End If

            End If
        Catch ex As Exception

        End Try

    End Sub



    ''' <summary>
    ''' Implicit conversion to Double; clearing the box leaves Nuso unchanged.
    ''' </summary>
    Private Sub txtNuso_TextChanged(sender As Object, e As EventArgs) Handles txtNuso.TextChanged
        If txtNuso.TextLength > 0 Then
            Nuso = txtNuso.Text
        End If
    End Sub

    ''' <summary>
    ''' This and the two handlers below copy the picker's Date into txtNCTO using default
    ''' date-to-text formatting.
    ''' </summary>
    Private Sub DateTimePicker1_DropDown(sender As Object, e As EventArgs) Handles DateTimePicker1.DropDown

        txtNCTO.Text = DateTimePicker1.Value

    End Sub

    Private Sub DateTimePicker1_KeyDown(sender As Object, e As KeyEventArgs) Handles DateTimePicker1.KeyDown
        txtNCTO.Text = DateTimePicker1.Value
    End Sub

    Private Sub DateTimePicker1_TextChanged(sender As Object, e As EventArgs) Handles DateTimePicker1.TextChanged
        txtNCTO.Text = DateTimePicker1.Value
    End Sub

    ''' <summary>
    ''' Click is raised by the user, not by setting Checked in code. The "S"/"N" written here is
    ''' therefore not echoed back by txtVaro_TextChanged.
    ''' </summary>
    Private Sub CheckBox1_Click(sender As Object, e As EventArgs) Handles CheckBox1.Click
        If CheckBox1.CheckState = CheckState.Checked Then
            txtVaro.Text = "S"
        Else
            txtVaro.Text = "N"
        End If
    End Sub

    ''' <summary>
    ''' Checking requires an email first; otherwise the box is reset in code, which does not raise
    ''' Click again. The Boolean becomes "True" or "False" in txtUSARE.
    ''' </summary>
    Private Sub CheckBox2_Click(sender As Object, e As EventArgs) Handles CheckBox2.Click
        If CheckBox2.CheckState = CheckState.Checked Then
            If txtEMAIL.TextLength = 0 Then
                MessageBox.Show("Debe llenar la casilla de Email", "Mensaje", MessageBoxButtons.OK)
                CheckBox2.CheckState = CheckState.Unchecked
                Exit Sub
            End If
            txtUSARE.Text = True
        Else
            txtUSARE.Text = False
        End If

    End Sub

    ''' <summary>
    ''' Repeats the TextChanged sync once editing of the box is validated.
    ''' </summary>
    Private Sub txtUSARE_Validated(sender As Object, e As EventArgs) Handles txtUSARE.Validated
        Try
            CheckBox2.Checked = False
            If txtUSARE.TextLength > 0 Then
                If txtUSARE.Text Then
                    CheckBox2.Checked = True

                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The pasted image is saved at once through guardaImagen under the current Nuso. The returned
    ''' name in txtFOTO reloads it from the socios directory, and errors are ignored.
    ''' </summary>
    Private Sub PegarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PegarToolStripMenuItem.Click
        Try
            If Clipboard.ContainsImage() Then
                PictureBox1.Image = Clipboard.GetImage()
                txtFOTO.Text = rutinasComunes.guardaImagen(Nuso, PictureBox1, rutinasComunes.directorioSocios)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CopiarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopiarToolStripMenuItem.Click
        If PictureBox1.Image IsNot Nothing Then
            Clipboard.SetImage(PictureBox1.Image)
        End If
    End Sub

    ''' <summary>
    ''' Opens the card-printing form modally for the member in Nuso.
    ''' </summary>
    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        Dim frm As New FormaImprimirCarnets
        frm.NUSO = Nuso
        frm.ShowDialog()

    End Sub
End Class
