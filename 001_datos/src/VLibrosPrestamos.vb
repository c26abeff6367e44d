' Four-column row holding a Double NULI plus AUTO, TITU and a String Prestado.
Public Partial Class VLibrosPrestamos

    Property NULI As Double
    Property AUTO As String
    Property TITU As String
    Property Prestado As String

End Class
