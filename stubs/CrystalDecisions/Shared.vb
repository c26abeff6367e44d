' Stand-in for Crystal Reports (CrystalDecisions.Shared), a report renderer that can't be had
' here: only the types the program names.
Namespace CrystalDecisions.[Shared]

    Public Enum ExportFormatType
        Excel
        PortableDocFormat
    End Enum

    Public Class ExportOptions
    End Class

    Public Class RequestContext
    End Class

End Namespace
