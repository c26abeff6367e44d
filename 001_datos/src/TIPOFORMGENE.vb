' Holds Short TIPO and NUFO and an Integer NUGE, with overridable references to one GENECINE and
' one TIPOMATERIAL.
Partial Public Class TIPOFORMGENE
    Public Property TIPO() As Short
    Public Property NUFO() As Short
    Public Property NUGE() As Integer


    Public Overridable Property GENECINE() As GENECINE

    Public Overridable Property TIPOMATERIAL() As TIPOMATERIAL
End Class
