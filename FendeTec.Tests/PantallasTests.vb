Imports System.IO
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Tests that build the program's screens directly rather than through the main menu; every one
''' runs its screen code through enHilo, and those that change the database or user settings put
''' them back in a Finally block.
''' </summary>
Public Class PantallasTests

    ''' <summary>
    ''' Passed to enHilo on each run; the assertions read it as the texts of the messages shown
    ''' during that run, in order. xUnit makes a new instance for each test, so it starts empty
    ''' every time.
    ''' </summary>
    Private ReadOnly mensajes As New List(Of String)

    ' Every form and user control of the program is created (its InitializeComponent loads its
    ' .resx); none may throw.
    <Fact>
    Public Sub TodasLasPantallasSePuedenCrear()
        ' Failures are gathered instead of thrown, so one run reports every screen that breaks,
        ' not just the first.
        Dim fallos As New List(Of String)
        Dim creadas As Integer = 0
        enHilo(Sub()
                   For Each tipo As Type In GetType(FendeTec.FormaLibros).Assembly.GetTypes()
                       ' Only concrete forms and user controls are created; abstract bases cannot
                       ' be.
                       If tipo.IsAbstract OrElse Not (GetType(System.Windows.Forms.Form).IsAssignableFrom(tipo) OrElse GetType(UserControl).IsAssignableFrom(tipo)) Then Continue For
                       ' Types without a parameterless constructor are skipped, since
                       ' Activator.CreateInstance below needs one.
                       If tipo.GetConstructor(Type.EmptyTypes) Is Nothing Then Continue For
                       Try
                           ' Activator wraps an exception from the constructor in
                           ' TargetInvocationException, and only that one is caught; any other
                           ' exception ends the test at once.
                           CType(Activator.CreateInstance(tipo), Control).Dispose()
                           creadas += 1
                       Catch ex As TargetInvocationException
                           fallos.Add(tipo.Name & ": " & ex.InnerException.ToString())
                       End Try
                   Next
               End Sub, mensajes)
        Assert.Empty(fallos)
        ' Guards against a filter that matches almost nothing: with no types created, fallos would
        ' stay empty and the test would pass.
        Assert.True(creadas > 40)
    End Sub

    ' FormaLibros: a click on the third star of the rating puts 3 in the valuation box (VALO).
    <Fact>
    Public Sub ClickEnLaTerceraEstrellaPone3EnValoracion()
        Dim valoracion As String = Nothing
        enHilo(Sub()
                   Using forma As New FendeTec.FormaLibros()
                       Dim estrellas As FendeTec.Rater = miembro(forma, "Rater1")
                       ' Five outer radii from the left edge, a point the test takes to lie on the
                       ' third star, halfway up the control.
                       Dim x As Integer = CInt(5 * estrellas.RadiusOuter)
                       ' OnClick is protected on Control, so it is reached by reflection; the
                       ' MouseEventArgs carries the click position.
                       GetType(Control).GetMethod("OnClick", privado).Invoke(estrellas, New Object() {New MouseEventArgs(MouseButtons.Left, 1, x, estrellas.Height \ 2, 0)})
                       ' Read inside the Using, before the form is disposed.
                       valoracion = CType(miembro(forma, "txtValo"), TextBox).Text
                       Assert.Equal(3, estrellas.CurrentRating)
                   End Using
               End Sub, mensajes)
        Assert.Equal("3", valoracion)
    End Sub

    ' Herramientas > Seleccionar Impresora: the printer chosen in the dialog is saved in the user
    ' settings and read back from them.
    <Fact>
    Public Sub LaImpresoraElegidaQuedaGuardada()
        Dim programa As Assembly = GetType(FendeTec.FormaLibros).Assembly
        Dim rutinas As Type = programa.GetType("FendeTec.rutinasComunes")
        ' The Default settings object is reached through reflection on the program's assembly.
        Dim ajustes As Configuration.ApplicationSettingsBase = programa.GetType("FendeTec.My.MySettings").GetProperty("Default").GetValue(Nothing)
        ' Kept so the Finally block can restore the user's own setting.
        Dim antes As String = ajustes("defaultPrinter")
        Dim elegida As String = Nothing
        Try
            enHilo(Sub() elegida = rutinas.GetMethod("seleccionarImpresoraporDefecto").Invoke(Nothing, Nothing), mensajes)
            Assert.False(String.IsNullOrEmpty(elegida))
            ' Only the in-memory value changes here, and Reload drops unsaved changes, so the read
            ' below matches only if the routine saved its choice.
            ajustes("defaultPrinter") = "otra"
            ajustes.Reload()
            Assert.Equal(elegida, rutinas.GetProperty("impresoraPorDefecto").GetValue(Nothing))
        Finally
            ' Restored and saved even when an assertion fails.
            ajustes("defaultPrinter") = antes
            ajustes.Save()
        End Try
    End Sub

    ' Registering the product: the licence component accepts no key, so any key is refused.
    <Fact>
    Public Sub RegistrarConCualquierClaveEsRechazado()
        enHilo(Sub()
                   Using forma As New FendeTec.FormaRegistrarProducto()
                       ' The seven key boxes txtKey1 to txtKey7 all get the same text.
                       For i As Integer = 1 To 7
                           CType(miembro(forma, "txtKey" & i), TextBox).Text = "ABCD"
                       Next
                       CType(miembro(forma, "txtUsuario"), TextBox).Text = "Ana"
                       CType(miembro(forma, "txtEmpresa"), TextBox).Text = "Escuela"
                       CType(miembro(forma, "txtLicencia"), TextBox).Text = "1"
                       CType(miembro(forma, "txtSerial"), TextBox).Text = "1"
                       ' The handler is private, so it is invoked by reflection with no sender.
                       forma.GetType().GetMethod("btnActivar_Click", privado).Invoke(forma, New Object() {Nothing, EventArgs.Empty})
                       Assert.False(CType(miembro(forma, "btnActivar"), Button).Enabled)
                   End Using
               End Sub, mensajes)
        ' Exactly one message: the refusal.
        Assert.Equal(New String() {"Licencia no valida"}, mensajes.ToArray())
    End Sub

    ' FormaInicio › Licencia en Línea (J02): a browser opens on the licence page, and the program
    ' goes on. The browser and the xdg-open that started it are closed again.
    <Fact>
    Public Sub LicenciaEnLineaAbreLaPaginaEnUnNavegador()
        ' The page the button is expected to open; the process scan below looks for it in command
        ' lines.
        Const pagina As String = "https://forms.example/licencia/solicitud"
        enHilo(Sub()
                   Using forma As New FendeTec.FormaInicio()
                       llamar(forma, "Button1_Click", Nothing, EventArgs.Empty)
                   End Using
               End Sub, mensajes)
        Dim abiertos As New List(Of Integer)
        Dim navegador As Boolean
        ' Polls up to 50 times, 200 ms apart (about 10 s), since the browser starts outside the
        ' test's control.
        For intento As Integer = 1 To 50
            ' Reads each process's command line from /proc, so this check needs a Linux /proc.
            For Each d As String In Directory.GetDirectories("/proc")
                ' A process can exit or refuse access between listing and reading; such errors are
                ' skipped.
                Try
                    Dim orden As String = File.ReadAllText(d & "/cmdline")
                    ' Every matching process, xdg-open included, is noted so it can be killed
                    ' afterwards.
                    If orden.Contains(pagina) Then abiertos.Add(CInt(Path.GetFileName(d)))
                    ' Set only when a matching command line is not xdg-open itself, i.e. the
                    ' browser has started.
                    navegador = navegador Or (orden.Contains(pagina) And Not orden.Contains("xdg-open"))
                Catch ex As Exception
                End Try
            Next
            If navegador Then Exit For
            Thread.Sleep(200)
        Next
        ' Distinct, because a process seen on several polling passes is added once per pass.
        For Each pid As Integer In abiertos.Distinct()
            Try
                Process.GetProcessById(pid).Kill()
            Catch ex As Exception
            End Try
        Next
        Assert.True(navegador)
    End Sub

    ' The evaluation copy (the licence component accepts no key) takes 5 members: FormaSocios
    ' saves new members up to the 5th and refuses the 6th.
    <Fact>
    Public Sub LaCopiaDeEvaluacionNoAdmiteElSextoSocio()
        ' Snapshot of the existing member numbers; the Finally block keeps only these.
        Dim antes As List(Of Double) = numerosDeSocios()
        ' The test needs room below the limit, or no new member could be saved.
        Assert.True(antes.Count < 5, "la base ya tiene 5 socios")
        Try
            enHilo(Sub()
                       ' Tries 6 − Count new members: with 2 stored, i runs 3 to 6, members 3 to 5
                       ' are saved and the 6th is refused.
                       For i As Integer = antes.Count + 1 To 6
                           Using forma As New FendeTec.FormaSocios()
                               CType(miembro(forma, "txtNOMB"), TextBox).Text = "Socio " & i
                               forma.btnAceptar_Click(Nothing, EventArgs.Empty)
                           End Using
                       Next
                   End Sub, mensajes)
            Assert.Equal(5, numerosDeSocios().Count)
            ' A single message, so the saves below the limit showed none.
            Assert.Equal(New String() {"Numero de socios supera el limite permitido"}, mensajes.ToArray())
        Finally
            Using dc As New datos.syverexEntities
                ' Deletes every member not in the snapshot, that is, everything this test added.
                dc.SOCIOS.RemoveRange(dc.SOCIOS.Where(Function(s) Not antes.Contains(s.NUSO)))
                dc.SaveChanges()
            End Using
        End Try
    End Sub

    ' The evaluation copy takes 100 documents: with 100 stored, FormaLibros refuses the next one.
    <Fact>
    Public Sub LaCopiaDeEvaluacionNoAdmiteElDocumento101()
        Dim antes As List(Of Double)
        Using dc As New datos.syverexEntities
            ' Snapshot of existing document numbers, used by the Finally block to remove only what
            ' the test added.
            antes = dc.LIBROS.Select(Function(l) l.NULI).ToList()
            Assert.True(antes.Count < 100, "la base ya tiene 100 documentos")
            ' Pads the table to exactly 100: with 40 stored, documents 100041 to 100100 are added.
            For i As Integer = antes.Count + 1 To 100
                dc.LIBROS.Add(New LIBROS With {.NULI = 100000 + i})
            Next
            dc.SaveChanges()
        End Using
        Try
            enHilo(Sub()
                       Using forma As New FendeTec.FormaLibros()
                           CType(miembro(forma, "txtTITU"), TextBox).Text = "Documento 101"
                           ' This is the 101st document, which should be refused.
                           forma.btnAceptar_Click(Nothing, EventArgs.Empty)
                       End Using
                   End Sub, mensajes)
            Using dc As New datos.syverexEntities
                Assert.Equal(100, dc.LIBROS.Count())
            End Using
            Assert.Equal(New String() {"Número de libros guardados excede el limite permitido"}, mensajes.ToArray())
        Finally
            Using dc As New datos.syverexEntities
                dc.LIBROS.RemoveRange(dc.LIBROS.Where(Function(l) Not antes.Contains(l.NULI)))
                dc.SaveChanges()
            End Using
        End Try
    End Sub

    Private Function numerosDeSocios() As List(Of Double)
        Using dc As New datos.syverexEntities
            Return dc.SOCIOS.Select(Function(s) s.NUSO).ToList()
        End Using
    End Function

    ' Ayuda > Acerca de: the copy is an evaluation copy, and the about box says so.
    <Fact>
    Public Sub AcercaDeMuestraLaLicenciaDeEvaluacion()
        Dim descripcion As String = Nothing
        enHilo(Sub()
                   Using forma As New FendeTec.FormaAbout()
                       ' Show raises Load, so anything the form fills in at load time is present
                       ' when the box is read.
                       forma.Show()
                       descripcion = CType(miembro(forma, "TextBoxDescription"), TextBox).Text
                   End Using
               End Sub, mensajes)
        Assert.StartsWith("Licencia de Evaluacion", descripcion)
    End Sub

    ' Imprimir Carnets: the card template kept in the user settings is the one the screen offers
    ' the next time it opens.
    <Fact>
    Public Sub ImprimirCarnetsRecuerdaLaPlantilla()
        Dim ajustes As Configuration.ApplicationSettingsBase = GetType(FendeTec.FormaLibros).Assembly.GetType("FendeTec.My.MySettings").GetProperty("Default").GetValue(Nothing)
        Dim antes As String = ajustes("carnet")
        Dim plantilla As String = Nothing
        Try
            ' Save and then Reload, so the form reads the value back from stored settings rather
            ' than from an unsaved change.
            ajustes("carnet") = "cntPrueba.rpt"
            ajustes.Save()
            ajustes.Reload()
            enHilo(Sub()
                       Using forma As New FendeTec.FormaImprimirCarnets()
                           forma.Show()
                           ' The screen offers the template as the button's text.
                           plantilla = CType(miembro(forma, "btnRPT"), Button).Text
                       End Using
                   End Sub, mensajes)
        Finally
            ajustes("carnet") = antes
            ajustes.Save()
        End Try
        ' Checked after the Finally block, so the setting is restored before any failure is
        ' reported.
        Assert.Equal("cntPrueba.rpt", plantilla)
    End Sub

End Class
