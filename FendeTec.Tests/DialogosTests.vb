Imports System.Reflection
Imports System.Threading

' The catalogue and administration dialogs, each reached from the form and handler that opens it
' in the program. The test body runs on a UI thread of its own; a timer answers the dialog that
' opens (once) and closes every message box, keeping its text.
Public Class DialogosTests

    ''' <summary>
    ''' Text of each message box the watcher closed, in the order seen. The password test compares
    ''' the whole list, so every test relies on the fresh instance xUnit creates for it.
    ''' </summary>
    Private ReadOnly mensajes As New List(Of String)
    ''' <summary>
    ''' Keyed by the dialog's type name. An entry is removed once used, so each registration answers
    ''' one dialog. A second dialog of that type stays open until enPantalla's 60 s Join fails.
    ''' </summary>
    Private ReadOnly respuestas As New Dictionary(Of String, Action(Of System.Windows.Forms.Form))
    ''' <summary>
    ''' Forms already answered, so later timer ticks skip them. enPantalla disposes and clears them
    ''' when its action ends.
    ''' </summary>
    Private ReadOnly atendidos As New HashSet(Of System.Windows.Forms.Form)

    ' J63: F2 in FormaLibros' CDU box opens the picker; the code picked fills the box.
    <Fact>
    Public Sub F2EnLaCajaCDUDeLibrosPoneElCodigoElegido()
        ' Inserts a known CDU row for the picker to find. The Finally removes it even when the
        ' assertion fails.
        Dim dal As New Servicios.dataAccessHandler.DALCDU
        dal.insertarCDU("999.9", "Materia de prueba dialogos")
        Try
            ' Declared outside the lambda so that the assertion, run on the test thread after
            ' enPantalla returns, can read it.
            Dim caja As TextBox = Nothing
            ' The answer types a filter, presses Enter, picks row 0 and accepts. Taking row 0
            ' means the filter is expected to put the inserted code first.
            respuestas("FormaSeleccionarCDU") = Sub(f)
                                                    control(f, "txtMATE").Text = "prueba dialogos"
                                                    llamar(f, "txtMATE_KeyDown", control(f, "txtMATE"), New KeyEventArgs(Keys.Enter))
                                                    Dim grid As DataGridView = control(f, "dgvCDU")
                                                    grid.CurrentCell = grid.Rows(0).Cells(0)
                                                    CType(control(f, "btnAceptar"), Button).PerformClick()
                                                End Sub
            ' FormaLibros is never shown. Its KeyDown handler is called directly with F2, as the
            ' key press would.
            enPantalla(Sub()
                           Dim libros As New FendeTec.FormaLibros
                           caja = control(libros, "TextBox11")
                           llamar(libros, "TextBox11_KeyDown", caja, New KeyEventArgs(Keys.F2))
                           libros.Dispose()
                       End Sub)
            Assert.Equal("999.9", caja.Text)
        Finally
            dal.eliminarCDU("999.9", "Materia de prueba dialogos")
        End Try
    End Sub

    ' J73: FormaMaestroReferencias › Cambiar moves the documents from one reference to another.
    <Fact>
    Public Sub CambiarReferenciaPasaLosDocumentosALaNueva()
        ' nuli and anterior share the value 99901 but key different tables, LIBROS and REFERENC.
        Dim nuli As Double = 99901, anterior As Double = 99901, nueva As Double = 99902
        Using dc As New syverexEntities
            Dim refAnterior As New REFERENC With {.NURE = anterior, .REFE = "Prueba dialogos anterior"}
            dc.REFERENC.Add(refAnterior)
            dc.REFERENC.Add(New REFERENC With {.NURE = nueva, .REFE = "Prueba dialogos nueva"})
            Dim libro As New LIBROS With {.NULI = nuli, .TITU = "Prueba dialogos", .NUCO = "999.1"}
            ' The link goes through the book's REFERENC collection, so SaveChanges stores it
            ' together with both rows.
            libro.REFERENC.Add(refAnterior)
            dc.LIBROS.Add(libro)
            dc.SaveChanges()
        End Using
        Try
            ' Each call registers a new answer before opening the master form. The previous entry
            ' was consumed, which lets the second call at 72 be answered too.
            Dim cambiar = Sub(de As Double, a As Double)
                              respuestas("FormaCambiarReferencia") = Sub(f)
                                                                         CType(control(f, "cmbAnterior"), ComboBox).SelectedValue = de
                                                                         CType(control(f, "cmbNueva"), ComboBox).SelectedValue = a
                                                                         CType(control(f, "btnAceptar"), Button).PerformClick()
                                                                     End Sub
                              enPantalla(Sub()
                                             Dim maestro As New FendeTec.FormaMaestroReferencias
                                             maestro.Show()
                                             CType(control(maestro, "btnCambiar"), Button).PerformClick()
                                             maestro.Close()
                                         End Sub)
                          End Sub
            ' Each call builds a new DAL object and re-reads the NURE values linked to nuli, so it
            ' sees what the dialog stored.
            Dim referencias = Function() New Servicios.dataAccessHandler.DALVLIBROREFERENC().listar(nuli).Select(Function(r) r.NURE).ToArray()
            cambiar(anterior, nueva)
            Assert.Contains("Referencia cambiada con exito", mensajes)
            Assert.Equal(New Double() {nueva}, referencias())
            ' The same reference on both sides leaves the documents as they were.
            cambiar(nueva, nueva)
            ' After the first change the list is {99902}. A duplicated link would give two
            ' elements and a dropped one none, and either fails this assertion.
            Assert.Equal(New Double() {nueva}, referencias())
        Finally
            ' Deletes the book and both references by key, whatever the outcome.
            borrarLibroYReferencias(nuli, anterior, nueva)
        End Try
    End Sub

    ' J124: FormaCDU › Cambiar gives the documents with the old code the new one.
    <Fact>
    Public Sub CambiarCDUReCodificaLosDocumentos()
        ' Uses NUCO 999.1, the code the dialog is told to replace.
        Dim nuli As Double = 99902
        Using dc As New syverexEntities
            dc.LIBROS.Add(New LIBROS With {.NULI = nuli, .TITU = "Prueba dialogos", .NUCO = "999.1"})
            dc.SaveChanges()
        End Using
        Try
            respuestas("FormaCambiarCDU") = Sub(f)
                                                control(f, "txtAnterior").Text = "999.1"
                                                control(f, "txtNuevo").Text = "999.2"
                                                CType(control(f, "btnAceptar"), Button).PerformClick()
                                            End Sub
            enPantalla(Sub()
                           Dim cdu As New FendeTec.FormaCDU
                           cdu.Show()
                           CType(control(cdu, "btnCambiar"), Button).PerformClick()
                           cdu.Close()
                       End Sub)
            Assert.Contains("CDU cambiada con exito", mensajes)
            Assert.Equal("999.2", New Servicios.dataAccessHandler.DALlIBROS().listar_libro(nuli).NUCO)
        Finally
            ' No NURE values are passed, so the REFERENC delete matches no rows.
            borrarLibroYReferencias(nuli)
        End Try
    End Sub

    ' J166: the parameters screen shows the stored values, and a change is stored.
    <Fact>
    Public Sub ParametrosMuestraLoGuardadoYGuardaElCambio()
        Dim dal As New Servicios.dataAccessHandler.DALPARAMETROS
        ' The shared parametros row is read first and written back in the Finally.
        Dim original As parametros = dal.listarP()
        Try
            Dim visto As String = Nothing, visto2 As String = Nothing
            enPantalla(Sub()
                           Dim f As New FendeTec.FormaParametros
                           f.Show()
                           ' Three values joined with "|" so one assertion, at 125, checks them in
                           ' the same format.
                           visto = control(f, "txtColegio").Text & "|" & control(f, "txtEjemplaresSocio").Text & "|" & CType(control(f, "cmbMoneda"), ComboBox).SelectedValue
                           control(f, "txtColegio").Text = "Colegio cambiado"
                           control(f, "txtEjemplaresSocio").Text = "4"
                           CType(control(f, "btnAceptar"), Button).PerformClick()
                           ' A second, fresh form shows what was stored rather than what the first
                           ' form still holds.
                           Dim otra As New FendeTec.FormaParametros
                           otra.Show()
                           visto2 = control(otra, "txtColegio").Text
                           otra.Close()
                       End Sub)
            Assert.Equal(original.colegio & "|" & original.ejemplaressocio & "|" & original.codmonedamulta, visto)
            Assert.Contains("Registro modificado con exito", mensajes)
            Dim guardado As parametros = dal.listarP()
            Assert.Equal("Colegio cambiado", guardado.colegio)
            ' The expected value is a Short to match the stored field's type.
            Assert.Equal(CShort(4), guardado.ejemplaressocio)
            ' clave is not on this screen, and saving must leave it unchanged.
            Assert.Equal(original.clave, guardado.clave)
            Assert.Equal("Colegio cambiado", visto2)
        Finally
            dal.modificar(original)
        End Try
    End Sub

    ' J172: Herramientas › Modificar Usuarios finds a user and changes their e-mail; their password stays.
    <Fact>
    Public Sub ModificarUsuariosEncuentraUnUsuarioYCambiaSuEmail()
        Dim dal As New Servicios.dataAccessHandler.DALUSUARIO
        dal.insertar("pruebadialogos", "antes@localhost", "clave1")
        Try
            ' Modificar is clicked before the e-mail box changes, the same order a user follows.
            respuestas("FormaNuevoUsuario") = Sub(f)
                                                  CType(control(f, "btnModificar"), Button).PerformClick()
                                                  control(f, "txtEmail").Text = "despues@localhost"
                                                  CType(control(f, "btnAceptar"), Button).PerformClick()
                                              End Sub
            enPantalla(Sub()
                           Dim f As New FendeTec.FormaBuscarUsuarios
                           f.tipodePantalla = 2
                           f.Show()
                           control(f, "txtUsuario").Text = "pruebadialogos"
                           CType(control(f, "btnBuscar"), Button).PerformClick()
                           ' The handler is called directly for row 0, cell 0, so the search must
                           ' list the test user first.
                           llamar(f, "dgvUsuarios_CellDoubleClick", control(f, "dgvUsuarios"), New DataGridViewCellEventArgs(0, 0))
                           f.Close()
                       End Sub)
            Assert.Contains("Registro modificado con exito", mensajes)
            Assert.Equal("despues@localhost", dal.listar_usuario("pruebadialogos").emailusuario)
            ' usuarioValido returns an empty string for an accepted pair (compare 189), so clave1
            ' still logs in.
            Assert.Equal("", dal.usuarioValido("pruebadialogos", "clave1"))
        Finally
            ' Permissions are removed before the user they belong to.
            dal.eliminar_permiso("pruebadialogos")
            dal.eliminar("pruebadialogos")
        End Try
    End Sub

    ' J07: the login's link changes the password after checking the current one; a wrong current
    ' password is refused, and afterwards only the new one logs in.
    <Fact>
    Public Sub ElEnlaceDelLoginCambiaLaClaveYRechazaUnaClaveActualErronea()
        Dim dal As New Servicios.dataAccessHandler.DALUSUARIO
        dal.insertar("pruebadialogos2", "", "vieja")
        Try
            ' One answer covers both attempts: a wrong current password, then only the
            ' current-password box corrected and Aceptar clicked again.
            respuestas("FormaCambiarContrasena") = Sub(f)
                                                       control(f, "txtClaveActual").Text = "otra"
                                                       control(f, "txtClave").Text = "nueva"
                                                       control(f, "txtConfirmacionClave").Text = "nueva"
                                                       CType(control(f, "btnAceptar"), Button).PerformClick()
                                                       control(f, "txtClaveActual").Text = "vieja"
                                                       CType(control(f, "btnAceptar"), Button).PerformClick()
                                                   End Sub
            enPantalla(Sub()
                           Dim login As New FendeTec.FormaLogin
                           control(login, "txtNombreUsuario").Text = "pruebadialogos2"
                           llamar(login, "LinkLabel1_LinkClicked", Nothing, Nothing)
                           login.Dispose()
                       End Sub)
            ' Exact order: refusal, then success. Any other message box breaks it.
            Assert.Equal(New String() {"Clave Incorrecta", "Clave modificada con exito"}, mensajes.ToArray())
            Assert.Equal("", dal.usuarioValido("pruebadialogos2", "nueva"))
            Assert.Equal("Clave Incorrecta", dal.usuarioValido("pruebadialogos2", "vieja"))
        Finally
            dal.eliminar("pruebadialogos2")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the book and the given references in one SaveChanges. Queries matching nothing
    ''' remove nothing.
    ''' </summary>
    Private Shared Sub borrarLibroYReferencias(nuli As Double, ParamArray nures() As Double)
        Using dc As New syverexEntities
            dc.LIBROS.RemoveRange(dc.LIBROS.Where(Function(l) l.NULI = nuli))
            dc.REFERENC.RemoveRange(dc.REFERENC.Where(Function(r) nures.Contains(r.NURE)))
            dc.SaveChanges()
        End Using
    End Sub

    ''' <summary>
    ''' WinForms needs an STA thread. The timer is created on that thread, so it ticks only while
    ''' that thread pumps messages, here inside the modal loops of the dialogs and message boxes the
    ''' action opens.
    ''' </summary>
    Private Sub enPantalla(accion As Action)
        ' An exception on the worker thread would not fail the test, so it is kept and rethrown
        ' after Join.
        Dim fallo As Exception = Nothing
        Dim hilo As New Thread(Sub()
                                   Dim vigia As New System.Windows.Forms.Timer With {.Interval = 200}
                                   AddHandler vigia.Tick, AddressOf responder
                                   vigia.Start()
                                   Try
                                       accion()
                                   Catch ex As Exception
                                       fallo = ex
                                   End Try
                                   ' Stopped first, so no tick touches forms being disposed.
                                   vigia.Stop()
                                   ' The program never disposes its dialogs; done here, on their own thread.
                                   For Each f In atendidos
                                       f.Dispose()
                                   Next
                                   atendidos.Clear()
                               End Sub)
        ' The apartment state must be set before Start.
        hilo.SetApartmentState(ApartmentState.STA)
        hilo.Start()
        ' A dialog with no answer keeps the thread blocked. Join then returns False after 60 s and
        ' the test fails with this message.
        Assert.True(hilo.Join(60000), "un diálogo quedó abierto")
        ' Rethrown with ToString so the worker's stack trace stays in the message.
        If fallo IsNot Nothing Then Throw New Exception(fallo.ToString())
    End Sub

    Private Sub responder(sender As Object, e As EventArgs)
        ' A snapshot, because answering closes forms and changes OpenForms during the loop.
        For Each f As System.Windows.Forms.Form In Application.OpenForms.Cast(Of System.Windows.Forms.Form)().ToArray()
            ' Skips forms owned by another thread, hidden forms and forms already answered.
            If f.InvokeRequired OrElse Not f.Visible OrElse atendidos.Contains(f) Then Continue For
            Dim nombre As String = f.GetType().Name
            If nombre = "MessageBoxForm" Then
                atendidos.Add(f)
                ' The message text is read from the box's private msgbox_text field by reflection.
                mensajes.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                ' Setting DialogResult on a modal form closes it and returns OK to the code that
                ' showed it.
                f.DialogResult = DialogResult.OK
            ElseIf respuestas.ContainsKey(nombre) Then
                Dim respuesta As Action(Of System.Windows.Forms.Form) = respuestas(nombre)
                ' Removed before running, so the same registration never answers a second dialog.
                respuestas.Remove(nombre)
                atendidos.Add(f)
                ' BeginInvoke lets this Tick handler return first. The answer then runs from the
                ' dialog's own message loop, and later ticks handle any message box it opens.
                f.BeginInvoke(Sub() respuesta(f))
            End If
        Next
    End Sub

End Class
