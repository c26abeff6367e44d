' Stand-in for LicKey, the outside licence-key component, which can't be had here. It decodes no
' key: every option answers False, and its product id and serial hold a character that can't be
' typed, so no key and no typed licence or serial is ever accepted. The program stays an
' evaluation copy.
Public Class LicKey

    Private Const nadaTecleable As String = ChrW(0)

    Public Property Salt As String

    Public Property KeyCode As String

    Public Function OptionEnabled(ByVal opcion As Integer) As Boolean
        Return False
    End Function

    Public ReadOnly Property ProductID As String
        Get
            Return nadaTecleable
        End Get
    End Property

    Public ReadOnly Property SerialNo As String
        Get
            Return nadaTecleable
        End Get
    End Property

End Class
