' Row combining NULI, AUTO and TITU with NUSO, APEL, NOMB and an optional fede date.
Public Partial Class VLibrosreservados

    Property NULI As Double

    Property AUTO As String

    Property TITU As String

    Property fede As Date?

    Property NUSO As Double

    Property APEL As String

    Property NOMB As String

End Class
