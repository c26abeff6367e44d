' Row linking a Double nuli and NURE to a REFE string.
Public Partial Class vlibrosreferenc

    Property nuli As Double

    Property NURE As Double

    Property REFE As String

End Class
