''' <summary>
''' Has a NUFO like FORM but typed Integer, plus an Integer idForm.
''' </summary>
Public Class FORMATOS
    Inherits Object

    Public Property NUFO As Integer

    Public Property NOMB As String

    Public Property idForm As Integer
End Class
