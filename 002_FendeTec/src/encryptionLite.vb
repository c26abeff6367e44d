''' <summary>
''' Reads and writes the program's encrypted scripts (BDInit.cry, BDBorrar.cry). Their cipher is
''' not part of this program, so every call stops the job with a message that says so.
''' </summary>
Public Class encryptionLite

    Public Shared Function EncryptString(ByVal texto As String, ByVal clave As String, ByVal modo As System.Security.Cryptography.CipherMode) As String
        Throw New NotSupportedException("Los scripts cifrados (.cry) no se pueden leer ni escribir en esta instalación.")
    End Function

    Public Shared Function DecryptString(ByVal texto As String, ByVal clave As String, ByVal modo As System.Security.Cryptography.CipherMode) As String
        Throw New NotSupportedException("Los scripts cifrados (.cry) no se pueden leer ni escribir en esta instalación.")
    End Function

End Class
