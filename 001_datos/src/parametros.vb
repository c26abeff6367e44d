''' <summary>
''' Settings record that gathers mail settings (servidorsmtp, smtpPort, email, claveEmail), file
''' paths for portadas, reportes and socios, and a multa amount with its unit and currency code. It
''' also holds per-socio limits and the tejuelos text values. Most numeric settings are nullable
''' Int16, so callers must handle Nothing before doing arithmetic, and the largest value they can
''' hold is 32767. Only id, a plain Int16, and NUID, an Integer, always have a value.
''' </summary>
Public Class parametros
    Public Property id As Int16
    Public Property clave As String
    Public Property claveprestamo As String
    Public Property claverenovacion As String
    Public Property colegio As String
    Public Property multa As System.Nullable(Of System.Int16)
    Public Property unidadmulta As String
    Public Property codmonedamulta As String
    Public Property servidorsmtp As String
    Public Property bibliotecario As String
    Public Property email As String
    Public Property NUID As Integer
    Public Property nrodiassocio As System.Nullable(Of System.Int16)
    Public Property ejemplaressocio As System.Nullable(Of System.Int16)
    Public Property edadminimasocio As System.Nullable(Of System.Int16)
    Public Property copiadeseguridad As String
    Public Property centrousuario As String
    Public Property tejueloscentro As String
    Public Property tejueloscdu As String
    Public Property tejuelosauto As String
    Public Property tejuelostitu As String
    Public Property tejuelosnuli As String
    Public Property smtpPort As System.Nullable(Of System.Int16)
    Public Property claveEmail As String
    Public Property rutaPortadas As String
    Public Property rutaReportes As String
    Public Property rutaSocios As String
    Public Property claveregistro As String
    Public Property usuarioregistro As String
    Public Property empresa As String
End Class
