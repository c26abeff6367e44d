''' <summary>
''' Row shape for a result set: a nullable Short MES with its String NMES, followed by fourteen
''' nullable Integer columns. Because every column can be Nothing, code that sums or compares them
''' across rows has to choose a value for Nothing first, for example with GetValueOrDefault.
''' </summary>
Public Class spestadisticaanual_Result
    Public Property MES As System.Nullable(Of Short)
    Public Property NMES As String
    Public Property LIBR As System.Nullable(Of Integer)
    Public Property CINE As System.Nullable(Of Integer)
    Public Property MUSI As System.Nullable(Of Integer)
    Public Property FOTO As System.Nullable(Of Integer)
    Public Property MULT As System.Nullable(Of Integer)
    Public Property HOMB As System.Nullable(Of Integer)
    Public Property MUJE As System.Nullable(Of Integer)
    Public Property ASOC As System.Nullable(Of Integer)
    Public Property NINO As System.Nullable(Of Integer)
    Public Property NINA As System.Nullable(Of Integer)
    Public Property CIEN As System.Nullable(Of Integer)
    Public Property HUMA As System.Nullable(Of Integer)
    Public Property LITE As System.Nullable(Of Integer)
    Public Property OTRO As System.Nullable(Of Integer)

End Class
