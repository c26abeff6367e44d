' Glue for a fault of the outside MySql.Data 6.9 driver, not part of the program: MariaDB 10.11
' names its 3-byte utf8 'utf8mb3' (in procedure metadata, @@ variables, information_schema), and
' the driver's character-set table only knows 'utf8', so those reads fail with "Character set
' 'utf8mb3' is not supported". Registrar adds 'utf8mb3' to that table as another name of 'utf8'.
Imports System.Collections
Imports System.Reflection

Public NotInheritable Class Utf8mb3
    Private Shared hecho As Boolean

    Public Shared Sub Registrar()
        If hecho Then Return
        Dim mapa As Type = GetType(MySql.Data.MySqlClient.MySqlConnection).Assembly.GetType("MySql.Data.MySqlClient.CharSetMap")
        ' The shared constructor fills the table; GetCharacterSet would throw for an unknown name.
        Runtime.CompilerServices.RuntimeHelpers.RunClassConstructor(mapa.TypeHandle)
        Dim tabla As IDictionary = CType(mapa.GetField("mapping", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), IDictionary)
        SyncLock tabla
            If Not tabla.Contains("utf8mb3") Then tabla("utf8mb3") = tabla("utf8")
        End SyncLock
        hecho = True
    End Sub
End Class
