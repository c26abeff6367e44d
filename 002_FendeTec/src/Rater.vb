Imports System.ComponentModel

''' <summary>
''' Valoracion con cinco estrellas (FormaLibros, FormaConsultarFichas). Las estrellas se llenan
''' hasta CurrentRating; bajo el raton se marcan con ShapeColorHover y se muestra el texto de la
''' estrella; un click pone CurrentRating en la estrella pulsada.
''' </summary>
Public Class Rater
    Inherits System.Windows.Forms.Control
    Implements ISupportInitialize

    ''' <summary>
    ''' This enum has a single member, Text. OnPaint shows the hover text only when LabelTypeHover
    ''' equals it.
    ''' </summary>
    Public Enum eLabelType
        [Text]
    End Enum

    ''' <summary>
    ''' estrellaEn uses this count for hit-testing, and OnPaint uses it for drawing and for placing
    ''' the label.
    ''' </summary>
    Private Const nroEstrellas As Integer = 5
    ''' <summary>
    ''' valoracion backs CurrentRating. estrellaSobre is the star under the pointer (1 to 5), or 0
    ''' when the pointer is over none.
    ''' </summary>
    Private valoracion As Integer
    Private estrellaSobre As Integer

    ''' <summary>
    ''' Star i is centred at (2i-1)*RadiusOuter, so each star occupies a cell 2*RadiusOuter wide.
    ''' With the default of 10, the five stars span x 0 to 100.
    ''' </summary>
    Public Property RadiusOuter As Single = 10
    Public Property RadiusInner As Single = 4
    ''' <summary>
    ''' Entry k-1 is the hover text for star k. A star with no entry falls back to LabelText, and
    ''' only while LabelShow is True.
    ''' </summary>
    Public Property LabelTextItems As String() = New String() {}
    Public Property LabelText As String = ""
    Public Property LabelShow As Boolean = True
    Public Property LabelAlignment As ContentAlignment = ContentAlignment.MiddleLeft
    Public Property LabelTypeHover As eLabelType = eLabelType.Text
    Public Property ShapeColorHover As Color = Color.Orange

    Public Sub New()
        ' ResizeRedraw repaints on every resize, so the stars stay vertically centred on Height/2.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
    End Sub

    Public Property CurrentRating As Integer
        Get
            Return valoracion
        End Get
        Set(value As Integer)
            ' The value is not clamped. Any value above 5 fills every star, and 0 or less fills
            ' none.
            valoracion = value
            Invalidate()
        End Set
    End Property

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
        Invalidate()
    End Sub

    ' Estrella (1 a 5) en la coordenada x, 0 si no hay ninguna.
    Private Function estrellaEn(x As Integer) As Integer
        ' x=25 gives Floor(25/20)+1 = 2. x=100 gives 6, which is past the last star, so 0 is
        ' returned.
        Dim n As Integer = CInt(Math.Floor(x / (2 * RadiusOuter))) + 1
        If x < 0 OrElse n > nroEstrellas Then Return 0
        Return n
    End Function

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        estrellaSobre = estrellaEn(e.X)
        Invalidate()
        MyBase.OnMouseMove(e)
    End Sub

    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        ' Clearing the hover makes OnPaint show the stored rating again.
        estrellaSobre = 0
        Invalidate()
        MyBase.OnMouseLeave(e)
    End Sub

    Protected Overrides Sub OnClick(e As EventArgs)
        ' Only clicks that carry mouse coordinates can pick a star. Other clicks, and clicks
        ' beyond the last star, leave the rating unchanged.
        If TypeOf e Is MouseEventArgs Then
            Dim n As Integer = estrellaEn(CType(e, MouseEventArgs).X)
            If n > 0 Then CurrentRating = n
        End If
        MyBase.OnClick(e)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        ' While the pointer hovers, the preview replaces the stored rating. With a rating of 2 and
        ' the pointer on star 4, four stars are filled in ShapeColorHover.
        Dim llenas As Integer = If(estrellaSobre > 0, estrellaSobre, valoracion)
        Dim tono As Color = If(estrellaSobre > 0, ShapeColorHover, ForeColor)
        For i As Integer = 1 To nroEstrellas
            Dim puntos(9) As PointF
            Dim cx As Single = (2 * i - 1) * RadiusOuter
            Dim cy As Single = Height / 2.0F
            For p As Integer = 0 To 9
                ' The ten points alternate between outer tips at RadiusOuter-1 (even p) and inner
                ' vertices at RadiusInner (odd p).
                Dim r As Single = If(p Mod 2 = 0, RadiusOuter - 1, RadiusInner)
                ' The angle steps 36 degrees from -90. Since the y axis points down, point 0 is
                ' the top tip.
                Dim angulo As Double = -Math.PI / 2 + p * Math.PI / 5
                puntos(p) = New PointF(cx + r * CSng(Math.Cos(angulo)), cy + r * CSng(Math.Sin(angulo)))
            Next
            If i <= llenas Then
                Using b As New SolidBrush(tono)
                    e.Graphics.FillPolygon(b, puntos)
                End Using
            End If
            ' Every star gets an outline in the same tone, filled or not.
            Using l As New Pen(tono)
                e.Graphics.DrawPolygon(l, puntos)
            End Using
        Next

        Dim texto As String = Nothing
        If estrellaSobre > 0 AndAlso LabelTypeHover = eLabelType.Text AndAlso estrellaSobre <= LabelTextItems.Length Then
            texto = LabelTextItems(estrellaSobre - 1)
        ElseIf LabelShow Then
            texto = LabelText
        End If
        If Not String.IsNullOrEmpty(texto) Then
            ' The text starts 2 px right of the stars, at 102 with the default radius. Its width
            ' is whatever remains of the control, or 0 if the control is narrower.
            Dim zona As New Rectangle(CInt(2 * nroEstrellas * RadiusOuter) + 2, 0, Width, Height)
            zona.Width = Math.Max(0, Width - zona.X)
            Dim formato As New StringFormat(StringFormatFlags.NoWrap)
            Dim nombre As String = LabelAlignment.ToString()
            ' The ContentAlignment is mapped by its name. MiddleLeft ends in Left, so it aligns
            ' Near horizontally, and its Middle prefix centres it vertically.
            formato.Alignment = If(nombre.EndsWith("Left"), StringAlignment.Near, If(nombre.EndsWith("Right"), StringAlignment.Far, StringAlignment.Center))
            formato.LineAlignment = If(nombre.StartsWith("Top"), StringAlignment.Near, If(nombre.StartsWith("Bottom"), StringAlignment.Far, StringAlignment.Center))
            Using b As New SolidBrush(ForeColor)
                e.Graphics.DrawString(texto, Font, b, zona, formato)
            End Using
        End If
    End Sub

End Class
