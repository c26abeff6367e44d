Imports System.Reflection
Imports System.Threading

' The database (MariaDB, loaded by scripts/setup-db.sh from the seed): login with the seeded user,
' its rules, and the catalogue search.
Public Class BaseDeDatosTests

    Private ReadOnly mensajes As New List(Of String)

    ' J05: the seeded user admin/admin logs in; the connection button shows the green image (1)
    ' and the session of this machine and process is recorded.
    <Fact>
    Public Sub ElUsuarioSembradoEntraYQuedaRegistradaSuSesion()
        Dim resultado As DialogResult
        Dim imagen As Integer
        Dim maquina As String = Environment.MachineName
        Dim pid As Integer = Process.GetCurrentProcess().Id
        Try
            enHilo(Sub()
                       Using forma As New FendeTec.FormaLogin()
                           forma.Show()
                           imagen = CType(miembro(forma, "btnConfiguracion"), Button).ImageIndex
                           resultado = entrar(forma, "admin", "admin")
                       End Using
                   End Sub, mensajes)
            Assert.Empty(mensajes)
            Assert.Equal(DialogResult.OK, resultado)
            Assert.Equal(1, imagen)
            Using db As New syverexEntities
                Assert.Equal(1, db.conexionusuarios.Count(Function(c) c.nombremaquina = maquina And c.idproceso = pid And c.idusuario = 1))
            End Using
        Finally
            Using db As New syverexEntities
                db.conexionusuarios.RemoveRange(db.conexionusuarios.Where(Function(c) c.nombremaquina = maquina And c.idproceso = pid))
                db.SaveChanges()
            End Using
        End Try
    End Sub

    ' A wrong password and a blocked account are refused with the program's messages, and no
    ' session is recorded.
    <Fact>
    Public Sub ClaveIncorrectaYCuentaBloqueadaSonRechazadas()
        Dim resultados As New List(Of DialogResult)
        Using db As New syverexEntities
            db.usuario.Add(New usuario With {.idusuario = 900, .nombreusuario = "bloqueado", .codigoestatus = "I",
                .claveusuario = Security.Cryptography.SHA1.Create().ComputeHash(Text.Encoding.ASCII.GetBytes("clave"))})
            db.SaveChanges()
        End Using
        Try
            enHilo(Sub()
                       Using forma As New FendeTec.FormaLogin()
                           resultados.Add(entrar(forma, "admin", "otra"))
                       End Using
                       Using forma As New FendeTec.FormaLogin()
                           resultados.Add(entrar(forma, "bloqueado", "clave"))
                       End Using
                   End Sub, mensajes)
        Finally
            Using db As New syverexEntities
                db.usuario.Remove(db.usuario.Single(Function(u) u.idusuario = 900))
                db.SaveChanges()
            End Using
        End Try
        Assert.Equal(New String() {"Clave Incorrecta", "La Cuenta de usuario está Bloqueada"}, mensajes.ToArray())
        Assert.DoesNotContain(DialogResult.OK, resultados)
    End Sub

    ' The evaluation copy allows one session: the login's check passes with one session open
    ' elsewhere and refuses a new one when two are.
    <Fact>
    Public Sub LaCopiaDeEvaluacionLimitaLasSesiones()
        Dim sesionPermitida As MethodInfo = GetType(FendeTec.FormaLogin).Assembly.GetType("FendeTec.rutinasComunes").GetMethod("sesionPermitida", privado)
        Dim permitidas As New List(Of Boolean)
        Try
            For i As Integer = 1 To 2
                Using db As New syverexEntities
                    db.conexionusuarios.Add(New conexionusuarios With {.idusuario = 1, .logdatetime = 0, .nombremaquina = "otra-maquina", .idproceso = i})
                    db.SaveChanges()
                End Using
                permitidas.Add(CBool(sesionPermitida.Invoke(Nothing, Nothing)))
            Next
        Finally
            Using db As New syverexEntities
                db.conexionusuarios.RemoveRange(db.conexionusuarios.Where(Function(c) c.nombremaquina = "otra-maquina"))
                db.SaveChanges()
            End Using
        End Try
        Assert.Equal(New Boolean() {True, False}, permitidas.ToArray())
    End Sub

    ' J15-J16: Consultar Ficheros, search by a word of the title; the seeded document is found
    ' with its loan status.
    <Fact>
    Public Sub LaBusquedaPorTituloEncuentraElDocumento()
        Dim filas As List(Of splistalibrosprestados_Result) = Nothing
        enHilo(Sub()
                   Using forma As New FendeTec.FormaConsultarFicheros()
                       forma.Show()
                       Dim barra As Object = miembro(forma, "BarradeBusquedaLibros1")
                       CType(miembro(barra, "txtBusqueda"), TextBox).Text = "isla"
                       CType(miembro(barra, "btnBuscar"), Button).PerformClick()
                       filas = CType(CType(miembro(forma, "dgvLibros"), DataGridView).DataSource, IEnumerable(Of splistalibrosprestados_Result)).ToList()
                   End Using
               End Sub, mensajes)
        Assert.Equal("LA ISLA DEL TESORO", filas.Single().TITU)
        Assert.Equal(4.0, filas.Single().NULI)
        Assert.Equal("P", filas.Single().Prestado)
    End Sub

    Private Function entrar(forma As FendeTec.FormaLogin, usuario As String, clave As String) As DialogResult
        CType(miembro(forma, "txtNombreUsuario"), TextBox).Text = usuario
        CType(miembro(forma, "txtClaveUsuario"), TextBox).Text = clave
        forma.GetType().GetMethod("OK_Click", privado).Invoke(forma, New Object() {Nothing, EventArgs.Empty})
        Return forma.DialogResult
    End Function

End Class
