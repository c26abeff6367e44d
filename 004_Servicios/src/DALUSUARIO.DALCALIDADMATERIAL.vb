Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports System.Data.Entity.Validation
Imports System.Linq
Imports System.Text
Imports datos

Partial Public Class dataAccessHandler

    Partial Public Class DALUSUARIO

        ''' <summary>
        ''' Grants access only when the menu alias resolves to a nonzero id and a permisosusuario
        ''' row for that user and menu has permitir equal to 1. A missing row or any other permitir
        ''' value gives False.
        ''' </summary>
        Public Function tiene_permiso(nombreusuario As String, aliasmenu As String) As Boolean
            Try
                Using dbContext As New syverexEntities()
                    Dim res_serv As Integer
                    Dim dalmenu As New DALMENU
                    ' A menu id of 0 is treated as an unknown alias, and the user lookup is then
                    ' skipped.
                    res_serv = dalmenu.idmenu(aliasmenu)
                    If res_serv <> 0 Then
                        ' idusuario opens its own context and expects the name to belong to an
                        ' existing user.
                        Dim res_usu As Integer = idusuario(nombreusuario)
                        Dim resultado As permisosusuario
                        ' SingleOrDefault allows at most one row per user and menu pair; a second
                        ' row for the same pair makes this throw rather than pick one.
                        resultado = (From q In dbContext.permisosusuario
                                    Where q.Idusuario = res_usu And q.Idmenu = res_serv
                                    Select q).SingleOrDefault
                        If resultado IsNot Nothing Then
                            If resultado.permitir = 1 Then
                                Return True
                            Else
                                Return False
                            End If
                        Else
                            Return False
                        End If
                    Else
                        Return False
                    End If
                End Using
            Catch dbEx As DbEntityValidationException
                ' Only entity validation errors are translated by controlDeErrores; any other
                ' exception reaches the caller unchanged.
                Throw controlDeErrores(dbEx)
            End Try
        End Function

        ''' <summary>
        ''' Deletes every permission row of the user in a single SaveChanges and returns True even
        ''' when the user had none.
        ''' </summary>
        Public Function eliminar_permiso(nombreusuario As String) As Boolean
            Try
                Using dbcontext As New syverexEntities()
                    Dim res_serv As Integer = idusuario(nombreusuario)
                    Dim resultado As List(Of permisosusuario)
                    resultado = (From q In dbcontext.permisosusuario
                                 Where q.Idusuario = res_serv
                                 Select q).ToList()
                    dbcontext.permisosusuario.RemoveRange(resultado)
                    dbcontext.SaveChanges()
                    Return True
                End Using
            Catch dbEx As DbEntityValidationException
                Throw controlDeErrores(dbEx)
            End Try
        End Function

        ''' <summary>
        ''' Computes the next user id as the highest existing idusuario plus one, so a maximum of 41
        ''' gives 42.
        ''' </summary>
        Public Function proximo() As Long
            Try
                Using dbContext As New syverexEntities()
                    Dim codigo As Integer = (From q In dbContext.usuario
                                             Select q).Max(Function(u) u.idusuario)
                    Return codigo + 1
                End Using
            Catch ex As Exception
            End Try
            ' Any exception ends here, such as Max over an empty usuario table, and Nothing
            ' converts to 0 for a Long result.
            Return Nothing
        End Function

        ''' <summary>
        ''' An empty string means the credentials are accepted; any other text is the reason for
        ''' refusal, ready to show to the user.
        ''' </summary>
        Public Function usuarioValido(username As String, password As String) As String
            Return verificaUsuario(username, password)
        End Function

        ''' <summary>
        ''' Checks run in a fixed order: existence, then password, then status. A blocked account
        ''' with a wrong password therefore reports "Clave Incorrecta", not the blocked message.
        ''' </summary>
        Private Function verificaUsuario(nombreusuario As String, claveusuario As String) As String
            Dim resultado As String = String.Empty
            Try
                Dim us = listar_usuario(nombreusuario)
                If us Is Nothing Then
                    resultado = "Usuario no existe"
                    Return resultado
                End If
                ' The typed password is hashed the same way insertar, modificar and cambiarClave
                ' store it: SHA-1 over ASCII bytes, with non-ASCII characters encoded as '?'. The
                ' digest is then compared byte by byte with the stored value.
                If Not CompareByteArray(System.Security.Cryptography.SHA1.Create().ComputeHash(System.Text.ASCIIEncoding.ASCII.GetBytes(claveusuario)), us.claveusuario) Then
                    resultado = "Clave Incorrecta"
                    Return resultado
                End If
                ' Only status "I" blocks the login; insertar sets "A", and any other code is let
                ' through.
                If us.codigoestatus = "I" Then
                    resultado = "La Cuenta de usuario está Bloqueada"
                    Return resultado
                End If
            Catch ex As Exception
                ' The exception text replaces the result, so a failure is never returned as the
                ' empty success string.
                resultado = ex.Message
            End Try
            Return resultado
        End Function


        ''' <summary>
        ''' Single throws when no user or more than one user has this name; there is no Try here, so
        ''' that exception reaches the caller.
        ''' </summary>
        Public Function cambiarClave(ByVal nombreusuario As String, ByVal claveusuario As String) As Boolean
            Using dbContext As New syverexEntities()
                Dim us = (From p In dbContext.usuario
                          Where p.nombreusuario = nombreusuario).Single
                us.claveusuario = System.Security.Cryptography.SHA1.Create().ComputeHash(System.Text.ASCIIEncoding.ASCII.GetBytes(claveusuario))
                dbContext.SaveChanges()
                Return True
            End Using
        End Function


        ''' <summary>
        ''' Unequal lengths fail at once; otherwise the first differing byte ends the loop with
        ''' False. Two empty arrays compare as equal.
        ''' </summary>
        Private Function CompareByteArray(array1 As Byte(), array2 As Byte()) As Boolean
            If array1.Length <> array2.Length Then
                Return False
            End If
            For i As Integer = 0 To array1.Length - 1
                If array1(i) <> array2(i) Then
                    Return False
                End If
            Next
            Return True
        End Function
    End Class

    Public Class DALCALIDADMATERIAL
        ''' <summary>
        ''' ToList reads the rows of the given TIPO before the context is disposed.
        ''' </summary>
        Public Function listar(ByVal TIPO As Integer) As IEnumerable(Of CALIDADMATERIAL)
            Using db As New syverexEntities
                Return (From Q In db.CALIDADMATERIAL
                        Where Q.TIPO = TIPO).ToList()
            End Using
        End Function
        ''' <summary>
        ''' Returns the NOMB of the material with this IDCAL, or an empty string when none exists; a
        ''' duplicate IDCAL makes SingleOrDefault throw.
        ''' </summary>
        Public Function listar_nombre(ByVal idCAL As Integer) As String
            Using db As New syverexEntities
                Dim Respuesta As CALIDADMATERIAL = (From Q In db.CALIDADMATERIAL
                                                     Where Q.IDCAL = idCAL).SingleOrDefault
                If Respuesta Is Nothing Then
                    Return String.Empty
                End If
                Return Respuesta.NOMB
            End Using
        End Function
    End Class


    Public Class DALMonedas
        Public Function listar() As IEnumerable(Of monedas)
            Using db As New syverexEntities
                Return (From q In db.monedas Select q).ToList
            End Using
        End Function

        ''' <summary>
        ''' The matching rows are loaded first and SingleOrDefault runs in memory: Nothing for no
        ''' match, an exception for two or more.
        ''' </summary>
        Public Function listar(ByVal codmoneda As String) As monedas
            Using db As New syverexEntities
                Dim resultado As List(Of monedas) = (From q In db.monedas
                            Where q.codmoneda = codmoneda
                            Select q).ToList()
                Return resultado.SingleOrDefault
            End Using
        End Function

    End Class

    Public Class DALInformacionGeneral
        Public Function listar() As IEnumerable(Of spinformaciongeneral_Result)
            Using db As New syverexEntities
                ' spinformaciongeneral is a stored procedure import; ToList reads its result set
                ' while the context is still open.
                Dim result = db.spinformaciongeneral
                Return result.ToList
            End Using
        End Function
    End Class


End Class
