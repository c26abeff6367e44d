' Flat record with no behaviour, keyed by a Double NULI, with most columns, such as AUTO, TITU,
' ISBN and OBSE, held as String. FORM, FORM1, PUBL, IDIO, TIPO and IDCAL are nullable Short, GENE
' is a nullable Integer and SOLI a nullable date, so an absent value stays Nothing rather than
' becoming zero. FICH, CONS and DESI are plain Booleans, so they start as False.
Public Partial Class VLibros

    Property NULI As Double

    Property AUTO As String

    Property AUT1 As String

    Property TITU As String

    Property TIT1 As String

    Property NUCO As String

    Property VALO As String

    Property EDIC As String

    Property VOLU As String

    Property CIUD As String

    Property ANOP As String

    Property PAGI As String

    Property EDIT As String

    Property ISBN As String

    Property OBSE As String

    Property SOLI As Date?

    Property SIGL As String

    Property NOTA As String

    Property UBIC As String

    Property LETI As String

    Property AUT2 As String

    Property TORI As String

    Property TRAD As String

    Property TAMA As String

    Property COLE As String

    Property FORM As Nullable(Of Short)

    Property ADAP As String

    Property PUBL As Nullable(Of Short)

    Property IDIO As Nullable(Of Short)

    Property FOTO As String

    Property TIPO As Nullable(Of Short)

    Property GENE As Nullable(Of Integer)

    Property FICH As Boolean

    Property CONS As Boolean

    Property DESI As Boolean

    Property IDCAL As Nullable(Of Short)

    Property FORM1 As Nullable(Of Short)

End Class
