' Implements a search bar control for books on loan. Call llenarCategorias first to fill
' cmbCategorias with category codes. When focus leaves that combo, colocarCriterio swaps the
' free-text box for a second combo when the code is REFE, PUBL or IDIO. Pressing Buscar, or Enter
' in the text box, runs buscarDatos with the selected code and stores the rows in datosLibros for
' the host to read.
Imports Servicios.dataAccessHandler
Imports datos

Public Class barradeBusquedaLibros

    Private listadeCategorias As List(Of String) = New List(Of String)
    'Property para almacenar los datos 
    Public datosLibros As IEnumerable(Of splistalibrosprestados_Result)
    ''' <summary>
    ''' Both fonts are applied only in the Load handler, so they must be set before the control
    ''' loads.
    ''' </summary>
    Private _fuenteTextoBusqueda, _fuenteTextoCombo As Font

    'Property para poder personalizar el text de la búsqueda
    Public Property fuenteTextoBusqueda As Font
        Get
            Return _fuenteTextoBusqueda
        End Get
        Set(value As Font)
            _fuenteTextoBusqueda = value
        End Set
    End Property
    'Property para poder pesonalizar el texto del combo de categorías
    Public Property fuenteTextoCombo As Font
        Get
            Return _fuenteTextoCombo
        End Get
        Set(value As Font)
            _fuenteTextoCombo = value
        End Set
    End Property

    Private Sub BarradeBusqueda_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Si hay alguna fuente personalizada para la búsqueda se aplica
        If fuenteTextoBusqueda IsNot Nothing Then
            Me.txtBusqueda.Font = fuenteTextoBusqueda
        End If

        'Si hay alguna fuente personalizada para el combo se aplica. Mejor para el sizeMode
        If fuenteTextoCombo IsNot Nothing Then
            Me.cmbCategorias.Font = fuenteTextoCombo
        End If

    End Sub

    ''' <summary>
    ''' SelectedValue becomes the COLU value of the chosen row, and btnBuscar_Click and
    ''' colocarCriterio use it as the category code.
    ''' </summary>
    Public Sub llenarCategorias()
        Dim DALcampos As New DALCAMPOSSELECCION
        Me.cmbCategorias.DataSource = DALcampos.listar
        Me.cmbCategorias.ValueMember = "COLU"
        Me.cmbCategorias.DisplayMember = "NOMB"
    End Sub

    ''' <summary>
    ''' Does nothing until a category is chosen. The result is stored in datosLibros, not returned.
    ''' </summary>
    Public Overridable Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click

        If Me.cmbCategorias.SelectedIndex <> -1 Then
            datosLibros = buscarDatos(CStr(Me.cmbCategorias.SelectedValue))
        End If

    End Sub

    ''' <summary>
    ''' For any code other than REFE, PUBL or IDIO the free text is the filter. Blank or whitespace
    ''' text, such as "  " with code TITU, calls the overload with no arguments and returns the full
    ''' loan list.
    ''' </summary>
    Private Function buscarDatos(categoria As String) As IEnumerable(Of splistalibrosprestados_Result)

        Try
            Dim DALficheros As New DALficheros

            'Elegimos el criterio de busqueda
            If categoria <> "REFE" And categoria <> "PUBL" And categoria <> "IDIO" Then

                If Not String.IsNullOrWhiteSpace(txtBusqueda.Text) Then
                    Return DALficheros.listaLibrosPrestamos(categoria, txtBusqueda.Text)
                Else
                    Return DALficheros.listaLibrosPrestamos()
                End If

            ElseIf categoria = "REFE" Then
                ' REFE filters by the text shown in cmbBusqueda, while PUBL and IDIO pass its
                ' SelectedValue, which is the NUCA or NUID bound by llenaCombo.
                Return DALficheros.listaLibrosPrestamos(categoria, Me.cmbBusqueda.Text)
            ElseIf categoria = "PUBL" Then
                Return DALficheros.listaLibrosPrestamos(categoria, CStr(Me.cmbBusqueda.SelectedValue))
            ElseIf categoria = "IDIO" Then
                Return DALficheros.listaLibrosPrestamos(categoria, CStr(Me.cmbBusqueda.SelectedValue))
            Else
                Me.txtBusqueda.Text = String.Empty
                Me.txtBusqueda.Clear()
            End If

        Catch ex As Exception
            ' After the message is shown, control falls through to Return Nothing.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return Nothing

    End Function


    ''' <summary>
    ''' Returns "P" when rutinasComunes.estaPrestado is true for the number, otherwise an empty
    ''' string.
    ''' </summary>
    Private Function buscarPrestamo(nuli As Double) As String
        If rutinasComunes.estaPrestado(nuli) Then Return "P"
        Return ""
    End Function

    ''' <summary>
    ''' Maps a display label to a field code, for example "Autores" to "AUTO". Any other label gives
    ''' "".
    ''' </summary>
    Private Function buscarCriterioBusqueda(categoria As String) As String
        If categoria = "Titulos" Then
            Return "TITU"
        ElseIf categoria = "Autores" Then
            Return "AUTO"
        ElseIf categoria = "Numero de Registro" Then
            Return "NULI"
        End If

        Return ""
    End Function


    'Si se pulsa INTRO en el cuadro de texto de búsqueda se busca el texto
    Private Sub txtBusqueda_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBusqueda.KeyDown

        If e.KeyCode = Keys.Enter Then

            'Proteger si el combo categorias está vacio.
            If Me.cmbCategorias.SelectedIndex <> -1 Then
                ' PerformClick goes through btnBuscar_Click, so an override of that handler also
                ' runs on Enter.
                btnBuscar.PerformClick()
                Me.txtBusqueda.SelectedText = String.Empty
            End If

        End If

    End Sub


    'Dependiendo del criterio colocamos otro campo para realizar la búsqueda(campos para autocompletado, etc..)
    Private Sub colocarCriterio(categoria As String)
        If categoria = "REFE" Or categoria = "PUBL" Or categoria = "IDIO" Then


            ' llenaCombo picks its data source by the combo's Name, so the name must be set before
            ' it is called.
            Me.cmbBusqueda.Name = categoria
            ' The combo takes the text box's size, position and colour so that it sits exactly
            ' where the text box was.
            Me.cmbBusqueda.Width = Me.txtBusqueda.Width
            Me.cmbBusqueda.Height = Me.txtBusqueda.Height
            Me.cmbBusqueda.Location = Me.txtBusqueda.Location
            Me.cmbBusqueda.BackColor = Me.txtBusqueda.BackColor

            llenaCombo(Me.cmbBusqueda)
            Me.txtBusqueda.Visible = False
            Me.cmbBusqueda.Visible = True
        Else
            Me.txtBusqueda.Visible = True
            Me.cmbBusqueda.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Validated runs when focus leaves the category combo, so the input swap happens then rather
    ''' than on every selection change.
    ''' </summary>
    Private Sub cmbCategorias_Validated(sender As Object, e As EventArgs) Handles cmbCategorias.Validated

        If (Me.cmbCategorias.SelectedIndex <> -1) Then
            colocarCriterio(CStr(Me.cmbCategorias.SelectedValue))
        End If

    End Sub


    'Llena los combos de selección
    Private Sub llenaCombo(cmb As ComboBox)

        ' Each block binds one lookup list by the combo's Name. ToList fills the data source with
        ' the rows, and a name matching no block leaves the combo as it was.
        If cmb.Name = "REFE" Then
            Dim DALreferenc As New DALREFERENC
            Dim datos = DALreferenc.listaREFERENC()
            cmb.DataSource = datos.ToList
            cmb.ValueMember = "NURE"
            cmb.DisplayMember = "REFE"

        End If

        If cmb.Name = "PUBL" Then
            Dim DALcalificacion As New DALCALIFICACION
            Dim datos = DALcalificacion.listar()
            cmb.DataSource = datos.ToList
            cmb.ValueMember = "NUCA"
            cmb.DisplayMember = "NOMB"

        End If

        If cmb.Name = "IDIO" Then
            Dim DALidiomas As New DALIDIOMAS
            Dim datos = DALidiomas.listar()
            cmb.DataSource = datos.ToList
            cmb.ValueMember = "NUID"
            cmb.DisplayMember = "NOMB"

        End If

    End Sub

    Private Sub cmbCategorias_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCategorias.SelectedIndexChanged

    End Sub
End Class
