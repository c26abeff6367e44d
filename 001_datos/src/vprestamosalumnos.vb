' Flat row of Double NULI and NUSO, the text columns CURS, TITU, APEL, NOMB and AUTO, and nullable
' FEDE and FEPE dates.
Public Partial Class vprestamosalumnos

    Property NULI As Double

    Property NUSO As Double

    Property CURS As String

    Property FEDE As Date?

    Property TITU As String

    Property APEL As String

    Property NOMB As String

    Property AUTO As String

    Property FEPE As Date?

End Class
