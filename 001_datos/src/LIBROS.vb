''' <summary>
''' Holds one record as plain settable properties: mostly strings, plus nullable Date, Short and
''' Integer fields that may be Nothing, three Booleans defaulting to False, and a Double NULI
''' defaulting to zero. No scalar property validates its value. Related records are Overridable
''' properties. The single references ADAPTACIONES, CONTENIDO and TIPOMATERIAL start as Nothing. The
''' four collections start as empty HashSet instances, so callers can add to them at once without a
''' null check, and one object cannot be stored twice in the same collection.
''' </summary>
Public Class LIBROS
    Public Property NULI As Double
    Public Property AUTO As String
    Public Property AUT1 As String
    Public Property TITU As String
    Public Property TIT1 As String
    Public Property NUCO As String
    Public Property VALO As String
    Public Property EDIC As String
    Public Property VOLU As String
    Public Property CIUD As String
    Public Property ANOP As String
    Public Property PAGI As String
    Public Property EDIT As String
    Public Property ISBN As String
    Public Property OBSE As String
    Public Property SOLI As Nullable(Of Date)
    Public Property SIGL As String
    Public Property NOTA As String
    Public Property UBIC As String
    Public Property LETI As String
    Public Property AUT2 As String
    Public Property TORI As String
    Public Property TRAD As String
    Public Property TAMA As String
    Public Property COLE As String
    Public Property FORM As Nullable(Of Short)
    Public Property ADAP As String
    Public Property PUBL As Nullable(Of Short)
    Public Property IDIO As Nullable(Of Short)
    Public Property FOTO As String
    Public Property TIPO As Nullable(Of Short)
    Public Property GENE As Nullable(Of Integer)
    Public Property FICH As Boolean
    Public Property CONS As Boolean
    Public Property DESI As Boolean
    Public Property IDCAL As Nullable(Of Short)
    Public Property FORM1 As Nullable(Of Short)

    Public Overridable Property ADAPTACIONES As ADAPTACIONES
    Public Overridable Property ALUMNOS As ICollection(Of ALUMNOS) = New HashSet(Of ALUMNOS)
    Public Overridable Property ARCHPRES As ICollection(Of ARCHPRES) = New HashSet(Of ARCHPRES)
    Public Overridable Property CONTENIDO As CONTENIDO
    Public Overridable Property ESTPREST As ICollection(Of ESTPREST) = New HashSet(Of ESTPREST)
    Public Overridable Property TIPOMATERIAL As TIPOMATERIAL
    Public Overridable Property REFERENC As ICollection(Of REFERENC) = New HashSet(Of REFERENC)

End Class
