Imports System.Data.Entity.Validation

Partial Public Class dataAccessHandler

    Partial Public Class DALUSUARIO

#Region "TRAER USUARIOS"

        ''' <summary>
        ''' Copies only id, name and email into DATOSUSUARIO, so the password hash and status are
        ''' not returned by this method.
        ''' </summary>
        Public Function listar_usuarios() As IEnumerable(Of datos.custom.DATOSUSUARIO)
            Using clase = New datos.syverexEntities

                ' The whole table is loaded and then mapped in memory, one DATOSUSUARIO per
                ' usuario row.
                Dim lista = (From q In clase.usuario
                             Select q).ToList

                Dim listatemporal As New List(Of datos.custom.DATOSUSUARIO)
                For Each item In lista
                    Dim reg As New datos.custom.DATOSUSUARIO()
                    reg.idUsuario = item.idusuario
                    reg.nombreUsuario = item.nombreusuario
                    reg.emailUsuario = item.emailusuario

                    listatemporal.Add(reg)
                Next

                Return listatemporal.ToList
            End Using
        End Function
        ''' <summary>
        ''' Uses the same projection as the parameterless overload, restricted to names that contain
        ''' nombreusuario anywhere; an empty string matches every name.
        ''' </summary>
        Public Function listar_usuarios(nombreusuario As String) As IEnumerable(Of datos.custom.DATOSUSUARIO)
            Using clase = New datos.syverexEntities

                Dim lista = (From q In clase.usuario
                             Where q.nombreusuario.Contains(nombreusuario)
                             Select q).ToList

                Dim listatemporal As New List(Of datos.custom.DATOSUSUARIO)
                For Each item In lista
                    Dim reg As New datos.custom.DATOSUSUARIO()
                    reg.idUsuario = item.idusuario
                    reg.nombreUsuario = item.nombreusuario
                    reg.emailUsuario = item.emailusuario

                    listatemporal.Add(reg)
                Next

                Return listatemporal.ToList
            End Using
        End Function

#End Region

#Region "LISTAR USUARIO"
        ''' <summary>
        ''' Unlike listar_usuarios, this returns the usuario entities themselves, including
        ''' claveusuario and codigoestatus, sorted by name.
        ''' </summary>
        Public Function listar(filtro As String) As IEnumerable(Of datos.usuario)
            Using clase = New datos.syverexEntities
                Return (From q In clase.usuario
                 Where q.nombreusuario.Contains(filtro)
                 Order By q.nombreusuario
                 Select q).ToList
            End Using
        End Function
#End Region

        ''' <summary>
        ''' Returns Nothing when no user has exactly this name; verificaUsuario relies on that to
        ''' report "Usuario no existe".
        ''' </summary>
        Public Function listar_usuario(nombreusuario As String) As datos.usuario

            Using clase = New datos.syverexEntities

                Return (From q In clase.usuario
                        Where q.nombreusuario = nombreusuario
                        Select q).SingleOrDefault
            End Using
        End Function
        ''' <summary>
        ''' tiene_permiso, eliminar_permiso and insertar_permiso use this to turn a name into the
        ''' key of permisosusuario rows.
        ''' </summary>
        Public Function idusuario(nombreusuario As String) As Integer
            Using clase = New datos.syverexEntities

                Dim item = (From q In clase.usuario
                            Where q.nombreusuario = nombreusuario
                            Select q).SingleOrDefault

                ' item is Nothing when the name is unknown, so callers must pass the name of an
                ' existing user.
                Return item.idusuario
            End Using
        End Function

#Region "ELIMINAR USUARIO"
        ''' <summary>
        ''' Returns False for any failure, including an unknown name, since Remove is then handed
        ''' Nothing. Permission rows are not touched here; eliminar_permiso handles those.
        ''' </summary>
        Public Function eliminar(nombreusuario As String) As Boolean
            Try
                Using clase = New datos.syverexEntities
                    Dim query = (From q In clase.usuario
                                 Where q.nombreusuario = nombreusuario
                                 Select q).SingleOrDefault
                    clase.usuario.Remove(query)
                    clase.SaveChanges()

                    Return True
                End Using
            Catch ex As Exception
                Return False
            End Try
        End Function
#End Region

#Region "MODIFICAR USUARIO"
        ''' <summary>
        ''' The email is always overwritten, while the password changes only when a new one is
        ''' given.
        ''' </summary>
        Public Function modificar(nombreusuario As String, emailusuario As String, claveusuario As String) As Boolean
            Try
                Using clase = New datos.syverexEntities
                    Dim query = (From q In clase.usuario
                                 Where q.nombreusuario = nombreusuario
                                 Select q).SingleOrDefault
                    query.emailusuario = emailusuario

                    ' In VB, Nothing compares equal to "", so both an empty and a missing password
                    ' keep the stored hash.
                    If claveusuario <> "" Then
                        'CODIFICA LA NUEVA CLAVE
                        Dim arreglo() As Byte = System.Text.Encoding.ASCII.GetBytes(claveusuario)
                        Dim sha1 = System.Security.Cryptography.SHA1.Create()
                        ' The hash is computed as in insertar and cambiarClave, so verificaUsuario
                        ' can compare the digests.
                        Dim resultado() As Byte = sha1.ComputeHash(arreglo)
                        'REEMPLAZA LA CLAVE
                        query.claveusuario = resultado
                    End If
                    clase.SaveChanges()

                    Return True
                End Using
            Catch ex As Exception
                ' Any failure, including no user with this name, returns False rather than
                ' throwing.
                Return False
            End Try
        End Function
#End Region

#Region "VERIFICAR EXISTENCIA"
        ''' <summary>
        ''' Count runs in the database; any error is reported as False, the same as a missing user.
        ''' </summary>
        Public Function existe(idusuario As Long) As Boolean
            Try
                Using clase = New datos.syverexEntities
                    Dim numero = (From q In clase.usuario
                                  Where q.idusuario = idusuario
                                  Select q).Count

                    If numero > 0 Then
                        Return True
                    Else
                        Return False
                    End If
                End Using
            Catch ex As Exception
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Matches the exact name, unlike the Contains filter used by listar and listar_usuarios.
        ''' </summary>
        Public Function existe(nombreusuario As String) As Boolean
            Try
                Using clase = New datos.syverexEntities
                    Dim numero = (From q In clase.usuario
                                  Where q.nombreusuario = nombreusuario
                                  Select q).Count

                    If numero > 0 Then
                        Return True
                    Else
                        Return False
                    End If
                End Using
            Catch ex As Exception
                Return False
            End Try
        End Function
#End Region

#Region "INSERT USUARIO"
        Public Function insertar(nombreusuario As String, email As String, claveusuario As String) As Boolean

            Try
                Using clase = New datos.syverexEntities
                    Dim reg As New datos.usuario()
                    ' proximo reads the current maximum in a separate context; if it fails it
                    ' returns 0, which then becomes the new id.
                    reg.idusuario = proximo()
                    reg.nombreusuario = nombreusuario
                    Dim arreglo() As Byte = System.Text.Encoding.ASCII.GetBytes(claveusuario)
                    Dim sha1 = System.Security.Cryptography.SHA1.Create()
                    Dim resultado() As Byte = sha1.ComputeHash(arreglo)
                    reg.claveusuario = resultado
                    reg.emailusuario = email
                    ' New accounts start with status "A", which verificaUsuario accepts; only "I"
                    ' blocks a login.
                    reg.codigoestatus = "A"

                    clase.usuario.Add(reg)
                    clase.SaveChanges()
                    Return True
                End Using
            Catch ex As DbEntityValidationException
                ' Validation errors are translated by controlDeErrores; any other exception
                ' propagates unchanged.
                Throw rutinascomunes.controlDeErrores(ex)
            End Try

        End Function
        ''' <summary>
        ''' Adds an allowing row for the user and menu, with permitir set to 1, the value
        ''' tiene_permiso checks.
        ''' </summary>
        Public Function insertar_permiso(nombreusuario As String, aliasmenu As String) As Boolean
            Try
                Using clase = New datos.syverexEntities

                    Dim objeto As New dataAccessHandler.DALMENU()
                    Dim idmenu = objeto.idmenu(aliasmenu)
                    ' An Integer used in If is True when it is nonzero. For id 0 no row is added
                    ' and no Return is reached, so the function yields False.
                    If idmenu Then
                        Dim reg As New datos.permisosusuario()
                        ' No existing row is checked. tiene_permiso reads one row per user and
                        ' menu with SingleOrDefault, so the same pair must not be added twice.
                        reg.Idusuario = idusuario(nombreusuario)
                        reg.Idmenu = idmenu
                        reg.permitir = 1
                        clase.permisosusuario.Add(reg)
                        clase.SaveChanges()
                        Return True
                    End If

                End Using
            Catch ex As DbEntityValidationException
                Throw rutinascomunes.controlDeErrores(ex)
            End Try

        End Function
#End Region

    End Class

End Class
