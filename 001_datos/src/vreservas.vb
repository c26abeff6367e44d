' Row of NULI, NUSO, a nullable SOLI date, and TITU, APEL and NOMB text.
Public Partial Class VRESERVAS

    Property NULI As Double

    Property SOLI As Date?

    Property NUSO As Double

    Property TITU As String

    Property APEL As String

    Property NOMB As String

End Class
