''' <summary>
''' Plain data holders: each class is a set of auto-implemented read-write properties with no
''' methods, constructors or validation, so an instance only carries one row of values between the
''' code that fills it and the code that reads it. Several classes repeat the same property set
''' under different names. The three classes ending in socios_Result match each other, and
''' splistaincorporaciones_Result matches splistalibros_Result. They share no base type, so a value
''' of one cannot be passed where another is expected, and a new property must be added to each copy
''' by hand.
''' </summary>
Public Class splistaalfabeticasocios_Result

    Public Property NUSO As Double

    Public Property APEL As String

    Public Property NOMB As String

    ''' <summary>
    ''' The Nullable(Of Date) properties start as Nothing. Check HasValue before reading Value, or
    ''' an InvalidOperationException is thrown.
    ''' </summary>
    Public Property ALTA As Nullable(Of Date)

    Public Property BAJA As Nullable(Of Date)

    Public Property DIRE As String

    Public Property TELE As String

    Public Property CODI As String

    Public Property OBSE As String

    ''' <summary>
    ''' CARN and USARE are plain Boolean, so a new instance holds False, and a value that was never
    ''' set cannot be told apart from False.
    ''' </summary>
    Public Property CARN As Boolean

    Public Property VARO As String

    Public Property ADUL As String

    Public Property NCTO As Nullable(Of Date)

    Public Property SANC As Nullable(Of Date)

    Public Property EMAIL As String

    Public Property USARE As Boolean

    Public Property FOTO As String

End Class

''' <summary>
''' Same property names and types as splistaalfabeticasocios_Result, so a change to one needs the
''' same change here.
''' </summary>
Public Class splistabajasocios_Result

    Public Property NUSO As Double

    Public Property APEL As String

    Public Property NOMB As String

    Public Property ALTA As Nullable(Of Date)

    Public Property BAJA As Nullable(Of Date)

    Public Property DIRE As String

    Public Property TELE As String

    Public Property CODI As String

    Public Property OBSE As String

    Public Property CARN As Boolean

    Public Property VARO As String

    Public Property ADUL As String

    Public Property NCTO As Nullable(Of Date)

    Public Property SANC As Nullable(Of Date)

    Public Property EMAIL As String

    Public Property USARE As Boolean

    Public Property FOTO As String

End Class

''' <summary>
''' Identical in names and types to splistalibros_Result below, but a separate class, so neither can
''' stand in for the other.
''' </summary>
Public Class splistaincorporaciones_Result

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

    ''' <summary>
    ''' FORM, PUBL, IDIO and TIPO are Nullable(Of Short), so they hold values from -32768 to 32767
    ''' or Nothing, while GENE is the only Nullable(Of Integer) in this class.
    ''' </summary>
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

End Class

Public Class splistalibros_Result

    ''' <summary>
    ''' NULI is a Double, so comparing or matching it relies on floating-point equality, which stays
    ''' exact for whole numbers up to 2^53.
    ''' </summary>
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

End Class

''' <summary>
''' TIPO is a String here but Nullable(Of Short) in splistalibros_Result, so values cannot move
''' between the two classes without conversion.
''' </summary>
Public Class splistalibrosavanzada_Result

    Public Property NULI As Double

    Public Property P As String

    Public Property TIPO As String

    Public Property TITU As String

    Public Property AUTO As String

End Class

''' <summary>
''' Prestado is a String, not a Boolean, so it holds whatever text the filling code supplies.
''' </summary>
Public Class splistalibrosprestados_Result

    Public Property NULI As Double

    Public Property AUTO As String

    Public Property TITU As String

    Public Property Prestado As String

End Class

''' <summary>
''' Combines NULI and title fields from the book-shaped classes with NUSO, APEL, NOMB, DIRE, CODI
''' and USARE from the socios-shaped ones, so one instance carries fields of both kinds.
''' </summary>
Public Class splistaprestamos_Result

    Public Property NULI As Double
    Public Property AUTO As String
    Public Property AUT1 As String
    Public Property TITU As String
    Public Property TIT1 As String
    Public Property CURS As String
    Public Property APEL As String
    Public Property SOLI As Nullable(Of Date)
    Public Property NOMB As String
    Public Property NUSO As Double
    Public Property DIRE As String
    Public Property CODI As String
    Public Property VALO As String
    ''' <summary>
    ''' PAR1 and PAR2 are Nullable(Of Integer) and stay Nothing until set.
    ''' </summary>
    Public Property PAR1 As Nullable(Of Integer)
    Public Property PAR2 As Nullable(Of Integer)
    Public Property USARE As Boolean

End Class

Public Class splistarcdu_Result
    Public Property NUCO As String

    ''' <summary>
    ''' VB ignores the lowercase spelling of mate, but any code that matches names case-sensitively
    ''' must use it exactly.
    ''' </summary>
    Public Property mate As String

End Class

''' <summary>
''' A third copy of the socios property set, so edits to any one of the three classes need mirroring
''' in the other two.
''' </summary>
Public Class splistasconprestamosocios_Result

    Public Property NUSO As Double

    Public Property APEL As String

    Public Property NOMB As String

    Public Property ALTA As Nullable(Of Date)

    Public Property BAJA As Nullable(Of Date)

    Public Property DIRE As String

    Public Property TELE As String

    Public Property CODI As String

    Public Property OBSE As String

    Public Property CARN As Boolean

    Public Property VARO As String

    Public Property ADUL As String

    Public Property NCTO As Nullable(Of Date)

    Public Property SANC As Nullable(Of Date)

    Public Property EMAIL As String

    Public Property USARE As Boolean

    Public Property FOTO As String

End Class
