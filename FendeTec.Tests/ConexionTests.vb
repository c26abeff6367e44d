Imports System.IO
Imports System.Reflection
Imports System.Threading

' Connection set-up, backup and table tools on MariaDB (issue 4).
Public Class ConexionTests

    ''' <summary>
    ''' Loopback address typed as the server name in every form, and the --host of the restore; the
    ''' wizard's discovered list is expected to hold "localhost", not this address.
    ''' </summary>
    Private Const servidor As String = "127.0.0.1"
    ''' <summary>
    ''' Texts collected while a form runs; each test compares the whole list, so both the count and
    ''' the order of the messages matter, and xUnit builds a fresh instance per test so it starts
    ''' empty.
    ''' </summary>
    Private ReadOnly mensajes As New List(Of String)

    ' J08/J12: the wizard offers this machine's server; option 1 checks the server typed, and a
    ' wrong name gets the program's message.
    <Fact>
    Public Sub ElAsistenteCompruebaElServidor()
        ' Filled inside the lambda and asserted only after enHilo returns.
        Dim servidores As New List(Of String)
        Dim bueno, malo As Boolean
        enHilo(Sub()
                   Using forma As New FendeTec.FormaConfigurarConexion()
                       ' GetServerList runs first so that cmbServers' Items hold the discovered
                       ' names before they are copied.
                       llamar(forma, "GetServerList")
                       servidores.AddRange(CType(miembro(forma, "cmbServers"), ComboBox).Items.Cast(Of String)())
                       ' Checked selects Windows authentication; the login fields are left empty.
                       CType(miembro(forma, "CheckBox1"), CheckBox).Checked = True
                       CType(miembro(forma, "cmbServers"), ComboBox).Text = servidor
                       ' The same form is checked twice and only the server text changes, so the
                       ' two results differ by the server name alone.
                       bueno = CBool(llamar(forma, "ChequearConexion"))
                       CType(miembro(forma, "cmbServers"), ComboBox).Text = "servidor-que-no-existe"
                       malo = CBool(llamar(forma, "ChequearConexion"))
                   End Using
               End Sub, mensajes, DialogResult.Yes)
        Assert.Contains("localhost", servidores)
        Assert.True(bueno)
        Assert.False(malo)
        ' Exactly one text: the successful check shows nothing, and the failed one shows the
        ' program's message.
        Assert.Equal(New String() {"Servidor no existe o está desconectado"}, mensajes.ToArray())
    End Sub

    ' J08: the wizard reaches the server with a login typed in place of Windows authentication; a
    ' wrong password gets the program's message.
    <Fact>
    Public Sub ElAsistenteConectaConElLoginEscrito()
        Dim bueno, malo As Boolean
        enHilo(Sub()
                   Using forma As New FendeTec.FormaConfigurarConexion()
                       ' Unchecked, the check uses txtUsuario and txtClave instead of Windows
                       ' authentication.
                       CType(miembro(forma, "CheckBox1"), CheckBox).Checked = False
                       CType(miembro(forma, "cmbServers"), ComboBox).Text = servidor
                       CType(miembro(forma, "txtUsuario"), TextBox).Text = "syverex"
                       CType(miembro(forma, "txtClave"), TextBox).Text = "syverex"
                       bueno = CBool(llamar(forma, "ChequearConexion"))
                       ' Only the password changes between the two checks.
                       CType(miembro(forma, "txtClave"), TextBox).Text = "otra"
                       malo = CBool(llamar(forma, "ChequearConexion"))
                   End Using
               End Sub, mensajes, DialogResult.Yes)
        Assert.True(bueno)
        Assert.False(malo)
        ' A wrong password gets the same text as a missing server.
        Assert.Equal(New String() {"Servidor no existe o está desconectado"}, mensajes.ToArray())
    End Sub

    ' J163-J164: Parámetros de Conexión lists the databases, the tables and a table's row count,
    ' and Probar connects.
    <Fact>
    Public Sub ParametrosDeConexionListaBasesTablasYFilas()
        Dim bases, tablas As New List(Of String)
        Dim filas As String = Nothing
        Dim aceptar As Boolean
        ' The database name is taken from the configured connection string, so the test follows
        ' whichever database the program uses.
        Dim base As String = New MySql.Data.MySqlClient.MySqlConnectionStringBuilder(New dataAccessHandler.DALPARAMETROSBD().StringDeConexionBD).Database
        enHilo(Sub()
                   Using forma As New FendeTec.FormaParametrosConexion()
                       CType(miembro(forma, "CheckBox1"), CheckBox).Checked = True
                       CType(miembro(forma, "cmbServers"), ComboBox).Text = servidor
                       ' connection is called directly; it fills cmbBD, which is read next.
                       forma.connection(servidor)
                       bases.AddRange(CType(miembro(forma, "cmbBD"), ComboBox).Items.Cast(Of String)())
                       CType(miembro(forma, "cmbBD"), ComboBox).Text = base
                       ' Button6_Click is Probar; its success text is the one message expected,
                       ' and btnOK's Enabled is read right after it.
                       llamar(forma, "Button6_Click", Nothing, EventArgs.Empty)
                       aceptar = CType(miembro(forma, "btnOK"), Button).Enabled
                       tablas.AddRange(CType(miembro(forma, "cmbTablas"), ComboBox).Items.Cast(Of String)())
                       ' Private method called by name with server, database and table; its text
                       ' is compared with an Entity Framework count below.
                       filas = CStr(llamar(forma, "nrodeRegistrosTabla", servidor, base, "libros"))
                   End Using
               End Sub, mensajes, DialogResult.Yes)
        Dim libros As Integer
        Using db As New syverexEntities
            libros = db.LIBROS.Count()
        End Using
        Assert.Contains(base, bases)
        Assert.Contains("libros", tablas)
        Assert.True(aceptar)
        Assert.Equal(New String() {"Prueba de conexión satisfactoria"}, mensajes.ToArray())
        ' With 12 books, for example, the form must return exactly "12 Filas".
        Assert.Equal(libros & " Filas", filas)
    End Sub

    ' J175-J176: Parámetros de Conexión with a typed login lists the databases and tables and
    ' Probar connects; a wrong password gets the server's refusal in the program's message box.
    <Fact>
    Public Sub ParametrosDeConexionConElLoginEscrito()
        Dim bases, tablas As New List(Of String)
        Dim aceptar As Boolean
        Dim base As String = New MySql.Data.MySqlClient.MySqlConnectionStringBuilder(New dataAccessHandler.DALPARAMETROSBD().StringDeConexionBD).Database
        enHilo(Sub()
                   Using forma As New FendeTec.FormaParametrosConexion()
                       CType(miembro(forma, "CheckBox1"), CheckBox).Checked = False
                       CType(miembro(forma, "txtUsuario"), TextBox).Text = "syverex"
                       CType(miembro(forma, "txtClave"), TextBox).Text = "syverex"
                       CType(miembro(forma, "cmbServers"), ComboBox).Text = servidor
                       ' This first connection uses the correct login and produces no message.
                       forma.connection(servidor)
                       bases.AddRange(CType(miembro(forma, "cmbBD"), ComboBox).Items.Cast(Of String)())
                       CType(miembro(forma, "cmbBD"), ComboBox).Text = base
                       llamar(forma, "Button6_Click", Nothing, EventArgs.Empty)
                       aceptar = CType(miembro(forma, "btnOK"), Button).Enabled
                       tablas.AddRange(CType(miembro(forma, "cmbTablas"), ComboBox).Items.Cast(Of String)())
                       CType(miembro(forma, "txtClave"), TextBox).Text = "otra"
                       ' A second connection after the password change adds the server's refusal
                       ' as the second message.
                       forma.connection(servidor)
                   End Using
               End Sub, mensajes, DialogResult.Yes)
        Assert.Contains(base, bases)
        Assert.Contains("libros", tablas)
        Assert.True(aceptar)
        ' Two texts in order: Probar's success, then the refusal.
        Assert.Equal(2, mensajes.Count)
        Assert.Equal("Prueba de conexión satisfactoria", mensajes(0))
        Assert.Contains("Access denied", mensajes(1))
    End Sub

    ' J162: Respaldar Base de Datos with a typed login lists the databases and the tables, Probar
    ' succeeds and OK writes the backup.
    <Fact>
    Public Sub RespaldarListaConElLoginEscrito()
        Dim bases, tablas As New List(Of String)
        Dim base As String = New MySql.Data.MySqlClient.MySqlConnectionStringBuilder(New dataAccessHandler.DALPARAMETROSBD().StringDeConexionBD).Database
        enHilo(Sub()
                   Using forma As New FendeTec.FormaRespaldarBD()
                       ' Show raises the form's Load before its handlers are called.
                       forma.Show()
                       CType(miembro(forma, "CheckBox1"), CheckBox).Checked = False
                       ' Setting Checked in code raises CheckedChanged but not Click, so the Click
                       ' handler is called by hand.
                       llamar(forma, "CheckBox1_Click", Nothing, EventArgs.Empty)
                       CType(miembro(forma, "txtUsuario"), TextBox).Text = "syverex"
                       CType(miembro(forma, "txtClave"), TextBox).Text = "syverex"
                       ' Button1_Click fills cmbBD and Button2_Click fills cmbTablas; each list is
                       ' copied right after its handler.
                       llamar(forma, "Button1_Click", Nothing, EventArgs.Empty)
                       bases.AddRange(CType(miembro(forma, "cmbBD"), ComboBox).Items.Cast(Of String)())
                       llamar(forma, "Button2_Click", Nothing, EventArgs.Empty)
                       tablas.AddRange(CType(miembro(forma, "cmbTablas"), ComboBox).Items.Cast(Of String)())
                       llamar(forma, "Button6_Click", Nothing, EventArgs.Empty)
                       llamar(forma, "btnOK_Click", Nothing, EventArgs.Empty)
                   End Using
               End Sub, mensajes, DialogResult.Yes)
        ' Same folder as in the next test; it is deleted with its contents, so later runs start
        ' without old dumps.
        Dim carpeta As String = Path.Combine("c:", "misrespaldos")
        ' For a database named "biblio", for example, this counts files matching
        ' "biblio_backup_*.bak"; exactly one is expected.
        Dim respaldos As Integer = Directory.GetFiles(carpeta, base & "_backup_*.bak").Length
        ' Deleted before the asserts, so a failing assert leaves no dump behind.
        Directory.Delete(carpeta, True)
        Assert.Contains(base, bases)
        Assert.Contains("libros", tablas)
        Assert.Equal(New String() {"Prueba de conexión satisfactoria", "Respaldo realizado con éxito"}, mensajes.ToArray())
        Assert.Equal(1, respaldos)
    End Sub

    ' J162 and J185: Herramientas › Respaldar Base de Datos writes a dump; Ayuda › Borrar Datos
    ' de Demo empties the tables it names; the dump restores them.
    <Fact>
    Public Sub ElRespaldoRestauraLoQueBorranLosDatosDeDemo()
        Dim antes, despues As Integer
        Dim vacias As Boolean
        Dim carpeta As String = Path.Combine("c:", "misrespaldos")
        ' Cleared first so that Single below sees only this run's dump.
        If Directory.Exists(carpeta) Then Directory.Delete(carpeta, True)
        Using db As New syverexEntities
            antes = db.LIBROS.Count()
        End Using
        enHilo(Sub()
                   Using forma As New FendeTec.FormaRespaldarBD()
                       forma.Show()
                       ' Windows authentication: no login is typed before OK.
                       CType(miembro(forma, "CheckBox1"), CheckBox).Checked = True
                       llamar(forma, "btnOK_Click", Nothing, EventArgs.Empty)
                   End Using
               End Sub, mensajes, DialogResult.Yes)
        ' Single throws when the folder holds no dump or more than one.
        Dim respaldo As String = Directory.GetFiles(carpeta, "*_backup_*.bak").Single()
        ' The restore sits in Finally because the demo deletion empties tables that other tests
        ' read; it runs even when deletion or the check throws.
        Try
            enHilo(Sub()
                       Using forma As New FendeTec.FormaMenuPrincipal()
                           llamar(forma, "BorraToolStripMenuItem_Click", Nothing, EventArgs.Empty)
                       End Using
                   End Sub, mensajes, DialogResult.Yes)
            Using db As New syverexEntities
                ' Or, unlike OrElse, runs all four queries; vacias is True only when all four
                ' tables are empty.
                vacias = Not (db.LIBROS.Any() Or db.SOCIOS.Any() Or db.ALUMNOS.Any() Or db.REFERENC.Any())
            End Using
        Finally
            ' UseShellExecute must be False to redirect standard input; the password goes through
            ' MYSQL_PWD, not the command line.
            Dim info As New ProcessStartInfo("mariadb", "--host=" & servidor & " --user=syverex") With {.UseShellExecute = False, .RedirectStandardInput = True}
            info.EnvironmentVariables("MYSQL_PWD") = "syverex"
            Using proceso As Process = Process.Start(info)
                Using volcado As FileStream = File.OpenRead(respaldo)
                    ' Copying to BaseStream sends the dump's raw bytes, with no text encoding
                    ' applied.
                    volcado.CopyTo(proceso.StandardInput.BaseStream)
                End Using
                ' Closing standard input ends the client's input; without it, WaitForExit could
                ' wait forever.
                proceso.StandardInput.Close()
                proceso.WaitForExit()
            End Using
            ' The folder is removed only after the dump has been replayed.
            Directory.Delete(carpeta, True)
        End Try
        Using db As New syverexEntities
            despues = db.LIBROS.Count()
        End Using
        ' Backup success first, then the deletion's confirmation question; no other text is
        ' allowed.
        Assert.Equal(New String() {"Respaldo realizado con éxito", "Desea eliminar datos de prueba"}, mensajes.ToArray())
        Assert.True(vacias)
        ' Equal LIBROS counts before the backup and after the restore show that the dump brought
        ' the deleted rows back.
        Assert.Equal(antes, despues)
    End Sub

End Class
