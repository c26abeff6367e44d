' Flat row pairing Double NULI and NUSO with CURS text and two optional dates, FEDE and FEPE.
Partial Public Class VALUMNOS

    Property NULI As Double

    Property NUSO As Double

    Property CURS As String

    Property FEDE As Date?


    Property FEPE As Date?

End Class
