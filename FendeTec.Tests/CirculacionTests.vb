Imports System.Reflection
Imports System.Threading
Imports Form = System.Windows.Forms.Form

' Lending, reserving, returning, renewing, the quick process and the password gate, driven the way
' the program drives them: the real forms, their handlers, and a watcher that answers each dialog
' as it opens. Every test works on one free document and two seeded members and puts back what it
' changes.
Public Class CirculacionTests
    Implements IDisposable

    ''' <summary>
    ''' Static and Public are included so the one constant reaches the forms' private handlers and
    ''' also the module's properties and fields.
    ''' </summary>
    Private Const Privado As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.Static
    ' What ctrlSeleccionCurso builds for 2º ESO, group B, day shift (elegirCurso).
    Private Const Curso As String = "2º ESO B D"
    ' The database keeps whole seconds.
    Private ReadOnly inicio As Date = Now.AddSeconds(-1)
    ''' <summary>
    ''' Holds the texts of message boxes in the order they were shown, filled by atender.
    ''' </summary>
    Private ReadOnly mensajes As New List(Of String)
    ''' <summary>
    ''' Holds the type names of the modal forms answered or cancelled, in the order they opened.
    ''' Message boxes are not included.
    ''' </summary>
    Private ReadOnly vistos As New List(Of String)
    ''' <summary>
    ''' Maps a form type name to what to do when a modal form of that type opens. Each test fills it
    ''' before starting its job.
    ''' </summary>
    Private ReadOnly acciones As New Dictionary(Of String, Action(Of Form))
    ''' <summary>
    ''' Holds the parameters row as it was before the constructor changed it. Dispose restores from
    ''' it, and tests read the real clave and currency code from it.
    ''' </summary>
    Private ReadOnly param As parametros
    Private ReadOnly bajaSocio As Date?
    Private ReadOnly libro As Double
    Private ReadOnly socio As SOCIOS
    Private ReadOnly socio2 As SOCIOS

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test picks its document and members
    ''' afresh and gets its own lists.
    ''' </summary>
    Public Sub New()
        Using db As New syverexEntities
            param = db.parametros.AsNoTracking().Single()
            ' Lent NULIs (ALUMNOS) and reserved ones (RESERVAS) are loaded into memory, so the
            ' Except below runs in memory.
            Dim ocupados = db.ALUMNOS.Select(Function(a) a.NULI).ToList().Concat(db.RESERVAS.Select(Function(r) r.NULI).ToList())
            ' Picks the lowest positive NULI that is not DESI and is neither lent nor reserved.
            ' For example, documents 1 to 5 with 1 lent and 2 reserved give 3. Min throws when no
            ' such document exists.
            libro = db.LIBROS.Where(Function(l) l.NULI > 0 AndAlso Not l.DESI).Select(Function(l) l.NULI).ToList().
                Except(ocupados).Min()
            ' Takes the two members with the lowest positive NUSO. Fewer than two makes socios(1)
            ' throw.
            Dim socios = db.SOCIOS.AsNoTracking().Where(Function(s) s.NUSO > 0).OrderBy(Function(s) s.NUSO).Take(2).ToList()
            socio = socios(0)
            socio2 = socios(1)
            bajaSocio = socio.BAJA
        End Using
        ' Known starting values for the rules these tests rest on.
        cambiarParametros(Sub(p)
                              p.claveprestamo = "N"
                              p.claverenovacion = "N"
                              p.nrodiassocio = 15
                              p.ejemplaressocio = 3
                              p.multa = 2
                          End Sub)
        ' A BAJA a year ahead keeps socio from being told to renew the fee. The warning test moves
        ' it into the past itself.
        cambiarBaja(Today.AddYears(1))
    End Sub

    ''' <summary>
    ''' xUnit calls this after each test. It removes the document's loans and reservations and this
    ''' run's archive rows, then puts back the parameters and socio's BAJA.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Using db As New syverexEntities
            db.ALUMNOS.RemoveRange(db.ALUMNOS.Where(Function(a) a.NULI = libro))
            db.RESERVAS.RemoveRange(db.RESERVAS.Where(Function(r) r.NULI = libro))
            ' Only archive rows dated from inicio on are deleted, so the document's older history
            ' stays. ExecuteSqlCommand runs at once, apart from SaveChanges.
            db.Database.ExecuteSqlCommand("DELETE FROM ARCHPRES WHERE NULI = @p0 AND FEDE >= @p1", libro, inicio)
            db.SaveChanges()
        End Using
        cambiarParametros(Sub(p)
                              p.claveprestamo = param.claveprestamo
                              p.claverenovacion = param.claverenovacion
                              p.nrodiassocio = param.nrodiassocio
                              p.ejemplaressocio = param.ejemplaressocio
                              p.multa = param.multa
                          End Sub)
        cambiarBaja(bajaSocio)
    End Sub

    ' J19: from the record card, Prestar picks a member and lends, dated today, for the course
    ' picked in the dialog; Comprobar then names the member; a second member's Reservar on the lent
    ' document records a reservation, with its course, that Listados › Reservas reads.
    <Fact>
    Public Sub FichaPrestaYLuegoReservaParaOtroSocio()
        Dim nomb As String = Nothing
        ' The FormaBuscarSocios action reads buscado when it runs. Changing it before the second
        ' Prestar makes that search pick socio2.
        Dim buscado As Double = socio.NUSO
        acciones("FormaBuscarSocios") = Sub(f)
                                            llamar(f, "cargarDatos", buscado.ToString())
                                            llamar(f, "seleccionarSocio")
                                        End Sub
        acciones("FormaPrestamoSocio") = Sub(f)
                                             elegirCurso(f)
                                             llamar(f, "btnPrestar_Click", f, EventArgs.Empty)
                                         End Sub
        acciones("FormaReservarLibro") = Sub(f)
                                             elegirCurso(f)
                                             llamar(f, "btnReservar_Click", f, EventArgs.Empty)
                                         End Sub
        acciones("FormaComprobar") = Sub(f)
                                         nomb = control(f, "txtNomb").Text
                                         llamar(f, "btnSalir_Click", f, EventArgs.Empty)
                                     End Sub
        conDialogos(Sub()
                        ' The ficha is shown without being modal, so the watcher leaves it alone
                        ' and answers only the dialogs its handlers open.
                        Using ficha As New FendeTec.FormaConsultarFichas With {.Nuli = libro}
                            ficha.Show()
                            llamar(ficha, "btnPrestar_Click", ficha, EventArgs.Empty)
                            llamar(ficha, "btnComprobar_Click", ficha, EventArgs.Empty)
                            buscado = socio2.NUSO
                            ' The document is now lent, so this Prestar is expected to end in a
                            ' reservation for socio2, not in a second loan.
                            llamar(ficha, "btnPrestar_Click", ficha, EventArgs.Empty)
                        End Using
                    End Sub)

        Dim prestamo = prestamoDe(libro)
        Assert.Equal(socio.NUSO, prestamo.NUSO)
        Assert.Equal(Today, prestamo.FEPE.Value)
        ' The 15 comes from nrodiassocio, which the constructor set.
        Assert.Equal(Today.AddDays(15), prestamo.FEDE.Value)
        Assert.Equal(Curso, prestamo.CURS)
        Assert.Equal(socio.NOMB & ", " & socio.APEL, nomb)
        Assert.Contains(New Servicios.dataAccessHandler.DALVReservas().listar(),
                        Function(r) r.NULI = libro AndAlso r.NUSO = socio2.NUSO)
        Using db As New syverexEntities
            Assert.Equal(Curso, db.RESERVAS.Single(Function(r) r.NULI = libro).CURS)
        End Using
    End Sub

    ' J21: FormaBuscarSocios in mode 6 opens the loan screen for the chosen member.
    <Fact>
    Public Sub BuscarSociosModo6AbreElPrestamo()
        acciones("FormaPrestamoSocio") = Sub(f) llamar(f, "btnPrestar_Click", f, EventArgs.Empty)
        conDialogos(Sub()
                        ' Mode 6 together with NULI makes choosing the member open
                        ' FormaPrestamoSocio for this document.
                        Using buscar As New FendeTec.FormaBuscarSocios With {.tipodePantalla = 6, .NULI = libro}
                            buscar.Show()
                            llamar(buscar, "cargarDatos", socio.NUSO.ToString())
                            llamar(buscar, "seleccionarSocio")
                        End Using
                    End Sub)
        Assert.Equal(socio.NUSO, prestamoDe(libro).NUSO)
    End Sub

    ' J29: Gestión › Devolver Préstamos shows the fine of a late loan, archives the loan and offers
    ' the document to the member who reserved it, who gets it through FormaAsignacionReserva.
    <Fact>
    Public Sub DevolverMuestraLaMultaArchivaYOfreceLaReserva()
        ' The document is lent 20 days ago and was due 3 days ago. The expected fine of 6 fits 3
        ' late days at the multa of 2 set in the constructor.
        prestar(socio.NUSO, Today.AddDays(-20), Today.AddDays(-3))
        Using db As New syverexEntities
            db.RESERVAS.Add(New RESERVAS With {.NULI = libro, .NUSO = socio2.NUSO, .FEDE = Now})
            db.SaveChanges()
        End Using
        Dim multa As String = Nothing
        acciones("FormaDevolverPrestamo") = Sub(f)
                                                Assert.Equal("Devolver Documento", f.Text)
                                                control(f, "txtNuli").Text = libro.ToString()
                                                llamar(f, "btnBuscar_Click", f, EventArgs.Empty)
                                                multa = control(f, "txtMulta").Text
                                                llamar(f, "btnDevolver_Click", f, EventArgs.Empty)
                                                llamar(f, "btnSalir_Click", f, EventArgs.Empty)
                                            End Sub
        ' After the return, the reservation is offered through FormaAsignacionReserva.
        ' asignarReserva picks socio2, and FormaPrestamoSocio then lends to them.
        acciones("FormaAsignacionReserva") = AddressOf asignarReserva
        acciones("FormaPrestamoSocio") = Sub(f) llamar(f, "btnPrestar_Click", f, EventArgs.Empty)
        menu("DevolverPréstamosToolStripMenuItem_Click")

        Assert.Equal("6 " & param.codmonedamulta, multa)
        Using db As New syverexEntities
            ' FEDE >= inicio keeps only the archive row this test made.
            Dim archivo = db.ARCHPRES.Single(Function(a) a.NULI = libro AndAlso a.FEDE >= inicio)
            Assert.Equal(socio.NUSO, archivo.NUSO)
            Assert.Equal(Today.AddDays(-20), archivo.FEPE)
            ' The reservation is used up by the new loan.
            Assert.False(db.RESERVAS.Any(Function(r) r.NULI = libro))
        End Using
        Assert.Equal(socio2.NUSO, prestamoDe(libro).NUSO)
        Assert.Equal(New String() {"Documento devuelto"}, mensajes.ToArray())
    End Sub

    ' A loan dialog left with Salir lends nothing, so the reservation it came from stays.
    <Fact>
    Public Sub SalirDelPrestamoConservaLaReserva()
        Using db As New syverexEntities
            db.RESERVAS.Add(New RESERVAS With {.NULI = libro, .NUSO = socio2.NUSO, .FEDE = Now})
            db.SaveChanges()
        End Using
        acciones("FormaAsignacionReserva") = AddressOf asignarReserva
        ' Leaving with Salir here is what must keep the reservation.
        acciones("FormaPrestamoSocio") = Sub(f) llamar(f, "btnSalir_Click", f, EventArgs.Empty)
        conDialogos(Sub()
                        ' ShowDialog makes the form modal, so the watcher answers it like any
                        ' dialog the program opens.
                        Using forma As New FendeTec.FormaAsignacionReserva With {.NULI = libro}
                            forma.ShowDialog()
                        End Using
                    End Sub)
        Assert.Contains("FormaPrestamoSocio", vistos)
        Assert.Null(prestamoDe(libro))
        Using db As New syverexEntities
            Assert.True(db.RESERVAS.Any(Function(r) r.NULI = libro AndAlso r.NUSO = socio2.NUSO))
        End Using
    End Sub

    ' J30: Gestión › Renovar Préstamos gives the loan the parameters' loan days again from today.
    <Fact>
    Public Sub RenovarMueveLaFechaDeDevolucion()
        ' The loan is still due tomorrow. Renewing must count the new days from today, not from
        ' the old due date.
        prestar(socio.NUSO, Today.AddDays(-10), Today.AddDays(1))
        ' The loan days are changed after lending, so the expected 7 can only come from the
        ' renewal.
        cambiarParametros(Sub(p) p.nrodiassocio = 7)
        acciones("FormaDevolverPrestamo") = Sub(f)
                                                control(f, "txtNuli").Text = libro.ToString()
                                                llamar(f, "btnBuscar_Click", f, EventArgs.Empty)
                                                llamar(f, "btnRenovar_Click", f, EventArgs.Empty)
                                                llamar(f, "btnSalir_Click", f, EventArgs.Empty)
                                            End Sub
        menu("RenovarPréstamosToolStripMenuItem_Click")

        Assert.Equal(Today.AddDays(7), prestamoDe(libro).FEDE.Value)
        Assert.Equal(New String() {"Préstamo renovado hasta el " & Today.AddDays(7).ToShortDateString()}, mensajes.ToArray())
    End Sub

    ' J31: Gestión › Proceso Rápido lends a free document to the chosen member, for the course
    ' picked, and returns it when it is typed again; twice on the same day.
    <Fact>
    Public Sub ProcesoRapidoPrestaYDevuelve()
        Dim lineas As String() = Nothing
        acciones("FormaRapido") = Sub(f)
                                      control(f, "txtNuso").Text = socio.NUSO.ToString()
                                      ' Enter on txtNuso chooses the member. The course is picked
                                      ' after that, before any document is typed.
                                      llamar(f, "txtNuso_KeyDown", f, New KeyEventArgs(Keys.Enter))
                                      elegirCurso(f)
                                      ' Typing the same document four times alternates lend,
                                      ' return, lend, return. The document ends up returned with
                                      ' two archive rows, lineas(0) is the first loan and
                                      ' lineas(3) the last return.
                                      For i = 1 To 4
                                          control(f, "txtNuli").Text = libro.ToString()
                                          llamar(f, "txtNuli_KeyDown", f, New KeyEventArgs(Keys.Enter))
                                      Next
                                      lineas = CType(control(f, "lstOperaciones"), ListBox).Items.Cast(Of String)().ToArray()
                                      llamar(f, "btnSalir_Click", f, EventArgs.Empty)
                                  End Sub
        menu("ProcesoRápidoToolStripMenuItem_Click")

        Assert.Equal(4, lineas.Length)
        Assert.StartsWith("Prestado " & libro & " ", lineas(0))
        Assert.EndsWith("Devolver el " & Today.AddDays(15).ToShortDateString(), lineas(0))
        Assert.StartsWith("Devuelto " & libro & " ", lineas(3))
        Assert.Null(prestamoDe(libro))
        Using db As New syverexEntities
            ' Both archived loans must carry the course picked in the form.
            Assert.Equal({Curso, Curso}, db.ARCHPRES.AsNoTracking().Where(Function(a) a.NULI = libro AndAlso a.NUSO = socio.NUSO AndAlso a.FEDE >= inicio).Select(Function(a) a.CURS).ToArray())
        End Using
    End Sub

    ' J31: returning a reserved document in Proceso Rápido offers it to the member who reserved it,
    ' as Devolver Préstamos does.
    <Fact>
    Public Sub ProcesoRapidoOfreceLaReservaAlDevolver()
        prestar(socio.NUSO, Today.AddDays(-5), Today.AddDays(10))
        Using db As New syverexEntities
            db.RESERVAS.Add(New RESERVAS With {.NULI = libro, .NUSO = socio2.NUSO, .FEDE = Now})
            db.SaveChanges()
        End Using
        ' No member is typed here. The return is found from the document alone.
        acciones("FormaRapido") = Sub(f)
                                      control(f, "txtNuli").Text = libro.ToString()
                                      llamar(f, "txtNuli_KeyDown", f, New KeyEventArgs(Keys.Enter))
                                      llamar(f, "btnSalir_Click", f, EventArgs.Empty)
                                  End Sub
        acciones("FormaAsignacionReserva") = AddressOf asignarReserva
        acciones("FormaPrestamoSocio") = Sub(f) llamar(f, "btnPrestar_Click", f, EventArgs.Empty)
        menu("ProcesoRápidoToolStripMenuItem_Click")

        Assert.Equal(socio2.NUSO, prestamoDe(libro).NUSO)
    End Sub

    ' The gate of J29/J30 (and J165, J166, J173): a wrong password refuses the job, the right one
    ' lets it open.
    <Fact>
    Public Sub LaClaveIncorrectaNoDejaPasarYLaCorrectaSi()
        ' claverenovacion set to S turns on the password gate in front of Devolver Préstamos.
        cambiarParametros(Sub(p) p.claverenovacion = "S")
        Dim clave As String = "no es la clave"
        ' clave is read when the action runs, so the change further down applies to the second
        ' menu run.
        acciones("FormaClaveParametros") = Sub(f)
                                               control(f, "txtClave").Text = clave
                                               llamar(f, "btnAceptar_Click", f, EventArgs.Empty)
                                               ' If a wrong password leaves the gate open, Salir
                                               ' closes it so the job can end.
                                               If f.Visible Then llamar(f, "btnSalir_Click", f, EventArgs.Empty)
                                           End Sub
        acciones("FormaDevolverPrestamo") = Sub(f) llamar(f, "btnSalir_Click", f, EventArgs.Empty)
        menu("DevolverPréstamosToolStripMenuItem_Click")
        ' In the first run only the gate opened, and FormaDevolverPrestamo never did.
        Assert.Equal(New String() {"FormaClaveParametros"}, vistos.ToArray())
        Assert.Equal(New String() {"Clave incorrecta"}, mensajes.ToArray())

        clave = param.clave
        menu("DevolverPréstamosToolStripMenuItem_Click")
        ' vistos keeps growing across both runs of the same test, so the first run's entry is
        ' still there.
        Assert.Equal(New String() {"FormaClaveParametros", "FormaClaveParametros", "FormaDevolverPrestamo"}, vistos.ToArray())
        ' The right password adds no new message box.
        Assert.Single(mensajes)
    End Sub

    ' A document on loan can't be lent again, even from a caller that does not check it first
    ' (FormaBuscarSocios mode 6, FormaAsignacionReserva).
    <Fact>
    Public Sub UnDocumentoPrestadoNoSePrestaOtraVez()
        prestar(socio.NUSO, Today, Today.AddDays(15))
        acciones("FormaPrestamoSocio") = Sub(f)
                                             llamar(f, "btnPrestar_Click", f, EventArgs.Empty)
                                             ' When the loan is refused the dialog may stay open,
                                             ' and Salir then ends its ShowDialog.
                                             If f.Visible Then llamar(f, "btnSalir_Click", f, EventArgs.Empty)
                                         End Sub
        conDialogos(Sub()
                        ' The form is opened directly for socio2, skipping any check a caller
                        ' would make first.
                        Using forma As New FendeTec.FormaPrestamoSocio With {.NULI = libro, .NUSO = socio2.NUSO}
                            forma.ShowDialog()
                        End Using
                    End Sub)
        ' The leading space is part of the message the program shows.
        Assert.Equal(New String() {" Está prestado a " & socio.NOMB & ", " & socio.APEL}, mensajes.ToArray())
        Using db As New syverexEntities
            Assert.Equal(socio.NUSO, db.ALUMNOS.Single(Function(a) a.NULI = libro).NUSO)
        End Using
    End Sub

    ' The warnings of FormaCondicionSocio before a loan from the record card: over the loan limit
    ' and with the fee to renew; No stops the loan.
    <Fact>
    Public Sub LosAvisosDelSocioSeMuestranYNoDetieneElPrestamo()
        ' With ejemplaressocio at 0 any count is over the limit, and a BAJA of yesterday brings
        ' the fee notice.
        cambiarParametros(Sub(p) p.ejemplaressocio = 0)
        cambiarBaja(Today.AddDays(-1))
        Dim aviso As String = Nothing
        Dim nrop As Integer
        ' The member's open loans are counted before the job, because the warning text quotes that
        ' number.
        Using db As New syverexEntities
            nrop = db.ALUMNOS.Count(Function(a) a.NUSO = socio.NUSO)
        End Using
        acciones("FormaBuscarSocios") = Sub(f)
                                            llamar(f, "cargarDatos", socio.NUSO.ToString())
                                            llamar(f, "seleccionarSocio")
                                        End Sub
        acciones("FormaCondicionSocio") = Sub(f)
                                              aviso = control(f, "lblMensaje").Text
                                              ' btnDevolver here is the No answer, so no
                                              ' FormaPrestamoSocio must follow.
                                              llamar(f, "btnDevolver_Click", f, EventArgs.Empty)
                                          End Sub
        conDialogos(Sub()
                        Using ficha As New FendeTec.FormaConsultarFichas With {.Nuli = libro}
                            ficha.Show()
                            llamar(ficha, "btnPrestar_Click", ficha, EventArgs.Empty)
                        End Using
                    End Sub)
        Assert.Equal(socio.NOMB & ", " & socio.APEL & " tiene " & nrop & " ejemplares prestados," & vbNewLine &
                     "debe renovar la cuota  ¿se le presta?", aviso)
        Assert.DoesNotContain("FormaPrestamoSocio", vistos)
        Assert.Null(prestamoDe(libro))
    End Sub

    ' The copy stays an evaluation copy: 100 documents, 5 members, 1 session.
    <Fact>
    Public Sub LaCopiaDeEvaluacionTieneSusLimites()
        ' The licence limits are module members, so they are static and are read with a Nothing
        ' target.
        Dim modulo As Type = GetType(FendeTec.FormaRapido).Assembly.GetType("FendeTec.rutinasComunes")
        Dim valor = Function(nombre As String) CInt(modulo.GetProperty(nombre, Privado).GetValue(Nothing))
        Assert.Equal(0, valor("tipoDeLicencia"))
        Assert.Equal(100, valor("nroLibrosPermitidos"))
        Assert.Equal(5, valor("nroSociosPermitidos"))
        Assert.Equal(1, valor("nroUsuariosPermitidos"))
    End Sub

    ' --- helpers ---

    ' Picks 2º ESO and group B in the form's ctrlSeleccionCurso, as a user does.
    Private Sub elegirCurso(f As Form)
        Dim selector As Control = control(f, "CtrlSeleccionCurso1")
        ' First throws if the list has no 2º ESO item, which would fail the test through
        ' conDialogos.
        CType(control(selector, "ListView1"), ListView).Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "2º ESO").Selected = True
        ' PerformClick raises Click as a user's click would, so the control's own handlers run.
        CType(control(selector, "RadioButton2"), RadioButton).PerformClick()
    End Sub

    ' Picks the first member in FormaAsignacionReserva's grid and lends to them.
    Private Sub asignarReserva(f As Form)
        ' Column 0, row 0 means the first member listed in the grid.
        llamar(f, "DataGridView1_CellContentClick", f, New DataGridViewCellEventArgs(0, 0))
        llamar(f, "Button1_Click", f, EventArgs.Empty)
        ' If the lend leaves the form open, Salir closes it so its ShowDialog returns.
        If f.Visible Then llamar(f, "btnSalir_Click", f, EventArgs.Empty)
    End Sub

    Private Sub menu(manejador As String)
        conDialogos(Sub()
                        ' The main menu is never shown. Its handler is called directly, so only
                        ' the dialogs it opens are seen.
                        Using principal As New FendeTec.FormaMenuPrincipal
                            llamar(principal, manejador, principal, EventArgs.Empty)
                        End Using
                    End Sub)
    End Sub

    ''' <summary>
    ''' The loan row is written straight into the table with an empty course, without going through
    ''' any form.
    ''' </summary>
    Private Sub prestar(nuso As Double, fepe As Date, fede As Date)
        Using db As New syverexEntities
            db.ALUMNOS.Add(New ALUMNOS With {.NULI = libro, .NUSO = nuso, .CURS = "", .FEPE = fepe, .FEDE = fede})
            db.SaveChanges()
        End Using
    End Sub

    ''' <summary>
    ''' Returns Nothing when the document is not lent. Two loan rows for one document would throw.
    ''' </summary>
    Private Function prestamoDe(nuli As Double) As ALUMNOS
        Using db As New syverexEntities
            Return db.ALUMNOS.AsNoTracking().SingleOrDefault(Function(a) a.NULI = nuli)
        End Using
    End Function

    ''' <summary>
    ''' The parameters table must hold exactly one row, or Single throws. The change is saved at
    ''' once, so it applies to the forms the test opens next.
    ''' </summary>
    Private Sub cambiarParametros(cambio As Action(Of parametros))
        Using db As New syverexEntities
            cambio(db.parametros.Single())
            db.SaveChanges()
        End Using
    End Sub

    Private Sub cambiarBaja(baja As Date?)
        Using db As New syverexEntities
            db.SOCIOS.Single(Function(s) s.NUSO = socio.NUSO).BAJA = baja
            db.SaveChanges()
        End Using
    End Sub

    ' Runs the job on an STA thread with a timer that answers each modal dialog as it opens:
    ' message boxes are recorded and accepted, known forms get their action, others are cancelled.
    Private Sub conDialogos(trabajo As Action)
        ' Only the first error is kept. If(fallo, ex) leaves an earlier one in place.
        Dim fallo As Exception = Nothing
        Dim hilo As New Thread(
            Sub()
                ' Holds the forms already answered, so each open dialog is handled once and not
                ' again on every tick.
                Dim atendidos As New HashSet(Of Form)
                Dim vigia As New System.Windows.Forms.Timer With {.Interval = 100}
                AddHandler vigia.Tick,
                    Sub()
                        ' Forms are dropped once hidden, which keeps the set small across a long
                        ' job.
                        atendidos.RemoveWhere(Function(f) Not f.Visible)
                        For Each f In Application.OpenForms.Cast(Of Form)().ToArray()
                            ' Only modal forms from this thread are handled. Ticks come only while
                            ' a message loop runs, which is while trabajo waits in a ShowDialog or
                            ' message box.
                            If f.Visible AndAlso f.Modal AndAlso Not f.InvokeRequired AndAlso atendidos.Add(f) Then atender(f, Sub(ex) fallo = If(fallo, ex))
                        Next
                    End Sub
                vigia.Start()
                Try
                    trabajo()
                Catch ex As Exception
                    fallo = If(fallo, ex)
                End Try
                ' The timer stops even when trabajo threw, because the Catch above has already
                ' run.
                vigia.Stop()
            End Sub)
        hilo.SetApartmentState(ApartmentState.STA)
        hilo.Start()
        ' The job gets two minutes. A dialog that no action closes would otherwise block the test
        ' for good.
        Assert.True(hilo.Join(120000), "el trabajo no terminó")
        ' The first error is thrown again on the test thread, wrapped with the original as its
        ' inner exception.
        If fallo IsNot Nothing Then Throw New Exception(fallo.Message, fallo)
    End Sub

    Private Sub atender(f As Form, alFallar As Action(Of Exception))
        Dim nombre As String = f.GetType().Name
        If nombre = "MessageBoxForm" Then
            ' A message box's text is read from its private msgbox_text field.
            mensajes.Add(CStr(f.GetType().GetField("msgbox_text", Privado).GetValue(f)))
            ' Setting DialogResult on a modal form closes it and makes its ShowDialog return that
            ' result.
            f.DialogResult = DialogResult.OK
        ElseIf acciones.ContainsKey(nombre) Then
            vistos.Add(nombre)
            ' BeginInvoke runs the action after this tick returns. The action can then open its
            ' own modal dialogs, and the timer answers those too.
            f.BeginInvoke(New MethodInvoker(Sub()
                                                Try
                                                    acciones(nombre)(f)
                                                Catch ex As Exception
                                                    alFallar(ex)
                                                    ' After a failure the form is cancelled so its
                                                    ' ShowDialog returns and the job can reach its end.
                                                    f.DialogResult = DialogResult.Cancel
                                                End Try
                                            End Sub))
        Else
            vistos.Add(nombre)
            ' A form with no action is still recorded in vistos, then cancelled.
            f.DialogResult = DialogResult.Cancel
        End If
    End Sub

End Class
