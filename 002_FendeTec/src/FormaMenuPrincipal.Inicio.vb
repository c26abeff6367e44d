Imports Microsoft.VisualBasic
Imports datos
Imports Servicios.dataAccessHandler
Partial Public Class FormaMenuPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Relative path of the Access database file. It is passed with password to the three forms
    ''' that take connection details: FormaConsultarFicheros, FormaMaestroCursos and FormaCDU.
    ''' </summary>
    Private datasource As String = "../../../syverex.mdb"
    ''' <summary>
    ''' Sent alongside datasource to the same three forms. No other code in this class reads it.
    ''' </summary>
    Private password As String = "<DB_PASSWORD>"
    ''' <summary>
    ''' Reset to 0 at the start of cargarOpcionesDeMenu and passed as the padre argument of the
    ''' permission walk. Neither recorrer overload changes it.
    ''' </summary>
    Private contadorItems As Integer = 0
    ''' <summary>
    ''' Holds the nested CDU class, not datos.CDU. Entries are only ever appended, so each call to
    ''' llenaListaCDU adds another Root entry and another copy of the loaded rows.
    ''' </summary>
    Private listaCDU As New List(Of CDU)

    ''' <summary>
    ''' Leaves _nombreUsuario unset, so the permission pass in Load and the connection row written
    ''' by Timer1_Tick use whatever nombreUsuario already holds.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Sets _nombreUsuario before Load runs. Load passes nombreUsuario to cargarOpcionesDeMenu for
    ''' the menu permissions, and Timer1_Tick stores it with the connection row.
    ''' </summary>
    Public Sub New(nombreUsuario As String)
        InitializeComponent()
        _nombreUsuario = nombreUsuario  'usuario que se ha conectado
    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        salir()
    End Sub

    ''' <summary>
    ''' F1 opens the same help file as the Contenido menu entry and the panel's help button.
    ''' </summary>
    Private Sub Form1_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Then
            ayuda()
        End If
    End Sub
    ''' <summary>
    ''' Only a Yes answer ends the application. No leaves the form open with nothing changed.
    ''' </summary>
    Private Sub salir()
        If MessageBox.Show("Está seguro de salir de FendeTec", "Mensaje", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.Yes Then
            Application.Exit()
        End If
    End Sub
    ''' <summary>
    ''' Builds the help path from directorioAyudas plus the file name and opens it at the "Socios"
    ''' keyword. Any exception is swallowed, so a failure shows nothing to the user.
    ''' </summary>
    Private Sub ayuda()
        Try
            Dim strAyuda As String
            strAyuda = (directorioAyudas & "ayudasfendetec.chm")
            Help.ShowHelp(Me, strAyuda, "Socios")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ContenidoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContenidoToolStripMenuItem.Click
        ayuda()
    End Sub

    Private Sub GbWinEnLaWebToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GbWinEnLaWebToolStripMenuItem.Click
        gbWinWeb("http://www.gestionbiblioteca.example/")
    End Sub

    ''' <summary>
    ''' Flips the menu check mark and the panel visibility together, so the check always matches
    ''' whether the button bar is shown.
    ''' </summary>
    Private Sub BarraDeBotonesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarraDeBotonesToolStripMenuItem.Click
        If BarraDeBotonesToolStripMenuItem.Checked Then
            BarraDeBotonesToolStripMenuItem.Checked = False
            PaneldeBotones1.Visible = False
        Else
            BarraDeBotonesToolStripMenuItem.Checked = True
            PaneldeBotones1.Visible = True
        End If
    End Sub

    Private Sub SeleccionarImpresoraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeleccionarImpresoraToolStripMenuItem.Click
        seleccionarImpresoraporDefecto()
    End Sub

    Private Sub ConsultarFicherosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConsultarFicherosToolStripMenuItem.Click
        consutarFicheros()
    End Sub
    Private Sub consutarFicheros()
        Dim FormaConsultarFicheros1 As New FormaConsultarFicheros(datasource, password)
        FormaConsultarFicheros1.ShowDialog()
    End Sub

    ''' <summary>
    ''' The hide pass (eliminarOpcionesDeMenu) must come before the permission pass
    ''' (cargarOpcionesDeMenu), because the permission pass only ever makes items visible.
    ''' Registration details are read after both, and the test-data entries are forced visible last.
    ''' </summary>
    Private Sub FormaMenuPrincipal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'ESTABLECER VERSION EN TEXTO DEL MENU PRINCIPLA
        Me.Text = Me.Text + " (Vers. " + Application.ProductVersion + ")"
        'estableciendo los acessos directos del panel de botones con el menu general
        AddHandler Me.PaneldeBotones1.btnConsultarFicheros.Click, AddressOf ConsultarFicherosToolStripMenuItem_Click
        ' Each panel button reuses the matching menu handler, so a button and its menu entry open
        ' the same form with the same password checks.
        AddHandler Me.PaneldeBotones1.btnRenovarPrestamo.Click, AddressOf RenovarPréstamosToolStripMenuItem_Click
        AddHandler Me.PaneldeBotones1.btnDevolverLibro.Click, AddressOf DevolverPréstamosToolStripMenuItem_Click
        AddHandler Me.PaneldeBotones1.btnAgregarLibros.Click, AddressOf CatalogarCtrlCToolStripMenuItem_Click
        AddHandler Me.PaneldeBotones1.btnModificarLibros.Click, AddressOf ModificarCatálogoToolStripMenuItem_Click
        AddHandler Me.PaneldeBotones1.btnImprimirFichas.Click, AddressOf ImprimirFichasToolStripMenuItem_Click
        AddHandler Me.PaneldeBotones1.btnSeleccionarImpresora.Click, AddressOf SeleccionarImpresoraToolStripMenuItem_Click
        AddHandler Me.PaneldeBotones1.btnAltaSocios.Click, AddressOf AltaDeSociosToolStripMenuItem_Click
        AddHandler Me.PaneldeBotones1.btnAyuda.Click, AddressOf ContenidoToolStripMenuItem_Click
        AddHandler PaneldeBotones1.btnRegistrarPrograma.Click, AddressOf registrarPrograma_Click
        AddHandler Me.PaneldeBotones1.btnModificarSocios.Click, AddressOf ModificaciónDatosASociosToolStripMenuItem_Click
        AddHandler Me.PaneldeBotones1.btnPrestamosSocios.Click, AddressOf PrestamosAUnSocioToolStripMenuItem_Click

        ' colocarFondo runs on every repaint of the button panel.
        AddHandler Me.PaneldeBotones1.Paint, AddressOf colocarFondo

        ' Hides almost everything first, because cargarOpcionesDeMenu never sets Visible to False.
        ' Without this step, items the user lacks permission for would keep their designer
        ' visibility.
        eliminarOpcionesDeMenu()

        cargarOpcionesDeMenu(nombreUsuario)
        Me.PaneldeBotones1.cargarBotones()
        ' Only starts Timer1 on a 30-second interval. The first connection check happens at the
        ' first tick, not here.
        registrarConexion()
        ToolStripStatusLabel1.Text = Now.ToShortDateString
        ToolStripStatusLabel2.Text = Now.ToShortTimeString
        Dim empresa As String

        Dim objetoauxiliar As New Servicios.dataAccessHandler.DALPARAMETROS
        Dim oesult As datos.parametros
        oesult = objetoauxiliar.listarP

        Dim usuarioRegistro As String = oesult.usuarioregistro
        empresa = oesult.empresa
        ' A non-null registrant name is shown with the company in the second status strip, and the
        ' register button is hidden. Otherwise the whole second strip is hidden and the button
        ' stays.
        If usuarioRegistro IsNot Nothing Then
            ToolStripStatusLabel6.Text = "Registrado a nombre de: " + oesult.usuarioregistro + vbTab + ", Empresa: " + oesult.empresa
            PaneldeBotones1.btnRegistrarPrograma.Visible = False
        Else
            StatusStrip2.Visible = False
        End If
        ' From here on Timer2 refreshes the clock and keyboard-lock labels on each tick.
        Timer2.Enabled = True
        Timer2.Start()
        ' These entries are set visible after the hide and permission passes. An unregistered copy
        ' therefore shows the test-data delete and create entries whatever the user's permissions
        ' are.
        If Not estaRegistrado() Then
            Me.BorraToolStripMenuItem.Enabled = True
            Me.BorraToolStripMenuItem.Visible = True
            Me.CrearDatosDePruebaToolStripMenuItem.Enabled = True
            Me.CrearDatosDePruebaToolStripMenuItem.Visible = True
        End If
    End Sub
    Private Sub chequeodeConexion()
        Dim thread As New Threading.Thread(AddressOf registrarConexion)
        thread.Start()

    End Sub
    ''' <summary>
    ''' Only configures and starts Timer1. All connection bookkeeping happens in Timer1_Tick every
    ''' 30000 ms.
    ''' </summary>
    Private Sub registrarConexion()
        Timer1.Interval = 30000
        Timer1.Enabled = True
        Timer1.Start()


    End Sub
    ''' <summary>
    ''' Keyed on machine name plus process id. Example: the first tick finds no row for that pair
    ''' and inserts one. Each later tick, 30 s apart, finds the row and calls sesionPermitida
    ''' instead.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick


        Dim DALconx As New Servicios.dataAccessHandler.DALConexionUsuarios
        Dim maquina As String
        maquina = My.Computer.Name
        Dim pid As Integer
        pid = Process.GetCurrentProcess.Id

        ' Milliseconds since the Unix epoch in UTC; one second past the epoch gives 1000. This
        ' value is stored only when a row is inserted.
        Dim t As Long = CLng((DateTime.UtcNow - New DateTime(1970, 1, 1)).TotalMilliseconds)
        If Not DALconx.existeconexion(maquina, (pid)) Then
            DALconx.insertar(nombreUsuario, t, maquina, (pid))
        Else

            ' When sesionPermitida returns False, the user is told, and the whole application
            ' exits, not just this form.
            If Not sesionPermitida() Then
                MessageBox.Show("Numero de usuarios conectados está en el limite permitido", "Mensaje", MessageBoxButtons.OK, MessageBoxIcon.Error)
                DialogResult = Windows.Forms.DialogResult.Cancel
                Application.Exit()
            End If

        End If

    End Sub
    ''' <summary>
    ''' Hide pass: a top-level item stays visible only when its Tag is "Gestion". Every submenu item
    ''' at any depth is hidden unless its Tag is "Salir". Exceptions are swallowed, so a failure
    ''' leaves the menu partly processed with no message.
    ''' </summary>
    Private Sub eliminarOpcionesDeMenu()
        Try
            Dim oneitem As ToolStripMenuItem

            For Each oneitem In MenuStrip1.Items
                If oneitem.Tag = "Gestion" Then
                    oneitem.Visible = True
                Else
                    oneitem.Visible = False
                End If

                recorrer(oneitem, 1)

            Next

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Walks DropDownItems recursively. Entries that fail the TryCast to ToolStripMenuItem keep
    ''' their visibility. nivelpadre only counts depth and never affects visibility.
    ''' </summary>
    Private Sub recorrer(ByVal Oneitem As System.Windows.Forms.ToolStripMenuItem, ByVal nivelpadre As Integer)

        Try
            Dim vncitem As ToolStripMenuItem
            Dim objectsub As Object
            For Each objectsub In Oneitem.DropDownItems

                vncitem = TryCast(objectsub, ToolStripMenuItem)
                If Not vncitem Is Nothing Then

                    If vncitem.Tag = "Salir" Then
                        vncitem.Visible = True
                    Else
                        vncitem.Visible = False
                    End If

                    'Execute recursively to look for more menu items
                    Try
                        ' Recursion descends only into items that have children, so leaf items end
                        ' the walk.
                        If Not vncitem.DropDownItems.Count <= 0 Then
                            recorrer(vncitem, nivelpadre + 1)
                        End If
                    Catch ex As Exception

                    End Try

                End If

            Next

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Permission pass: each top-level item whose Tag passes tiene_permiso for the user becomes
    ''' visible, and then its submenus are checked. tag keeps the item being processed, so the error
    ''' message names where the loop stopped.
    ''' </summary>
    Private Sub cargarOpcionesDeMenu(ByVal nombreUsuario As String)

        Dim tag As String = ""
        Try


            contadorItems = 0
            Dim dalusuario As New Servicios.dataAccessHandler.DALUSUARIO
            Dim oneitem As ToolStripMenuItem

            For Each oneitem In MenuStrip1.Items

                tag = oneitem.Tag
                ' A denied item keeps the visibility the hide pass gave it, because this branch
                ' never sets Visible to False.
                If dalusuario.tiene_permiso(nombreUsuario, oneitem.Tag) Then
                    oneitem.Visible = True
                End If

                recorrer(nombreUsuario, oneitem, 1, contadorItems)

            Next

        Catch ex As Exception
            MessageBox.Show("cargaropcionesdemenu: " + nombreUsuario + " " + tag + " -->" + ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Same walk as the hide pass, but with a permission check per item. An item whose Tag is empty
    ''' or Nothing has Len 0, so it is neither shown nor descended into, and its whole subtree keeps
    ''' the hide-pass visibility.
    ''' </summary>
    Private Sub recorrer(ByVal nombreusuario As String, ByVal Oneitem As System.Windows.Forms.ToolStripMenuItem, ByVal nivelpadre As Integer, ByVal padre As Integer)

        Try
            Dim vncitem As ToolStripMenuItem
            Dim objectsub As Object
            For Each objectsub In Oneitem.DropDownItems

                vncitem = TryCast(objectsub, ToolStripMenuItem)
                If Not vncitem Is Nothing Then
                    ' A new DALUSUARIO is created for every submenu item, giving one permission
                    ' lookup per tagged item.
                    Dim dal As New Servicios.dataAccessHandler.DALUSUARIO
                    If Len(vncitem.Tag) > 0 Then
                        'si posee permiso
                        If dal.tiene_permiso(nombreusuario, vncitem.Tag) Then
                            vncitem.Visible = True

                        End If

                        'Execute recursively to look for more menu items
                        Try
                            ' Children are checked even when the parent was denied, so a permitted
                            ' child can be made visible under a hidden parent.
                            If Not vncitem.DropDownItems.Count <= 0 Then
                                recorrer(nombreusuario, vncitem, nivelpadre + 1, contadorItems)
                            End If
                        Catch ex As Exception
                            ' The rethrow lands in this call's outer Catch. That shows a
                            ' "recorer:" message and stops scanning the remaining siblings at this
                            ' level.
                            Throw
                        End Try
                    End If

                End If

            Next

        Catch ex As Exception
            MessageBox.Show("recorer: " + ex.Message)

        End Try

    End Sub
    ''' <summary>
    ''' Has no Handles clause; Load attaches it to the panel's register button. It opens the online
    ''' registration form through gbWinWeb.
    ''' </summary>
    Private Sub registrarPrograma_Click(sender As Object, e As EventArgs)
        gbWinWeb("https://forms.zohopublic.com/<ACCOUNT_ID>/form/FendeTec/formperma/<FORM_ID>")

    End Sub

    'apartado dedicado a la gestión de la catalogacion por temas CDU

    Private Sub llenaListaCDU()

        ' The root entry gets Codigo "0" and parentID "999999", both stored as text because the
        ' properties are strings. Every loaded entry later gets parentID "0", so all of them hang
        ' directly under Root.
        Dim actual As New CDU
        actual.parentID = 999999
        actual.Codigo = 0
        actual.descripcion = "Root"
        listaCDU.Add(actual)

        Try
            Dim dal As New Servicios.dataAccessHandler.DALCDU
            ' NUCO becomes Codigo and MATE becomes descripcion. If listaCDU throws, the message
            ' appears after Root was already added, so the list then holds only Root.
            Dim lista As List(Of datos.CDU) = dal.listaCDU(1).ToList
            For Each one As datos.CDU In lista
                actual = New CDU
                actual.parentID = 0

                actual.Codigo = one.NUCO
                actual.descripcion = one.MATE

                listaCDU.Add(actual)

            Next
        Catch ex As Exception
            MessageBox.Show("llenaListaCDU: " + ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Passes the connection details to the courses form. titulo is set before ShowDialog, so the
    ''' form opens with it.
    ''' </summary>
    Private Sub CursosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CursosToolStripMenuItem.Click
        Dim oFormaMaestroCursos As New FormaMaestroCursos(datasource, password)
        oFormaMaestroCursos.StartPosition = FormStartPosition.CenterParent
        oFormaMaestroCursos.titulo = "Cursos"
        oFormaMaestroCursos.ShowDialog()
    End Sub

    Private Sub MaestroDeReferenciasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaestroDeReferenciasToolStripMenuItem.Click
        Dim FormaMaestroReferencias1 As New FormaMaestroReferencias()
        FormaMaestroReferencias1.StartPosition = FormStartPosition.CenterParent
        FormaMaestroReferencias1.titulo = "Referencias"
        FormaMaestroReferencias1.ShowDialog()
    End Sub

    Private Sub GénerosCinematográficosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GénerosCinematográficosToolStripMenuItem.Click
        ' FormaGeneros serves four menu entries. Each passes its own first argument (1 to 4) and
        ' caption; nothing else differs.
        Dim FormaGeneros1 As New FormaGeneros(1, "Generos Cinematográficos")
        FormaGeneros1.StartPosition = FormStartPosition.CenterParent
        FormaGeneros1.titulo = "Generos Cinematográficos"
        FormaGeneros1.ShowDialog()
    End Sub

    Private Sub AcercaDeGBWinToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AcercaDeGBWinToolStripMenuItem.Click
        Dim sw As New FormaAbout
        sw.StartPosition = FormStartPosition.CenterParent
        sw.ShowDialog()
    End Sub

    Private Sub GénerosLiterariosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GénerosLiterariosToolStripMenuItem.Click
        Dim FormaGeneros1 As New FormaGeneros(2, "Generos Literarios")
        FormaGeneros1.StartPosition = FormStartPosition.CenterParent
        FormaGeneros1.titulo = "Generos Literarios"
        FormaGeneros1.ShowDialog()
    End Sub

    Private Sub GénerosMusicalesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GénerosMusicalesToolStripMenuItem.Click
        Dim FormaGeneros1 As New FormaGeneros(3, "Generos Musicales")
        FormaGeneros1.StartPosition = FormStartPosition.CenterParent
        FormaGeneros1.titulo = "Generos Musicales"
        FormaGeneros1.ShowDialog()
    End Sub

    Private Sub FormátosGráficosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FormátosGráficosToolStripMenuItem.Click
        Dim FormaFormatos1 As New FormaFormatos()
        FormaFormatos1.StartPosition = FormStartPosition.CenterParent
        FormaFormatos1.titulo = "Formatos Gráficos"
        FormaFormatos1.ShowDialog()
    End Sub

    Private Sub IdiomasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IdiomasToolStripMenuItem.Click
        Dim FormaIdiomas1 As New FormaIdiomas()
        FormaIdiomas1.StartPosition = FormStartPosition.CenterParent
        FormaIdiomas1.titulo = "Idiomas"
        FormaIdiomas1.ShowDialog()
    End Sub

    Private Sub PublicacionesPeriódicasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PublicacionesPeriódicasToolStripMenuItem.Click
        Dim FormaGeneros1 As New FormaGeneros(4, "Periodicidad de Publicaciones")
        FormaGeneros1.StartPosition = FormStartPosition.CenterParent
        FormaGeneros1.titulo = "Periodicidad"
        FormaGeneros1.ShowDialog()
    End Sub

    Private Sub PersonasAdecuadasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PersonasAdecuadasToolStripMenuItem.Click
        Dim FormaPersonasAdecuadas1 As New FormaPersonasAdecuadas()
        FormaPersonasAdecuadas1.StartPosition = FormStartPosition.CenterParent
        FormaPersonasAdecuadas1.titulo = "Mantenimiento de Calificaciones"
        FormaPersonasAdecuadas1.ShowDialog()
    End Sub

    Private Sub CDUToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CDUToolStripMenuItem1.Click
        Dim FormaCDU1 As New FormaCDU(datasource, password)
        FormaCDU1.StartPosition = FormStartPosition.CenterParent
        FormaCDU1.titulo = "Mantenimiento de CDU"
        FormaCDU1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only if attached elsewhere. It shows the Formprueba
    ''' default instance.
    ''' </summary>
    Private Sub PruebaToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Formprueba.ShowDialog()
    End Sub

    Private Sub ParámetrosDeConexionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParámetrosDeConexionToolStripMenuItem.Click
        Dim FormaParametrosConexion1 As New FormaParametrosConexion()
        FormaParametrosConexion1.StartPosition = FormStartPosition.CenterParent
        FormaParametrosConexion1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the book form on the latest catalogue entry. Example: proximo returns 120, so uNulib
    ''' becomes 119 and CargarDatos(119) fills the form. If proximo is 0 or less, uNulib stays 0 and
    ''' the form opens with no data loaded.
    ''' </summary>
    Private Sub CatalogarCtrlCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CatalogarCtrlCToolStripMenuItem.Click
        Try

            'obtiene el proximo numero identificador que corresponde a esta entrada de libro en el catalogo
            Dim dalcatalogo As New Servicios.dataAccessHandler.DALlIBROS
            Dim proximo As Long
            proximo = dalcatalogo.proximo
            Dim uNulib As Double = 0
            If proximo > 0 Then
                ' The proximo property is read again here rather than reusing the local value.
                uNulib = CLng(dalcatalogo.proximo) - 1
            End If
            Dim FormaLibros1 As New FormaLibros
            FormaLibros1.StartPosition = FormStartPosition.CenterParent

            FormaLibros1.Nuli = uNulib
            ' modificando is set before CargarDatos runs, and catalogar after it. Both are True
            ' when the dialog opens.
            FormaLibros1.modificando = True
            If uNulib <> 0 Then
                FormaLibros1.CargarDatos(uNulib)
            End If
            FormaLibros1.catalogar = True
            FormaLibros1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show("CatalogarCtrlCToolStripMenuItem:" + ex.Message)
        End Try

    End Sub

End Class
