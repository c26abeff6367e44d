' Strips diacritics from text: quitarAcentos decomposes the string to Unicode form D and copies
' every character except non-spacing marks, so "canción" gives "cancion". Passing Nothing throws
' on the call to Normalize.
Imports System.Globalization
Imports System.Text
Module rutinasComunes

    Public Function quitarAcentos(ByVal s As String) As String      'Con System.Globalization.

        Dim normalizedString As String = s.Normalize(NormalizationForm.FormD)

        Dim stringBuilder As New StringBuilder()

        Dim i As Integer = 0

        While i <= normalizedString.Length - 1

            Dim c As Char = normalizedString(i)

            ' Form D splits "ñ" into "n" plus a combining tilde, and only that combining mark is
            ' skipped here.
            If CharUnicodeInfo.GetUnicodeCategory(c) <> UnicodeCategory.NonSpacingMark Then

                stringBuilder.Append(c)

            End If

            i = i + 1

        End While

        Return stringBuilder.ToString()

    End Function

End Module
