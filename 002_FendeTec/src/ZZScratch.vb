' TEMPORARY SCRATCH (owner: whoever writes each class): delete a class here when its real one lands. Must be empty and deleted before the end.
Public Class FormaReporte
 Inherits System.Windows.Forms.Form
 
 Public Sub New()
 End Sub
 Public Sub New(o As Object)
 End Sub
End Class
Public Class FormaClaveParametros
 Inherits System.Windows.Forms.Form
 
 Public Sub New()
 End Sub
 Public Sub New(o As Object)
 End Sub
End Class
Public Class FormaDevolverPrestamo
 Inherits System.Windows.Forms.Form
 Public titulo As Object
 Public tipoOperacion As Object
 Public Sub New()
 End Sub
 Public Sub New(o As Object)
 End Sub
End Class
Public Class FormaAlfabeticaSocios
 Inherits System.Windows.Forms.Form
 Public tipoReporte As Object
 Public Sub New()
 End Sub
 Public Sub New(o As Object)
 End Sub
End Class
Public Class FormaPrestamoSocio
 Inherits System.Windows.Forms.Form
 Public NULI As Object
 Public NUSO As Object
 Public Sub New()
 End Sub
 Public Sub New(o As Object)
 End Sub
End Class
Public Class FormaReservarLibro
 Inherits System.Windows.Forms.Form
 Public NULI As Object
 Public NUSO As Object
 Public Sub New()
 End Sub
 Public Sub New(o As Object)
 End Sub
End Class
Public Class FormaRapido
 Inherits System.Windows.Forms.Form
 
 Public Sub New()
 End Sub
 Public Sub New(o As Object)
 End Sub
End Class
Public Class FormaPrestamosPorFecha
 Inherits System.Windows.Forms.Form
 
 Public Sub New()
 End Sub
 Public Sub New(o As Object)
 End Sub
End Class
Public Class FormaIncorporaciones
 Inherits System.Windows.Forms.Form
 
 Public Sub New()
 End Sub
 Public Sub New(o As Object)
 End Sub
End Class
Public Class FormaSociosBaja
 Inherits System.Windows.Forms.Form
 
 Public Sub New()
 End Sub
 Public Sub New(o As Object)
 End Sub
End Class
Public Class FormaSeleccionarCDU
 Inherits System.Windows.Forms.Form
 Public NUCO As Object
 Public Sub New()
 End Sub
 Public Sub New(o As Object)
 End Sub
End Class
Public Class FormaCambiarReferencia
 Inherits System.Windows.Forms.Form
 
 Public Sub New()
 End Sub
 Public Sub New(o As Object)
 End Sub
End Class
Public Class FormaCambiarCDU
 Inherits System.Windows.Forms.Form
 
 Public Sub New()
 End Sub
 Public Sub New(o As Object)
 End Sub
End Class
Public Class FormaImprimirFichas
 Inherits System.Windows.Forms.Form
 
 Public Sub New()
 End Sub
 Public Sub New(o As Object)
 End Sub
End Class
Public Class FormaImprimirTejuelos
 Inherits System.Windows.Forms.Form
 
 Public Sub New()
 End Sub
 Public Sub New(o As Object)
 End Sub
End Class
Public Class FormaImprimirCodigoDeBarras
 Inherits System.Windows.Forms.Form
 
 Public Sub New()
 End Sub
 Public Sub New(o As Object)
 End Sub
End Class
Public Class FormaParametros
 Inherits System.Windows.Forms.Form
 
 Public Sub New()
 End Sub
 Public Sub New(o As Object)
 End Sub
End Class
Public Class FormaBuscarUsuarios
 Inherits System.Windows.Forms.Form
 Public tipodePantalla As Object
 Public Sub New()
 End Sub
 Public Sub New(o As Object)
 End Sub
End Class
Public Class FormaCambiarContrasena
 Inherits System.Windows.Forms.Form
 Public userName As Object
 Public Sub New()
 End Sub
 Public Sub New(o As Object)
 End Sub
End Class
Public Class FormaComprarProducto
 Inherits System.Windows.Forms.Form
 
 Public Sub New()
 End Sub
 Public Sub New(o As Object)
 End Sub
End Class
Public Class Formprueba
 Inherits System.Windows.Forms.Form
 
 Public Sub New()
 End Sub
 Public Sub New(o As Object)
 End Sub
End Class
Public Class CRPrueba
 Inherits CrystalDecisions.CrystalReports.Engine.ReportDocument
End Class
Namespace Global.CrystalDecisions.CrystalReports.Engine
Public Class ReportDocument
 Public Property FileName As Object
 Public Property DataDefinition As Object
 Public Property Site As Object
 Public Sub Load(o As Object)
 End Sub
 Public Sub SetDataSource(o As Object)
 End Sub
 Public Sub PrintToPrinter(a As Object, b As Object, c As Object)
 End Sub
 Public Sub ExportToDisk(a As Object, b As Object)
 End Sub
End Class
End Namespace
Namespace Global.CrystalDecisions.Shared
Public Enum ExportFormatType
 PortableDocFormat
 Excel
End Enum
Public Class ExportOptions
End Class
Public Class RequestContext
End Class
End Namespace

Namespace Global.CrystalDecisions.ReportSource
Public Interface ICachedReport
 Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
 Property IsCacheable As Boolean
 Property ShareDBLogonInfo As Boolean
 Property CacheTimeOut As TimeSpan
 Function GetCustomizedCacheKey(request As CrystalDecisions.Shared.RequestContext) As String
End Interface
Public Class CachedReportConstants
 Public Shared DEFAULT_TIMEOUT As TimeSpan
End Class
End Namespace
