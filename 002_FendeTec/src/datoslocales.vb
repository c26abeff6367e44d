Imports Mode
Public Class datosLocales
    Public Class LTIPOCLASE
        Public ListaTipoClase As New List(Of TIPOCLASE)
        Public Sub New()
            ' Calling llenarTipoClase again appends duplicates. Find returns the first match, so
            ' lookups are unaffected.
            llenarTipoClase()
        End Sub
        Public Function llenarTipoClase() As List(Of TIPOCLASE)
            ListaTipoClase.Add(New TIPOCLASE With {.TIPO = 0, .CLASE = "L"})
            ListaTipoClase.Add(New TIPOCLASE With {.TIPO = 1, .CLASE = "PP"})
            ListaTipoClase.Add(New TIPOCLASE With {.TIPO = 2, .CLASE = "OT"})
            'la C para cuando es sin/si 
            ' cuando el curso es sin/no se la considera de un solo grupo, dia
            'turno D, y la clase es la misma del config de tipo de clase...
            ' si fuera S/S se considera un desdoblamiento COnfiguracion de GCC
            ListaTipoClase.Add(New TIPOCLASE With {.TIPO = 10, .CLASE = "C"})
            ListaTipoClase.Add(New TIPOCLASE With {.TIPO = 20, .CLASE = "MC"})
            ListaTipoClase.Add(New TIPOCLASE With {.TIPO = 21, .CLASE = "MP"})
            ListaTipoClase.Add(New TIPOCLASE With {.TIPO = 30, .CLASE = "D"})
            ListaTipoClase.Add(New TIPOCLASE With {.TIPO = 31, .CLASE = "CA"})
            ListaTipoClase.Add(New TIPOCLASE With {.TIPO = 32, .CLASE = "NE"})
            ListaTipoClase.Add(New TIPOCLASE With {.TIPO = 40, .CLASE = "M"})
            Return ListaTipoClase
        End Function
        ''' <summary>
        ''' An unknown code returns "" rather than throwing.
        ''' </summary>
        Public Function buscarTipo(ByVal tipo As Long) As String
            If ListaTipoClase.Exists(Function(x) x.TIPO = tipo) Then
                Return ListaTipoClase.Find(Function(x) x.TIPO = tipo).CLASE
            Else
                Return ""
            End If
        End Function
        Public Function buscarClase(ByVal clase As String) As TIPOCLASE
            ' The entry whose code is exactly clase, or Nothing if none is. For example, "M" finds 40,
            ' not "MC" (20).
            Return ListaTipoClase.Find(Function(x) x.CLASE = clase)
        End Function
    End Class
End Class
