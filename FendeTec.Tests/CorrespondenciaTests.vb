Imports System.Reflection
Imports System.Threading
Imports Form = System.Windows.Forms.Form

' Claim letters (Reclamaciones) and the mass e-mail, from the main menu's handlers: the real forms,
' a watcher that answers each dialog as it opens, the report documents shown and the messages that
' reach this machine's SMTP server (scripts/setup.sh: a Maildir per address under /var/mail/fendetec).
' Every test adds a member of its own with an overdue loan and takes both away at the end.
Public Class CorrespondenciaTests
    Implements IDisposable

    Private Const Privado As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance
    Private Const Buzones As String = "/var/mail/fendetec/"
    Private Const Nuso As Double = 9001
    Private Const Direccion As String = "prueba.reclamacion@localhost"
    Private Const Curso As String = "2º ESO B T"
    ' The password of the account in parametros, as the SMTP server of scripts/setup.sh takes it.
    Private Const ClaveCorreo As String = "biblioteca"
    Private ReadOnly mensajes As New List(Of String)
    Private ReadOnly reportes As New List(Of String)
    Private ReadOnly acciones As New Dictionary(Of String, Action(Of Form))
    Private ReadOnly libro As LIBROS
    Private ReadOnly modelo As MODELOS

    Public Sub New()
        Using db As New syverexEntities
            libro = db.LIBROS.AsNoTracking().Single(Function(l) l.NULI = 5)
            modelo = db.MODELOS.AsNoTracking().OrderBy(Function(m) m.numo).First()
            db.SOCIOS.Add(New SOCIOS With {.NUSO = Nuso, .APEL = "RECLAMADO", .NOMB = "PEDRO", .EMAIL = Direccion, .ALTA = Today})
            db.ALUMNOS.Add(New ALUMNOS With {.NULI = libro.NULI, .NUSO = Nuso, .CURS = Curso, .FEPE = Today.AddDays(-20), .FEDE = Today.AddDays(-5)})
            db.SaveChanges()
        End Using
        acciones("FormaReporte") = Sub(f)
                                       Dim visor As Object = f.GetType().GetProperty("CrystalReportViewer1", Privado).GetValue(f)
                                       reportes.Add(visor.ReportSource.ToString())
                                       f.Close()
                                   End Sub
        acciones("FormaClaveEmail") = Sub(f)
                                          control(f, "txtClaveEmail").Text = ClaveCorreo
                                          CType(control(f, "btnAceptar"), Button).PerformClick()
                                      End Sub
        acciones("FormaCorrespondencia") = Sub(f) aceptarCarta(f, False)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Using db As New syverexEntities
            db.ALUMNOS.RemoveRange(db.ALUMNOS.Where(Function(a) a.NUSO = Nuso))
            db.SOCIOS.RemoveRange(db.SOCIOS.Where(Function(s) s.NUSO = Nuso))
            db.SaveChanges()
        End Using
        If IO.Directory.Exists(Buzones & Direccion) Then IO.Directory.Delete(Buzones & Direccion, True)
    End Sub

    ' J151: Reclamaciones › Modificar Modelos lists the templates; Aceptar opens the chosen one in
    ' the template editor, to be modified.
    <Fact>
    Public Sub ModificarModelosAbreElModeloElegido()
        Dim abierto As String = Nothing
        acciones("FormaSeleccionarModelo") = Sub(f)
                                                 Dim grid As DataGridView = control(f, "DataGridView1")
                                                 grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CDbl(r.Cells(0).Value) = modelo.numo).Cells(1)
                                                 CType(control(f, "btnAceptar"), Button).PerformClick()
                                                 f.Close()
                                             End Sub
        acciones("FormaModelodeCorrespondencia") = Sub(f)
                                                       abierto = control(f, "txtNUMO").Text & "|" & control(f, "txtPAR1").Text & "|" & CInt(CType(f, Object).tipo)
                                                       f.Close()
                                                   End Sub
        menu("ModificarModelosToolStripMenuItem_Click")
        ' tipoPantalla.modificacion = 2
        Assert.Equal(modelo.numo & "|" & modelo.PAR1 & "|2", abierto)
    End Sub

    ' J152/J153: Reclamaciones › Un Socio finds the member; Aceptar shows the letter of each of
    ' their overdue loans with the template's paragraphs, and nobody else's.
    <Fact>
    Public Sub UnSocioMuestraLaCartaDeSuPrestamoVencido()
        acciones("FormaBuscarSocios") = AddressOf elegirSocio
        menu("UnSocioToolStripMenuItem_Click")
        Assert.Empty(mensajes)
        Dim carta As String = Assert.Single(reportes)
        Assert.StartsWith("CARTA.rpt", carta)
        Assert.Contains(libro.TITU, carta)
        Assert.Contains("RECLAMADO", carta)
        Assert.Contains(modelo.PAR1.Substring(0, 30), carta)
        Assert.Equal(1, contar(carta, "RECLAMADO"))
        Assert.DoesNotContain("LA ISLA DEL TESORO", carta)
    End Sub

    ' J154: with "Enviar por correo" the letter is exported and mailed to the member, once the mail
    ' password has been asked (parametros stores none); the exported file is the attachment.
    <Fact>
    Public Sub EnviarPorCorreoEntregaLaCartaAlSocio()
        acciones("FormaBuscarSocios") = AddressOf elegirSocio
        acciones("FormaCorrespondencia") = Sub(f) aceptarCarta(f, True)
        menu("UnSocioToolStripMenuItem_Click")
        Assert.Equal(New String() {"Correo enviado con éxito"}, mensajes.ToArray())
        Assert.Empty(reportes)
        Dim correo As String = Assert.Single(recibidos(Direccion))
        Dim adjunto = Text.RegularExpressions.Regex.Match(correo, "filename=(\S+)\r?\n\r?\n([A-Za-z0-9+/=\r\n]+)")
        Assert.Equal(CInt(Nuso) & "-" & Today.Year & Today.Month & Today.Day & ".pdf", adjunto.Groups(1).Value)
        Dim carta As String = Text.Encoding.UTF8.GetString(Convert.FromBase64String(adjunto.Groups(2).Value))
        Assert.Contains(libro.TITU, carta)
        Assert.Contains(modelo.PAR1.Substring(0, 30), carta)
    End Sub

    ' J154: the server refuses a wrong mail password; the program shows the refusal, not a success,
    ' and goes on.
    <Fact>
    Public Sub EnviarPorCorreoConClaveErroneaMuestraElRechazo()
        porCorreo(Sub(f)
                      control(f, "txtClaveEmail").Text = "otra"
                      CType(control(f, "btnAceptar"), Button).PerformClick()
                  End Sub)
        Assert.Contains("Authentication", Assert.Single(mensajes))
        Assert.Empty(recibidos(Direccion))
    End Sub

    ' J154: cancelling the password prompt sends nothing and says nothing was sent.
    <Fact>
    Public Sub EnviarPorCorreoCanceladoNoDiceQueSeEnvio()
        porCorreo(Sub(f) CType(control(f, "btnSalir"), Button).PerformClick())
        Assert.Empty(mensajes)
        Assert.Empty(recibidos(Direccion))
    End Sub

    Private Sub porCorreo(clave As Action(Of Form))
        acciones("FormaBuscarSocios") = AddressOf elegirSocio
        acciones("FormaCorrespondencia") = Sub(f) aceptarCarta(f, True)
        acciones("FormaClaveEmail") = clave
        menu("UnSocioToolStripMenuItem_Click")
    End Sub

    ' A member whose loan is not yet due gets no letter: the form says there is nothing to report,
    ' and no mail goes out.
    <Fact>
    Public Sub SocioSinPrestamoVencidoNoRecibeCarta()
        Using db As New syverexEntities
            db.ALUMNOS.Single(Function(a) a.NUSO = Nuso).FEDE = Today.AddDays(3)
            db.SaveChanges()
        End Using
        acciones("FormaBuscarSocios") = AddressOf elegirSocio
        acciones("FormaCorrespondencia") = Sub(f) aceptarCarta(f, True)
        menu("UnSocioToolStripMenuItem_Click")
        Assert.Equal(New String() {"No existen datos para generar reporte"}, mensajes.ToArray())
        Assert.Empty(reportes)
        Assert.Empty(recibidos(Direccion))
    End Sub

    ' J156: Reclamaciones › Todos los Socios shows the letters of every member with an overdue loan.
    <Fact>
    Public Sub TodosLosSociosMuestraLasCartasDeTodos()
        menu("TodosLosSociosToolStripMenuItem_Click")
        Dim carta As String = Assert.Single(reportes)
        Assert.StartsWith("CARTA.rpt", carta)
        Assert.Contains(libro.TITU, carta)
        Assert.Contains("LA ISLA DEL TESORO", carta)
    End Sub

    ' J156 with no template chosen (none in the list): Aceptar says what failed instead of nothing.
    <Fact>
    Public Sub SinModeloElegidoSeMuestraElError()
        acciones("FormaCorrespondencia") = Sub(f)
                                               CType(control(f, "DataGridView1"), DataGridView).CurrentCell = Nothing
                                               aceptarCarta(f, False)
                                           End Sub
        menu("TodosLosSociosToolStripMenuItem_Click")
        Assert.StartsWith("Error:", Assert.Single(mensajes))
        Assert.Empty(reportes)
    End Sub

    ' J156 by e-mail: each member with an overdue loan is mailed the letter, and the run ends with one
    ' message; a member with nothing overdue (luis, in the seed) is passed over without a message.
    <Fact>
    Public Sub TodosLosSociosPorCorreoAvisaUnaVezAlTerminar()
        acciones("FormaCorrespondencia") = Sub(f) aceptarCarta(f, True)
        Dim ana As String = Buzones & "ana@localhost/new"
        Dim antes As String() = If(IO.Directory.Exists(ana), IO.Directory.GetFiles(ana), New String() {})
        Try
            menu("TodosLosSociosToolStripMenuItem_Click")
            Assert.Equal(New String() {"Correos enviados con éxito"}, mensajes.ToArray())
            Assert.Single(recibidos(Direccion))
            Assert.Empty(recibidos("luis@localhost"))
        Finally
            If IO.Directory.Exists(ana) Then
                For Each a In IO.Directory.GetFiles(ana).Except(antes)
                    IO.File.Delete(a)
                Next
            End If
        End Try
    End Sub

    ' J157: Reclamaciones › Un Curso: the course picked (course, group, shift) gives the course
    ' letter with that course's overdue loans only.
    <Fact>
    Public Sub UnCursoMuestraLasCartasDelCursoElegido()
        acciones("FormaSeleccionCurso") = Sub(f)
                                              Dim selector As Object = control(f, "CtrlSeleccionCurso1")
                                              Dim lista As ListView = selector.GetType().GetProperty("ListView1", Privado).GetValue(selector)
                                              lista.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "2º ESO").Selected = True
                                              CType(selector.GetType().GetProperty("RadioButton2", Privado).GetValue(selector), RadioButton).PerformClick()
                                              CType(selector.GetType().GetProperty("RadioButton10", Privado).GetValue(selector), RadioButton).PerformClick()
                                              CType(control(f, "btnAceptar"), Button).PerformClick()
                                              f.Close()
                                          End Sub
        menu("UnCursoToolStripMenuItem_Click")
        Dim carta As String = Assert.Single(reportes)
        Assert.StartsWith("CARTACUR.rpt", carta)
        Assert.Contains(Curso, carta)
        Assert.Contains(libro.TITU, carta)
        Assert.DoesNotContain("LA ISLA DEL TESORO", carta)
    End Sub

    ' J158: Reclamaciones › Todos los Cursos shows the course letter of every overdue loan; e-mail
    ' is not offered there.
    <Fact>
    Public Sub TodosLosCursosMuestraLasCartasDeTodos()
        Dim correoActivo As Boolean = True
        acciones("FormaCorrespondencia") = Sub(f)
                                               correoActivo = CType(control(f, "CheckBox1"), CheckBox).Enabled
                                               aceptarCarta(f, False)
                                           End Sub
        menu("TodosLosCursosToolStripMenuItem_Click")
        Assert.False(correoActivo)
        Dim carta As String = Assert.Single(reportes)
        Assert.StartsWith("CARTACUR.rpt", carta)
        Assert.Contains(Curso, carta)
        Assert.Contains("LA ISLA DEL TESORO", carta)
    End Sub

    ' J173: Herramientas › Email a todos los Socios, behind the parameters password, sends the typed
    ' message once to every member with an e-mail address.
    <Fact>
    Public Sub EmailATodosLlegaUnaVezACadaSocioConCorreo()
        Dim asunto As String = "Aviso de prueba " & Guid.NewGuid().ToString("N")
        Dim direcciones As List(Of String)
        Using db As New syverexEntities
            direcciones = db.SOCIOS.Where(Function(s) s.EMAIL.Length > 0).Select(Function(s) s.EMAIL).ToList()
        End Using
        acciones("FormaClaveParametros") = Sub(f)
                                               Using db As New syverexEntities
                                                   control(f, "txtClave").Text = db.parametros.Single().clave
                                               End Using
                                               CType(control(f, "btnAceptar"), Button).PerformClick()
                                           End Sub
        acciones("FormaEmailMasivo") = Sub(f)
                                           control(f, "txtAsunto").Text = asunto
                                           control(f, "txtMensaje").Text = "La biblioteca cierra el viernes."
                                           CType(control(f, "btnEnviar"), Button).PerformClick()
                                           f.Close()
                                       End Sub
        Try
            menu("EmailATodosLosSociosToolStripMenuItem_Click")
            Assert.Equal(New String() {"Correos enviados con éxito"}, mensajes.ToArray())
            Assert.Contains(Direccion, direcciones)
            For Each d In direcciones
                Dim llegados = recibidos(d).Where(Function(c) c.Contains("Subject: " & asunto)).ToList()
                Assert.Single(llegados)
                Assert.Contains("La biblioteca cierra el viernes.", llegados(0))
            Next
        Finally
            For Each d In direcciones.Where(Function(x) IO.Directory.Exists(Buzones & x & "/new"))
                For Each a In IO.Directory.GetFiles(Buzones & d & "/new").Where(Function(x) IO.File.ReadAllText(x).Contains(asunto))
                    IO.File.Delete(a)
                Next
            Next
        End Try
    End Sub

    ' FormaBuscarSocios (mode 5, as Un Socio opens it): search the test's member and choose them.
    Private Sub elegirSocio(f As Form)
        control(f, "txtSocio").Text = CStr(Nuso)
        CType(control(f, "btnBuscar"), Button).PerformClick()
        f.GetType().GetMethod("seleccionarSocio", Privado).Invoke(f, Nothing)
    End Sub

    ' FormaCorrespondencia: the first template and today's date, as it opens; Aceptar, then Salir.
    Private Sub aceptarCarta(f As Form, porCorreo As Boolean)
        If porCorreo Then CType(control(f, "CheckBox1"), CheckBox).Checked = True
        CType(control(f, "Button2"), Button).PerformClick()
        f.Close()
    End Sub

    Private Function recibidos(direccion As String) As String()
        Dim carpeta As String = Buzones & direccion & "/new"
        If Not IO.Directory.Exists(carpeta) Then Return New String() {}
        Return IO.Directory.GetFiles(carpeta).Select(Function(a) IO.File.ReadAllText(a)).ToArray()
    End Function

    Private Shared Function contar(texto As String, buscado As String) As Integer
        Return (texto.Length - texto.Replace(buscado, "").Length) \ buscado.Length
    End Function

    Private Shared Function control(f As Form, nombre As String) As Control
        Return f.GetType().GetProperty(nombre, Privado).GetValue(f)
    End Function

    ' Runs a handler of the main menu on an STA thread; a watcher answers every modal form that
    ' opens: message boxes are accepted (their texts kept), the others get their action (or are
    ' cancelled when they have none).
    Private Sub menu(manejador As String)
        Dim fallo As Exception = Nothing
        Dim hilo As New Thread(
            Sub()
                Dim atendidos As New HashSet(Of Form)
                Dim vigia As New System.Windows.Forms.Timer With {.Interval = 100}
                AddHandler vigia.Tick,
                    Sub()
                        atendidos.RemoveWhere(Function(f) Not f.Visible)
                        For Each f In Application.OpenForms.Cast(Of Form)().ToArray()
                            If f.Visible AndAlso f.Modal AndAlso atendidos.Add(f) Then atender(f, Sub(ex) fallo = If(fallo, ex))
                        Next
                    End Sub
                vigia.Start()
                Try
                    Using principal As New FendeTec.FormaMenuPrincipal
                        principal.GetType().GetMethod(manejador, Privado).Invoke(principal, New Object() {Nothing, EventArgs.Empty})
                    End Using
                Catch ex As Exception
                    fallo = If(fallo, ex)
                End Try
                vigia.Stop()
            End Sub)
        hilo.SetApartmentState(ApartmentState.STA)
        hilo.Start()
        Assert.True(hilo.Join(120000), "el trabajo no terminó")
        If fallo IsNot Nothing Then Throw New Exception(fallo.ToString(), fallo)
    End Sub

    Private Sub atender(f As Form, alFallar As Action(Of Exception))
        Dim nombre As String = f.GetType().Name
        If nombre = "MessageBoxForm" Then
            mensajes.Add(CStr(f.GetType().GetField("msgbox_text", Privado).GetValue(f)))
            f.DialogResult = DialogResult.OK
        ElseIf acciones.ContainsKey(nombre) Then
            ' Posted, so that a dialog the action opens is answered by this watcher too.
            f.BeginInvoke(New MethodInvoker(Sub()
                                                Try
                                                    acciones(nombre)(f)
                                                Catch ex As Exception
                                                    alFallar(ex)
                                                    f.DialogResult = DialogResult.Cancel
                                                End Try
                                            End Sub))
        Else
            alFallar(New Exception("ventana inesperada: " & nombre))
            f.DialogResult = DialogResult.Cancel
        End If
    End Sub

End Class
