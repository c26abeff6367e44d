' TEMPORARY SCRATCH (owner: whoever writes each class): delete a class here when its real one lands. Must be empty and deleted before the end.
Public Class FormaSeleccionarModelo
 Inherits System.Windows.Forms.Form
 
 Public Sub New()
 End Sub
 Public Sub New(o As Object)
 End Sub
End Class
Public Class FormaSeleccionCurso
 Inherits System.Windows.Forms.Form
 
 Public Sub New()
 End Sub
 Public Sub New(o As Object)
 End Sub
End Class
Public Class FormaEmailMasivo
 Inherits System.Windows.Forms.Form
 
 Public Sub New()
 End Sub
 Public Sub New(o As Object)
 End Sub
End Class
