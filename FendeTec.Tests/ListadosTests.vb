Imports System.IO
Imports System.Reflection
Imports System.Threading

' Listings, most-lent statistics, loan histories and card printing (J34-J47, J128-J146) through
' their forms, over rows of their own (keys from 970001, loans in 1997) deleted after each test.
Public Class ListadosTests
    Implements IDisposable

    Private Const privado As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance
    Private Const sinDatos As String = "No existen datos para generar reporte"
    Private ReadOnly informes As New List(Of String)
    Private ReadOnly mensajes As New List(Of String)
    Private ReadOnly atendidos As New HashSet(Of System.Windows.Forms.Form)

    Public Sub New()
        MySqlGlue.Utf8mb3.Registrar()
        borrar()
        ejecutar("INSERT INTO SOCIOS (NUSO, APEL, NOMB, BAJA, TELE, CARN, VARO, ADUL, USARE) VALUES " &
                 "(970001, 'ZZLISTA UNO', 'ANA', '1997-01-01', '600970001', 0, 'N', 'S', 0), (970002, 'ZZLISTA DOS', 'LUIS', '2100-01-01', NULL, 0, 'S', 'S', 0)",
                 "INSERT INTO LIBROS (NULI, AUTO, TITU, NUCO, SIGL, LETI, SOLI, FORM, TIPO, FICH, CONS, DESI) VALUES " &
                 "(970001, 'ZZLISTA AUTOR', 'ZZLISTA PRIMERO', '821', 'N', 'ZZL', '1997-04-10', 1, 0, 1, 0, 0), " &
                 "(970002, 'ZZLISTA AUTOR', 'ZZLISTA SEGUNDO', '5', 'N', 'ZZL', '1996-01-01', 1, 0, 0, 0, 0)",
                 "INSERT INTO ALUMNOS (NULI, NUSO, CURS, FEDE, FEPE) VALUES (970001, 970001, 'ZZLISTA 1 A', '1997-03-20', '1997-03-05')",
                 "INSERT INTO ARCHPRES (NULI, NUSO, CURS, FEDE, FEPE) VALUES (970002, 970001, 'ZZLISTA 1 A', '1997-02-20', '1997-02-05')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        borrar()
    End Sub

    Private Sub borrar()
        ejecutar("DELETE FROM ALUMNOS WHERE NULI >= 970001 AND NULI < 980000", "DELETE FROM ARCHPRES WHERE NULI >= 970001 AND NULI < 980000",
                 "DELETE FROM LIBROS WHERE NULI >= 970001 AND NULI < 980000", "DELETE FROM SOCIOS WHERE NUSO >= 970001 AND NUSO < 980000")
    End Sub

    Private Shared Sub ejecutar(ParamArray sentencias As String())
        Using dc As New datos.syverexEntities
            For Each s In sentencias
                dc.Database.ExecuteSqlCommand(s)
            Next
        End Using
    End Sub

    ' J34: Listados > Préstamos por Fecha lists the current loans made (or, with "Devolución", due)
    ' between the two dates; a range with none shows the message and no report.
    <Fact>
    Public Sub PrestamosPorFechaListaLosPrestamosDelPeriodo()
        usar(New FendeTec.FormaPrestamosPorFecha,
             Sub(f)
                 fechas(f, "dtpDesde", #3/1/1997#, "dtpHasta", #3/10/1997#)
                 llamar(f, "btnAceptar_Click")
                 CType(control(f, "rbDevolucion"), RadioButton).PerformClick()
                 llamar(f, "btnAceptar_Click")
                 fechas(f, "dtpDesde", #3/15/1997#, "dtpHasta", #3/25/1997#)
                 llamar(f, "btnAceptar_Click")
             End Sub)
        Assert.Equal({sinDatos}, mensajes)
        Assert.Equal(2, informes.Count)
        Assert.StartsWith("Preaula.rpt", informes(0))
        Assert.Contains("Prestamos del " & #3/1/1997#.ToShortDateString & " al " & #3/10/1997#.ToShortDateString, informes(0))
        Assert.Contains("ZZLISTA PRIMERO", informes(0))
        Assert.Contains("ZZLISTA UNO", informes(0))
        Assert.Contains("ZZLISTA PRIMERO", informes(1))
    End Sub

    ' J40: Listados > Incorporaciones lists the documents added between the two dates.
    <Fact>
    Public Sub IncorporacionesListaLosDocumentosDadosDeAlta()
        usar(New FendeTec.FormaIncorporaciones,
             Sub(f)
                 fechas(f, "dtpDesde", #4/1/1997#, "dtpHasta", #4/30/1997#)
                 llamar(f, "btnAceptar_Click")
                 fechas(f, "dtpDesde", #1/1/1995#, "dtpHasta", #12/31/1995#)
                 llamar(f, "btnAceptar_Click")
             End Sub)
        Assert.StartsWith("LAUTOR.RPT", informes.Single())
        Assert.Contains("Incorporaciones del " & #4/1/1997#.ToShortDateString & " al " & #4/30/1997#.ToShortDateString, informes(0))
        Assert.Contains("ZZLISTA PRIMERO", informes(0))
        Assert.DoesNotContain("ZZLISTA SEGUNDO", informes(0))
        Assert.Equal({sinDatos}, mensajes)
    End Sub

    ' J45/J46: Listados > Socios > Alfabético lists the members of the surname range in order; Con
    ' préstamos only those holding a loan.
    <Theory>
    <InlineData("alfabetica", "Listado Alfabético de Socios", True)>
    <InlineData("conPrestamo", "Socios con Préstamos", False)>
    Public Sub ListadoDeSociosAlfabeticoYConPrestamos(tipoReporte As String, cabecera As String, conLuis As Boolean)
        usar(New FendeTec.FormaAlfabeticaSocios With {.tipoReporte = tipoReporte},
             Sub(f)
                 control(f, "txtDesde").Text = "ZZLISTA"
                 control(f, "txtHasta").Text = "ZZLISTA"
                 llamar(f, "btnAceptar_Click")
             End Sub)
        Dim informe As String = informes.Single()
        Assert.StartsWith("SOCIOSRC.rpt", informe)
        Assert.Contains(cabecera, informe)
        Assert.Contains("ZZLISTA UNO", informe)
        Assert.Equal(conLuis, informe.Contains("ZZLISTA DOS"))
        If conLuis Then Assert.True(informe.IndexOf("ZZLISTA DOS") < informe.IndexOf("ZZLISTA UNO"))
    End Sub

    ' J47: Listados > Socios > Renovar Cuota lists the members whose renewal date has passed on
    ' the chosen day.
    <Fact>
    Public Sub RenovarCuotaListaLosSociosConLaCuotaVencida()
        usar(New FendeTec.FormaSociosBaja,
             Sub(f)
                 control(f, "txtDesde").Text = "ZZLISTA"
                 control(f, "txtHasta").Text = "ZZLISTA"
                 CType(control(f, "dtpFecha"), DateTimePicker).Value = #6/1/1997#
                 llamar(f, "btnAceptar_Click")
                 CType(control(f, "dtpFecha"), DateTimePicker).Value = #1/1/1996#
                 llamar(f, "btnAceptar_Click")
             End Sub)
        Assert.Contains("ZZLISTA UNO", informes.Single())
        Assert.DoesNotContain("ZZLISTA DOS", informes(0))
        Assert.Equal({sinDatos}, mensajes)
    End Sub

    ' J128, J129, J135: Imprimir Fichas / Tejuelos / Código de Barras show the marked documents in
    ' the viewer (Visualizar) and print them on the chosen printer (Imprimir); with nothing marked
    ' there is only the message.
    <Theory>
    <InlineData("FormaImprimirFichas", "AUTORI.rpt")>
    <InlineData("FormaImprimirTejuelos", "Tejuelo_16.RPT")>
    <InlineData("FormaImprimirCodigoDeBarras", "CODBARRA.rpt")>
    Public Sub SeImprimenLosDocumentosMarcados(forma As String, reporte As String)
        Dim tipo As Type = GetType(FendeTec.FormaReporte).Assembly.GetType("FendeTec." & forma)
        Dim desde As Date = Now
        usar(CType(Activator.CreateInstance(tipo), System.Windows.Forms.Form),
             Sub(f)
                 llamar(f, "btnVer_Click")
                 control(f, "btnImprimir").Text = "PDF"
                 llamar(f, "btnAceptar_Click")
             End Sub)
        Assert.StartsWith(reporte, informes.Single())
        Assert.Contains("ZZLISTA PRIMERO", informes(0))
        Assert.DoesNotContain("ZZLISTA SEGUNDO", informes(0))
        Assert.Contains("ZZLISTA PRIMERO", impreso(reporte, desde))
        ' With nothing marked (the other marked documents are unmarked meanwhile, then marked again).
        Dim otros As String
        Using dc As New datos.syverexEntities
            otros = String.Join(",", dc.LIBROS.Where(Function(l) l.FICH And l.NULI <> 970001).Select(Function(l) l.NULI).ToList().Concat({-1.0}))
        End Using
        ejecutar("UPDATE LIBROS SET FICH = 0 WHERE NULI = 970001 OR NULI IN (" & otros & ")")
        Try
            usar(CType(Activator.CreateInstance(tipo), System.Windows.Forms.Form), Sub(f) llamar(f, "btnVer_Click"))
        Finally
            ejecutar("UPDATE LIBROS SET FICH = 1 WHERE NULI IN (" & otros & ")")
        End Try
        Assert.Single(informes)
        Assert.Equal(sinDatos, mensajes.Single())
    End Sub

    ' J139-J141: Estadísticas > Más prestados / Socios con más préstamos / Clase con más préstamos
    ' rank the loans (current and returned) made between the two dates.
    <Theory>
    <InlineData("librosmaspretados", "LMLEIDOS.rpt", "ZZLISTA PRIMERO")>
    <InlineData("sociosmasprestados", "LMLEIDOS.rpt", "ZZLISTA UNO, ANA")>
    <InlineData("clasemaspretados", "CMLEE.rpt", "ZZLISTA 1 A")>
    Public Sub LosMasPrestadosDelPeriodo(reporteSolicitado As String, reporte As String, fila As String)
        usar(New FendeTec.FormaSeleccionarFechas With {.reporteSolicitado = reporteSolicitado},
             Sub(f)
                 fechas(f, "dtpDesde", #1/1/1997#, "dtpHasta", #12/31/1997#)
                 llamar(f, "btnAceptar_Click")
                 fechas(f, "dtpDesde", #1/1/1995#, "dtpHasta", #12/31/1995#)
                 llamar(f, "btnAceptar_Click")
             End Sub)
        Assert.StartsWith(reporte, informes.Single())
        Assert.Contains(fila, informes(0))
        Assert.Contains(" entre el: " & #1/1/1997#.ToShortDateString & " y el " & #12/31/1997#.ToShortDateString, informes(0))
        Assert.Equal({sinDatos}, mensajes)
    End Sub

    ' J145: Estadísticas > Histórico de un Socio: the member found by number and double-clicked gets
    ' the report of every loan they had, returned or not, once; one who never borrowed, the message.
    <Fact>
    Public Sub HistoricoDeUnSocio()
        For Each socio In {"970001", "970002"}
            usar(New FendeTec.FormaBuscarSocios With {.tipodePantalla = 4},
                 Sub(f)
                     control(f, "txtSocio").Text = socio
                     llamar(f, "btnBuscar_Click")
                     dobleClicEnElTexto(control(f, "dgvSocios"), 0, 0)
                 End Sub)
        Next
        Assert.StartsWith("hissocio.rpt", informes.Single())
        Assert.Contains("Historico de un Socio", informes(0))
        Assert.Contains("ZZLISTA PRIMERO", informes(0))
        Assert.Contains("ZZLISTA SEGUNDO", informes(0))
        Assert.Equal({sinDatos}, mensajes)
    End Sub

    ' J146: Estadísticas > Histórico de un Documento: the document found by number in the search
    ' bar and accepted gets the report of its loans, with the member who had each.
    <Fact>
    Public Sub HistoricoDeUnDocumento()
        usar(New FendeTec.FormaBuscarLibro With {.tipodePantalla = 4},
             Sub(f)
                 Dim barra As Control = control(f, "BarradeBusquedaLibros1")
                 CType(barra.GetType().GetProperty("txtBusqueda", privado).GetValue(barra), TextBox).Text = "970002"
                 CType(barra.GetType().GetProperty("btnBuscar", privado).GetValue(barra), Button).PerformClick()
                 llamar(f, "btnBuscar_Click")
             End Sub)
        Assert.StartsWith("hislibro.rpt", informes.Single())
        Assert.Contains("Historia de un documento", informes(0))
        Assert.Contains("ZZLISTA UNO", informes(0))
        Assert.DoesNotContain("ZZLISTA PRIMERO", informes(0))
    End Sub

    ' Shows the form on a thread of its own (its Load runs), then runs the steps; the report
    ' windows and message boxes they open are noted and closed.
    Private Sub usar(Of T As System.Windows.Forms.Form)(forma As T, pasos As Action(Of T))
        Dim fallo As Exception = Nothing
        Dim hilo As New Thread(Sub()
                                   Dim vigia As New System.Windows.Forms.Timer With {.Interval = 100}
                                   AddHandler vigia.Tick, AddressOf atender
                                   vigia.Start()
                                   Try
                                       forma.Show()
                                       pasos(forma)
                                   Catch ex As Exception
                                       fallo = ex
                                   Finally
                                       vigia.Stop()
                                       forma.Dispose()
                                   End Try
                               End Sub)
        hilo.SetApartmentState(ApartmentState.STA)
        hilo.Start()
        Assert.True(hilo.Join(60000), "la pantalla no terminó")
        If fallo IsNot Nothing Then Throw New Exception(fallo.Message, fallo)
    End Sub

    Private Sub atender(sender As Object, e As EventArgs)
        For Each f As System.Windows.Forms.Form In Application.OpenForms.Cast(Of System.Windows.Forms.Form)().ToArray()
            If f.InvokeRequired OrElse Not f.Visible OrElse Not atendidos.Add(f) Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                mensajes.Add(CStr(f.GetType().GetField("msgbox_text", privado).GetValue(f)))
                f.DialogResult = DialogResult.OK
            ElseIf TypeOf f Is FendeTec.FormaReporte Then
                informes.Add(f.Controls.Cast(Of Control)().Select(Function(c) c.GetType().GetProperty("ReportSource")).First(Function(p) p IsNot Nothing).GetValue(visor(f)).ToString())
                f.DialogResult = DialogResult.Cancel
            Else
                atendidos.Remove(f)
            End If
        Next
    End Sub

    Private Shared Function visor(f As System.Windows.Forms.Form) As Control
        Return f.Controls.Cast(Of Control)().First(Function(c) c.GetType().GetProperty("ReportSource") IsNot Nothing)
    End Function

    Private Shared Function control(f As System.Windows.Forms.Form, nombre As String) As Control
        Return CType(f.GetType().GetProperty(nombre, privado).GetValue(f), Control)
    End Function

    Private Shared Sub llamar(f As System.Windows.Forms.Form, manejador As String)
        f.GetType().GetMethod(manejador, privado).Invoke(f, New Object() {f, EventArgs.Empty})
    End Sub

    Private Shared Sub fechas(f As System.Windows.Forms.Form, desde As String, valorDesde As Date, hasta As String, valorHasta As Date)
        CType(control(f, desde), DateTimePicker).Value = valorDesde
        CType(control(f, hasta), DateTimePicker).Value = valorHasta
    End Sub

    ' The text of the PDF that the printer (cups-pdf) writes for the report printed since desde.
    Private Shared Function impreso(reporte As String, desde As Date) As String
        Dim carpeta As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        For i As Integer = 1 To 60
            Thread.Sleep(500)
            If Not Directory.Exists(carpeta) Then Continue For
            For Each pdf In New DirectoryInfo(carpeta).GetFiles("*.pdf").Where(Function(a) a.LastWriteTime >= desde.AddSeconds(-1) AndAlso a.Length > 0)
                Using p = Process.Start(New ProcessStartInfo("pdftotext", """" & pdf.FullName & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                    Dim texto As String = p.StandardOutput.ReadToEnd()
                    p.WaitForExit()
                    If Not texto.StartsWith(reporte) Then Continue For
                    pdf.Delete()
                    Return texto
                End Using
            Next
        Next
        Return ""
    End Function

End Class
