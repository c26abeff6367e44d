' Holds Short tipo and NUFO keys together with a nomb String.
Public Partial Class vtipoform

    Property tipo As Short

    Property NUFO As Short

    Property nomb As String

End Class
