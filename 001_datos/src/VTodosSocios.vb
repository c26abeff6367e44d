''' <summary>
''' Carries values in public read-write properties with no logic or validation of its own; ALTA,
''' BAJA, NCTO and SANC are nullable dates that may hold Nothing, while CARN and USARE default to
''' False.
''' </summary>
Public Class VTodosSocios

    Public Property NUSO As Double
    Public Property APEL As String
    Public Property NOMB As String
    Public Property ALTA As Date?
    Public Property BAJA As Date?
    Public Property DIRE As String
    Public Property TELE As String
    Public Property CODI As String
    Public Property OBSE As String
    Public Property CARN As Boolean
    Public Property VARO As String
    Public Property ADUL As String
    Public Property NCTO As Date?
    Public Property SANC As Date?
    Public Property EMAIL As String
    Public Property USARE As Boolean
    Public Property FOTO As String

End Class
