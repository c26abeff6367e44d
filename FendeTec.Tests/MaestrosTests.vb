Imports System.Reflection
Imports System.Threading
Imports Form = System.Windows.Forms.Form

' The masters on FormaBaseCRUD (references, courses, genres, formats, languages, audiences, CDU),
' each opened from its menu item: a name typed and Enter adds the row, Buscar finds it, Modificar
' and Aceptar rename the row chosen in the grid, Eliminar deletes it; a name already there is not
' added twice. Rows named "ZZGT ...", deleted after each test.
Public Class MaestrosTests
    Implements IDisposable

    Private ReadOnly mensajes As New List(Of String)

    Public Sub New()
        MySqlGlue.Utf8mb3.Registrar()
        borrar()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        borrar()
    End Sub

    Private Sub borrar()
        Using dc As New syverexEntities
            For Each s In {"DELETE FROM CL_REFE WHERE NURE IN (SELECT NURE FROM REFERENC WHERE REFE LIKE 'ZZGT%')", "DELETE FROM REFERENC WHERE REFE LIKE 'ZZGT%'", "DELETE FROM CURSOS WHERE OCUP LIKE 'ZZGT%'", "DELETE FROM GENECINE WHERE NOMB LIKE 'ZZGT%'",
                           "DELETE FROM FORMATOS WHERE NOMB LIKE 'ZZGT%'", "DELETE FROM IDIOMAS WHERE NOMB LIKE 'ZZGT%'", "DELETE FROM CALIFICACION WHERE NOMB LIKE 'ZZGT%'",
                           "DELETE FROM CDU WHERE MATE LIKE 'ZZGT%'"}
                dc.Database.ExecuteSqlCommand(s)
            Next
        End Using
    End Sub

    ' J67–J71: Maestro de Referencias.
    <Fact>
    Public Sub J67_J71_Referencias()
        mantener("MaestroDeReferenciasToolStripMenuItem_Click", "txtREFE", "txtRefe_KeyDown", "REFERENC", "REFE")
        Assert.Equal("Referencia creada con exito", mensajes(0))
    End Sub

    ' J74–J78: Cursos.
    <Fact>
    Public Sub J74_J78_Cursos()
        mantener("CursosToolStripMenuItem_Click", "txtOCUP", "txtocup_KeyDown", "CURSOS", "OCUP")
        Assert.Equal("Curso creado con exito", mensajes(0))
    End Sub

    ' J80–J84: Géneros Cinematográficos; the genre is saved as a film genre (type 1).
    <Fact>
    Public Sub J80_J84_GenerosCinematograficos()
        Dim tipos As New List(Of Short?)
        mantener("GénerosCinematográficosToolStripMenuItem_Click", "txtNomb", "txtnomb_KeyDown", "GENECINE", "NOMB",
                 Sub(nombre)
                     Using db As New syverexEntities
                         tipos.AddRange(db.GENECINE.Where(Function(g) g.NOMB = nombre).Select(Function(g) g.TIPO).ToList())
                     End Using
                 End Sub)
        Assert.Equal("Registro creado con exito", mensajes(0))
        Assert.Equal(New Short?() {1S}, tipos.ToArray())
    End Sub

    ' J86, J87, J100: Géneros Literarios, Géneros Musicales and Publicaciones Periódicas open the
    ' same screen on genres of type 2, 3 and 4, whose Buscar lists only that type.
    <Fact>
    Public Sub J86_J87_J100_CadaMenuDeGenerosMuestraSuTipo()
        Dim listados As New List(Of String)
        Dim tipoDe = Function(menu As String)
                         Dim visto As String = Nothing
                         abrir(menu, Sub(f)
                                         llamar(f, "Button1_Click", f, EventArgs.Empty)
                                         visto = String.Join(",", rejilla(f).Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("NOMB").Value)).OrderBy(Function(n) n))
                                     End Sub)
                         Return visto
                     End Function
        listados.Add(tipoDe("GénerosLiterariosToolStripMenuItem_Click"))
        listados.Add(tipoDe("GénerosMusicalesToolStripMenuItem_Click"))
        listados.Add(tipoDe("PublicacionesPeriódicasToolStripMenuItem_Click"))
        Using db As New syverexEntities
            Dim esperados = {2S, 3S, 4S}.Select(Function(t) String.Join(",", db.GENECINE.Where(Function(g) g.TIPO = t).Select(Function(g) g.NOMB).ToList().OrderBy(Function(n) n))).ToArray()
            Assert.Equal(esperados, listados.ToArray())
        End Using
    End Sub

    ' J88–J92: Formátos Gráficos.
    <Fact>
    Public Sub J88_J92_Formatos()
        mantener("FormátosGráficosToolStripMenuItem_Click", "txtNomb", "txtnomb_KeyDown", "FORMATOS", "NOMB")
        Assert.Equal("Formato creado con exito", mensajes(0))
    End Sub

    ' J94–J98: Idiomas.
    <Fact>
    Public Sub J94_J98_Idiomas()
        mantener("IdiomasToolStripMenuItem_Click", "txtNomb", "txtnomb_KeyDown", "IDIOMAS", "NOMB")
    End Sub

    ' J101–J105: Personas Adecuadas.
    <Fact>
    Public Sub J101_J105_PersonasAdecuadas()
        mantener("PersonasAdecuadasToolStripMenuItem_Click", "txtNomb", "txtnomb_KeyDown", "CALIFICACION", "NOMB")
        Assert.Equal("Registro creado con éxito", mensajes(0))
    End Sub

    ' J118–J122: CDU; a code and its subject, added with Enter in the code box; Buscar finds the
    ' subject typed in its box.
    <Fact>
    Public Sub J118_J122_CDU()
        mantener("CDUToolStripMenuItem1_Click", "txtMATE", "txtNUCO_KeyDown", "CDU", "MATE",
                 preparar:=Sub(f) control(f, "txtNUCO").Text = "97.1")
    End Sub

    ' J70: a reference that a document uses is not deleted: the screen says so and the link stays.
    <Fact>
    Public Sub J70_UnaReferenciaEnUsoNoSeBorra()
        Dim nure As Double
        Using db As New syverexEntities
            nure = db.Database.SqlQuery(Of Double)("SELECT MAX(NURE) + 1 FROM REFERENC").Single()
            db.Database.ExecuteSqlCommand("INSERT INTO REFERENC (NURE, REFE) VALUES ({0}, 'ZZGT EN USO')", nure)
            db.Database.ExecuteSqlCommand("INSERT INTO CL_REFE (NURE, NULI) SELECT {0}, MIN(NULI) FROM LIBROS", nure)
        End Using
        abrir("MaestroDeReferenciasToolStripMenuItem_Click", Sub(f)
                                                                 control(f, "txtREFE").Text = "ZZGT EN USO"
                                                                 llamar(f, "Button1_Click", f, EventArgs.Empty)
                                                                 elegirPrimeraFila(f)
                                                                 CType(control(f, "btnEliminar"), Button).PerformClick()
                                                             End Sub)
        Assert.Contains("Error al eliminar referencia, está contenida en un documento", mensajes)
        Assert.Equal(1, cuantos("CL_REFE", "NURE", CStr(nure)))
    End Sub

    ' Limpiar after a row was chosen leaves a grid that can still paint itself (under Mono its
    ' paint failed once the columns were gone, and the program closed).
    <Fact>
    Public Sub LimpiarDejaUnaRejillaQueSePinta()
        abrir("MaestroDeReferenciasToolStripMenuItem_Click", Sub(f)
                                                                 llamar(f, "Button1_Click", f, EventArgs.Empty)
                                                                 Dim grid = rejilla(f)
                                                                 grid.CurrentCell = grid.Rows(1).Cells("REFE")
                                                                 CType(control(f, "btnLimpiar"), Button).PerformClick()
                                                                 grid.DrawToBitmap(New System.Drawing.Bitmap(grid.Width, grid.Height), grid.ClientRectangle)
                                                             End Sub)
    End Sub

    ' J68, J75, J81, J89, J95, J102, J119: after Modificar and Cancelar on a row, Limpiar, a new name
    ' and Enter add it in every master.
    <Fact>
    Public Sub TrasModificarLimpiarYEnterCreanElRegistro()
        Dim casos = {({"MaestroDeReferenciasToolStripMenuItem_Click", "txtREFE", "txtRefe_KeyDown", "REFERENC", "REFE"}),
                     ({"CursosToolStripMenuItem_Click", "txtOCUP", "txtocup_KeyDown", "CURSOS", "OCUP"}),
                     ({"GénerosCinematográficosToolStripMenuItem_Click", "txtNomb", "txtnomb_KeyDown", "GENECINE", "NOMB"}),
                     ({"FormátosGráficosToolStripMenuItem_Click", "txtNomb", "txtnomb_KeyDown", "FORMATOS", "NOMB"}),
                     ({"IdiomasToolStripMenuItem_Click", "txtNomb", "txtnomb_KeyDown", "IDIOMAS", "NOMB"}),
                     ({"PersonasAdecuadasToolStripMenuItem_Click", "txtNomb", "txtnomb_KeyDown", "CALIFICACION", "NOMB"}),
                     ({"CDUToolStripMenuItem1_Click", "txtMATE", "txtNUCO_KeyDown", "CDU", "MATE"})}
        For Each c In casos
            abrir(c(0), Sub(f)
                            llamar(f, "Button1_Click", f, EventArgs.Empty)
                            elegirPrimeraFila(f)
                            CType(control(f, "btnModificar"), Button).PerformClick()
                            CType(control(f, "btnCancelar"), Button).PerformClick()
                            CType(control(f, "btnLimpiar"), Button).PerformClick()
                            If c(3) = "CDU" Then control(f, "txtNUCO").Text = "97.2"
                            control(f, c(1)).Text = "ZZGT NUEVO"
                            llamar(f, c(2), control(f, c(1)), New KeyEventArgs(Keys.Enter))
                        End Sub)
            Assert.True(cuantos(c(3), c(4), "ZZGT NUEVO") = 1, c(0))
        Next
    End Sub

    ' J68, J75, J81, J89, J95, J102: after Limpiar, with no row chosen, a new name, Modificar and
    ' Aceptar add it in every master.
    <Fact>
    Public Sub TrasLimpiarModificarYAceptarCreanElRegistro()
        Dim casos = {({"MaestroDeReferenciasToolStripMenuItem_Click", "txtREFE", "REFERENC", "REFE"}),
                     ({"CursosToolStripMenuItem_Click", "txtOCUP", "CURSOS", "OCUP"}),
                     ({"GénerosCinematográficosToolStripMenuItem_Click", "txtNomb", "GENECINE", "NOMB"}),
                     ({"FormátosGráficosToolStripMenuItem_Click", "txtNomb", "FORMATOS", "NOMB"}),
                     ({"IdiomasToolStripMenuItem_Click", "txtNomb", "IDIOMAS", "NOMB"}),
                     ({"PersonasAdecuadasToolStripMenuItem_Click", "txtNomb", "CALIFICACION", "NOMB"})}
        For Each c In casos
            abrir(c(0), Sub(f)
                            CType(control(f, "btnLimpiar"), Button).PerformClick()
                            control(f, c(1)).Text = "ZZGT NUEVO"
                            CType(control(f, "btnModificar"), Button).PerformClick()
                            CType(control(f, "btnAceptar"), Button).PerformClick()
                        End Sub)
            Assert.True(cuantos(c(2), c(3), "ZZGT NUEVO") = 1, c(0))
        Next
        Assert.Empty(mensajes)
    End Sub

    ' A name already in the master is not added again: each screen says so (references and
    ' courses in their own words), and the CDU keeps one row per code and subject.
    <Fact>
    Public Sub UnNombreRepetidoNoSeAñade()
        Dim casos = {({"MaestroDeReferenciasToolStripMenuItem_Click", "txtREFE", "txtRefe_KeyDown", "REFERENC", "REFE", "Aventuras"}),
                     ({"CursosToolStripMenuItem_Click", "txtOCUP", "txtocup_KeyDown", "CURSOS", "OCUP", "Profesores"}),
                     ({"GénerosCinematográficosToolStripMenuItem_Click", "txtNomb", "txtnomb_KeyDown", "GENECINE", "NOMB", "Comedia"}),
                     ({"FormátosGráficosToolStripMenuItem_Click", "txtNomb", "txtnomb_KeyDown", "FORMATOS", "NOMB", "DVD"}),
                     ({"IdiomasToolStripMenuItem_Click", "txtNomb", "txtnomb_KeyDown", "IDIOMAS", "NOMB", "Inglés"}),
                     ({"PersonasAdecuadasToolStripMenuItem_Click", "txtNomb", "txtnomb_KeyDown", "CALIFICACION", "NOMB", "Juvenil"}),
                     ({"CDUToolStripMenuItem1_Click", "txtMATE", "txtNUCO_KeyDown", "CDU", "MATE", "Religión. Teología"})}
        For Each c In casos
            abrir(c(0), Sub(f)
                            If c(3) = "CDU" Then control(f, "txtNUCO").Text = "2"
                            control(f, c(1)).Text = c(5)
                            llamar(f, c(2), control(f, c(1)), New KeyEventArgs(Keys.Enter))
                        End Sub)
            Assert.Equal(1, cuantos(c(3), c(4), c(5)))
        Next
        Assert.Equal(New String() {"No se pudo crear referencia", "Registro ya existe en Cursos", "Registro ya existe en Generos Cinematográficos",
                                   "Registro ya existe en Formatos Gráficos", "Registro ya existe en Idiomas", "Registro ya existe en Mantenimiento de Calificaciones"},
                     mensajes.ToArray())
    End Sub

    ' --- helpers ---

    ' One master screen from its menu: adds "ZZGT ALTA" with Enter, finds it with Buscar, renames
    ' it to "ZZGT CAMBIADO" with Modificar and Aceptar, and deletes it with Eliminar, checking the
    ' table after each step.
    Private Sub mantener(menu As String, texto As String, alPulsarEnter As String, tabla As String, columna As String,
                         Optional comprobar As Action(Of String) = Nothing, Optional preparar As Action(Of Form) = Nothing)
        Dim encontrados As String = Nothing
        Dim pasos As New List(Of Integer)
        abrir(menu, Sub(f)
                        If preparar IsNot Nothing Then preparar(f)
                        control(f, texto).Text = "ZZGT ALTA"
                        llamar(f, alPulsarEnter, control(f, texto), New KeyEventArgs(Keys.Enter))
                        pasos.Add(cuantos(tabla, columna, "ZZGT ALTA"))
                        If comprobar IsNot Nothing Then comprobar("ZZGT ALTA")
                        control(f, texto).Text = "ZZGT AL"
                        llamar(f, "Button1_Click", f, EventArgs.Empty)
                        encontrados = String.Join(",", rejilla(f).Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(columna).Value)))
                        elegirPrimeraFila(f)
                        CType(control(f, "btnModificar"), Button).PerformClick()
                        control(f, texto).Text = "ZZGT CAMBIADO"
                        CType(control(f, "btnAceptar"), Button).PerformClick()
                        pasos.Add(cuantos(tabla, columna, "ZZGT ALTA"))
                        pasos.Add(cuantos(tabla, columna, "ZZGT CAMBIADO"))
                        control(f, texto).Text = "ZZGT CAMBIADO"
                        llamar(f, "Button1_Click", f, EventArgs.Empty)
                        elegirPrimeraFila(f)
                        CType(control(f, "btnEliminar"), Button).PerformClick()
                        pasos.Add(cuantos(tabla, columna, "ZZGT CAMBIADO"))
                    End Sub)
        Assert.Equal("ZZGT ALTA", encontrados)
        Assert.Equal(New Integer() {1, 0, 1, 0}, pasos.ToArray())
        Assert.Contains("Esta seguro de borrar Registro", mensajes)
        Assert.DoesNotContain(mensajes, Function(m) m.StartsWith("Error"))
    End Sub

    Private Sub elegirPrimeraFila(f As Form)
        Dim grid = rejilla(f)
        grid.CurrentCell = grid.Rows(0).Cells(grid.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.Visible).Index)
    End Sub

    Private Shared Function rejilla(f As Form) As DataGridView
        Return CType(control(f, "DataGridView1"), DataGridView)
    End Function

    Private Shared Function cuantos(tabla As String, columna As String, valor As String) As Integer
        Using db As New syverexEntities
            Return db.Database.SqlQuery(Of Integer)("SELECT COUNT(*) FROM " & tabla & " WHERE " & columna & " = {0}", valor).Single()
        End Using
    End Function

    ' Runs the menu item of the main window on an STA thread; the master it opens gets the action,
    ' then closes and is disposed. Message boxes are recorded and answered Yes or OK.
    Private Sub abrir(menu As String, accion As Action(Of Form))
        Dim fallo As Exception = Nothing
        Dim hilo As New Thread(
            Sub()
                Dim atendidos As New HashSet(Of Form)
                Dim vigia As New System.Windows.Forms.Timer With {.Interval = 100}
                AddHandler vigia.Tick,
                    Sub()
                        For Each f In Application.OpenForms.Cast(Of Form)().ToArray()
                            If Not f.Visible OrElse Not f.Modal OrElse Not atendidos.Add(f) Then Continue For
                            If f.GetType().Name = "MessageBoxForm" Then
                                mensajes.Add(CStr(f.GetType().GetField("msgbox_text", privado).GetValue(f)))
                                Dim botones = CType(f.GetType().GetField("msgbox_buttons", privado).GetValue(f), MessageBoxButtons)
                                f.DialogResult = If(botones = MessageBoxButtons.YesNo, DialogResult.Yes, DialogResult.OK)
                            Else
                                Dim maestro = f
                                f.BeginInvoke(New MethodInvoker(Sub()
                                                                    Try
                                                                        accion(maestro)
                                                                    Catch ex As Exception
                                                                        fallo = If(fallo, ex)
                                                                    End Try
                                                                    maestro.Close()
                                                                End Sub))
                            End If
                        Next
                    End Sub
                vigia.Start()
                Try
                    Using principal As New FendeTec.FormaMenuPrincipal
                        llamar(principal, menu, principal, EventArgs.Empty)
                    End Using
                Catch ex As Exception
                    fallo = If(fallo, ex)
                End Try
                vigia.Stop()
                ' The menu leaves its dialog to the finalizer, where Mono cannot dispose it.
                For Each f In atendidos
                    f.Dispose()
                Next
            End Sub)
        hilo.SetApartmentState(ApartmentState.STA)
        hilo.Start()
        Assert.True(hilo.Join(120000), "el trabajo no terminó")
        If fallo IsNot Nothing Then Throw New Exception(fallo.Message, fallo)
    End Sub

End Class
