' A user control that lists courses sorted by OCUP in ListView1 and builds a course label from the
' selected row. Either cargarDatos overload fills the list. Selecting a row reads its SIN column:
' "S" shows the group and shift boxes and appends the group and shift, while any other value uses
' the code alone. Radio button clicks, wired on Load, rebuild the same string. curso holds the
' result and lblcurs shows it.
Imports datos
Public Class ctrlSeleccionCurso
    ''' <summary>
    ''' The code of the selected row. Radio clicks made with no row selected build the string from
    ''' an empty code.
    ''' </summary>
    Dim OCUP As String = String.Empty
    Property curso As String = String.Empty
    Private _turno As String = "D"
    Private _datoscurso As IEnumerable(Of CURSOS) = Nothing
    Property DatosCurso() As IEnumerable(Of CURSOS)
        Get
            Return _datoscurso
        End Get
        Set(ByVal value As IEnumerable(Of CURSOS))
            _datoscurso = value
        End Set
    End Property
    ''' <summary>
    ''' The buttons are checked in order, so the last checked one wins. If none is checked, the
    ''' previous value is kept, starting at "D".
    ''' </summary>
    Private ReadOnly Property turno As String
        Get
            If RadioButton9.Checked Then _turno = "D"
            If RadioButton10.Checked Then _turno = "T"
            If RadioButton11.Checked Then _turno = "N"

            Return _turno
        End Get
    End Property
    ''' <summary>
    ''' Starts as "A" until a GroupBox2 button is clicked, then holds that button's Text.
    ''' </summary>
    Private _grupo As String = "A"
    Private Property grupo As String
        Get
            Return _grupo
        End Get
        Set(ByVal value As String)
            _grupo = value
        End Set
    End Property
    Public Sub New()
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        _datoscurso = Nothing
    End Sub

    Private Sub SeleccionCurso_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        activarEventosRadioButton()
    End Sub

    Public Sub cargarDatos()
        ' DatosCurso must be set first, because a Nothing list throws here. Items already listed
        ' are cleared first, so a second call replaces them.
        Dim datos = _datoscurso.ToList.OrderBy(Function(x) x.OCUP)
        Me.ListView1.Items.Clear()
        If datos.Count > 0 Then
            For Each item As CURSOS In datos
                Dim i As New ListViewItem

                i.Text = item.OCUP
                i.SubItems.Add(item.SIN)
                i.SubItems.Add(item.NUCU)
                Me.ListView1.Items.Add(i)
            Next
        End If
        Me.ListView1.View = View.SmallIcon

    End Sub
    ''' <summary>
    ''' Same as the other overload, but it lists the given sequence and leaves DatosCurso unchanged.
    ''' </summary>
    Public Sub cargarDatos(ByVal datos As IEnumerable(Of CURSOS))
        Dim olistCursos = datos.ToList.OrderBy(Function(x) x.OCUP)
        Me.ListView1.Items.Clear()
        If olistCursos.Count > 0 Then
            For Each item As CURSOS In olistCursos
                Dim i As New ListViewItem

                i.Text = item.OCUP
                i.SubItems.Add(item.SIN)
                i.SubItems.Add(item.NUCU)
                Me.ListView1.Items.Add(i)
            Next
        End If
        Me.ListView1.View = View.SmallIcon

    End Sub
    Private Sub activarEventosRadioButton()
        ' Each child of both group boxes is cast to RadioButton, so the boxes must hold only radio
        ' buttons.
        For Each control As Control In GroupBox2.Controls
            Dim rb As RadioButton = control
            AddHandler rb.Click, AddressOf RadioButton1_click
        Next
        For Each control As Control In GroupBox3.Controls
            Dim rb As RadioButton = control
            AddHandler rb.Click, AddressOf RadioButton2_click
        Next
    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
        OCUP = String.Empty
        If ListView1.SelectedItems.Count > 0 Then
            Dim l As ListViewItem = ListView1.SelectedItems(0)
            ' Column 1 is the SIN value added by cargarDatos.
            Dim SIN = l.SubItems(1).Text
            OCUP = l.Text

            If SIN = "S" Then
                GroupBox2.Visible = True
                GroupBox3.Visible = True
                ' For example, code "101" with group "B" and RadioButton11 checked gives "101 B
                ' N".
                curso = OCUP & " " & grupo & " " & turno
            Else
                GroupBox2.Visible = False
                GroupBox3.Visible = False
                curso = OCUP
            End If
            lblcurs.Text = curso
        End If

    End Sub

    Private Sub RadioButton1_click(sender As Object, e As System.EventArgs)
        Dim rb As RadioButton = sender
        grupo = rb.Text
        curso = OCUP & " " & grupo & " " & turno
        lblcurs.Text = curso
    End Sub
    ''' <summary>
    ''' Shift buttons set no field, because turno reads the buttons each time it is used.
    ''' </summary>
    Private Sub RadioButton2_click(sender As Object, e As System.EventArgs)
        Dim rb As RadioButton = sender

        curso = OCUP & " " & grupo & " " & turno
        lblcurs.Text = curso
    End Sub
End Class
