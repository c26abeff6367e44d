''' <summary>
''' Record made up mostly of String and optional DateTime properties, plus two Booleans, a Double
''' and three related collections. The constructor fills ALUMNOS, ARCHPRES and ESTPREST with empty
''' HashSets, so code can add items right after New without checking for Nothing. The collections
''' are Overridable, so a subclass may replace how they are stored.
''' </summary>
Public Class SOCIOS
    Public Sub New()
        Me.ALUMNOS = New HashSet(Of ALUMNOS)
        Me.ARCHPRES = New HashSet(Of ARCHPRES)
        Me.ESTPREST = New HashSet(Of ESTPREST)
    End Sub

    Public Property NUSO As Double
    Public Property APEL As String
    Public Property NOMB As String
    Public Property ALTA As System.Nullable(Of System.DateTime)
    Public Property BAJA As System.Nullable(Of System.DateTime)
    Public Property DIRE As String
    Public Property TELE As String
    Public Property CODI As String
    Public Property OBSE As String
    Public Property CARN As Boolean
    Public Property VARO As String
    Public Property ADUL As String
    Public Property NCTO As System.Nullable(Of System.DateTime)
    Public Property SANC As System.Nullable(Of System.DateTime)
    Public Property EMAIL As String
    Public Property USARE As Boolean
    Public Property foto As String

    Public Overridable Property ALUMNOS() As ICollection(Of ALUMNOS)
    Public Overridable Property ARCHPRES() As ICollection(Of ARCHPRES)
    Public Overridable Property ESTPREST() As ICollection(Of ESTPREST)

End Class
