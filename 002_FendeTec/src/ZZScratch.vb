' TEMPORARY SCRATCH (owner: whoever writes each class): delete a class here when its real one lands. Must be empty and deleted before the end.
Public Class FormaAlfabeticaSocios
 Inherits System.Windows.Forms.Form
 Public tipoReporte As Object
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
