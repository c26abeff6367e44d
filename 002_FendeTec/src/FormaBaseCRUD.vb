' Supplies a base data-entry form with a title label and Salir, Modificar, Cancelar, Aceptar and
' Limpiar buttons. Modificar turns on edit mode: it enables Aceptar and Cancelar, disables itself
' and raises the modificando flag, and Aceptar or Cancelar reverses all of that. These three
' handlers are Overridable so derived forms can add their own work. Limpiar clears text boxes,
' grids and tagged labels.
Imports System.Windows.Forms

Public Class FormaBaseCRUD
    Private _titulo As String
    ''' <summary>
    ''' True from a Modificar click until the next Aceptar or Cancelar click; outside code can read
    ''' it only through modificando.
    ''' </summary>
    Private _modificando As Boolean = False

    Property titulo() As String
        Set(ByVal tit As String)
            _titulo = tit
        End Set
        Get
            Return _titulo
        End Get
    End Property


    ReadOnly Property modificando() As Boolean
        Get
            Return _modificando
        End Get
    End Property

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    Public Sub New(ByVal titulo As String)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        lblTitulo.Text = titulo
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    '************************************************************
    'Al cargar la forma
    '************************************************************

    Private Sub FormaBaseCRUD_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        lblTitulo.Text = titulo
        ' Added on every Load, and the handler then runs each time the title label repaints.
        AddHandler lblTitulo.Paint, AddressOf rutinasComunes.colocarFondoConLeyenda
    End Sub


    '************************************************************
    'Botón Salir
    '************************************************************
    Private Sub btnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub


    '************************************************************
    'Botón Modificar
    '************************************************************

    Public Overridable Sub btnModificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModificar.Click
        ' Enters edit mode, leaving Aceptar and Cancelar as the only ways back out of it.
        btnAceptar.Enabled = True
        btnCancelar.Enabled = True
        btnModificar.Enabled = False
        _modificando = True
    End Sub



    '************************************************************
    'Botón Cancelar
    '************************************************************

    Public Overridable Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' An override that skips MyBase leaves the buttons and the modificando flag in edit mode.
        btnAceptar.Enabled = False
        btnCancelar.Enabled = False
        btnModificar.Enabled = True
        _modificando = False
    End Sub

    '************************************************************
    'Botón Aceptar
    '************************************************************

    Public Overridable Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        ' Aceptar restores the same button state as Cancelar, so a derived form's save work
        ' belongs in its override.
        btnAceptar.Enabled = False
        btnCancelar.Enabled = False
        btnModificar.Enabled = True
        _modificando = False
    End Sub

 

     Private Sub btnLimpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimpiar.Click
        
         Dim ctrl As Control

         ' Before the fields below are cleared, as moving the current cell reloads them.
         For Each grid As DataGridView In Controls.OfType(Of DataGridView)()
             volverAPrimeraColumna(grid)
         Next

         ' Controls holds only the form's direct children, so controls inside panels or group
         ' boxes are not cleared.
         For Each ctrl In Controls
             If TypeOf (ctrl) Is TextBox Then
                 Dim tb As TextBox = CType(ctrl, TextBox)
                 tb.Enabled = True
                 tb.Text = ""
             End If

             If TypeOf (ctrl) Is DataGridView Then
                 Dim grid As DataGridView = CType(ctrl, DataGridView)
                 grid.Enabled = True
                 ' Removing the data source empties the grid's rows.
                 grid.DataSource = Nothing
                 grid.Refresh()
             End If
             If TypeOf (ctrl) Is Label Then
                 ' Only labels whose Tag holds a non-empty value are cleared, so caption labels
                 ' keep their text.
                 If ctrl.Tag <> "" Then
                     Dim lbl As Label = CType(ctrl, Label)
                     lbl.Text = String.Empty
                 End If
             End If
         Next

     End Sub

End Class
