Partial Class FormaMenuPrincipal
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar  utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormaMenuPrincipal))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ConfiguraciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConsultarFicherosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BuscarElCatalogoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DevolverPréstamosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RenovarPréstamosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ProcesoRápidoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PréstamosPorAulaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PréstamosPorFechaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.LibroDeRegistroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.CatálogoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrestamosAUnSocioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncorporacionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReservasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesiderataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListadoDeLaCDUToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CDUToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MateriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SociosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlfabéticoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConPréstamosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RenovarCuotaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CumpleañosDelMesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MantenimientoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CatalogarCtrlCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModificarCatálogoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.MaestroDeReferenciasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.CursosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.GénerosCinematográficosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GénerosLiterariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GénerosMusicalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.FormátosGráficosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IdiomasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PublicacionesPeriódicasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PersonasAdecuadasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.AltaDeSociosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModificaciónDatosASociosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.CDUToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImprimirFichasYTejuelosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MarcarYDesmarcarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirFichasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirTejuelosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirCarnetsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirCódigoDeBarrasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformaciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisualizarMarcadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstadísticasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MásPrestadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SociosConMásPréstamosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClaseConMásPréstamosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.EstadísticaAnualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstadísticaMensualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.HistóricoDeUnSocioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HistóricoDeUnDocumentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReclamacionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AñadirModelosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModificarModelosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.UnSocioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TodosLosSociosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnCursoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TodosLosCursosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HerramientasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BarraDeBotonesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeleccionarImpresoraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.respaldarBaseDeDatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RepararCatálogoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.ParámetrosDeGBWinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.NuevoUsuarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModificarUsuariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.EmailATodosLosSociosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParámetrosDeConexionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.InstalaciónDeFuentesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContenidoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GbWinEnLaWebToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.AcercaDeGBWinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.InformaciónDeLaBibliotecaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CrearDatosDePruebaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PRUEBAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.PaneldeBotones1 = New FendeTec.PaneldeBotones()
        Me.StatusStrip2 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.StatusStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConfiguraciónToolStripMenuItem, Me.ListadosToolStripMenuItem, Me.MantenimientoToolStripMenuItem, Me.EstadísticasToolStripMenuItem, Me.ReclamacionesToolStripMenuItem, Me.HerramientasToolStripMenuItem, Me.AyudaToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(876, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Tag = "Gestion"
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ConfiguraciónToolStripMenuItem
        '
        Me.ConfiguraciónToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConsultarFicherosToolStripMenuItem, Me.BuscarElCatalogoToolStripMenuItem, Me.ToolStripSeparator1, Me.DevolverPréstamosToolStripMenuItem, Me.RenovarPréstamosToolStripMenuItem, Me.ToolStripSeparator2, Me.ProcesoRápidoToolStripMenuItem, Me.ToolStripSeparator3, Me.SalirToolStripMenuItem})
        Me.ConfiguraciónToolStripMenuItem.Name = "ConfiguraciónToolStripMenuItem"
        Me.ConfiguraciónToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.ConfiguraciónToolStripMenuItem.Tag = "Gestion"
        Me.ConfiguraciónToolStripMenuItem.Text = "Gestión"
        '
        'ConsultarFicherosToolStripMenuItem
        '
        Me.ConsultarFicherosToolStripMenuItem.Name = "ConsultarFicherosToolStripMenuItem"
        Me.ConsultarFicherosToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.ConsultarFicherosToolStripMenuItem.Tag = "Consultar Ficheros"
        Me.ConsultarFicherosToolStripMenuItem.Text = "&Consultar Ficheros"
        '
        'BuscarElCatalogoToolStripMenuItem
        '
        Me.BuscarElCatalogoToolStripMenuItem.Name = "BuscarElCatalogoToolStripMenuItem"
        Me.BuscarElCatalogoToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.BuscarElCatalogoToolStripMenuItem.Tag = "Buscar Catalogo"
        Me.BuscarElCatalogoToolStripMenuItem.Text = "&Buscar en el catalogo         Ctrl+F"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(243, 6)
        '
        'DevolverPréstamosToolStripMenuItem
        '
        Me.DevolverPréstamosToolStripMenuItem.Name = "DevolverPréstamosToolStripMenuItem"
        Me.DevolverPréstamosToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.DevolverPréstamosToolStripMenuItem.Tag = "Devolver Prestamo"
        Me.DevolverPréstamosToolStripMenuItem.Text = "Devolver Préstamos"
        '
        'RenovarPréstamosToolStripMenuItem
        '
        Me.RenovarPréstamosToolStripMenuItem.Name = "RenovarPréstamosToolStripMenuItem"
        Me.RenovarPréstamosToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.RenovarPréstamosToolStripMenuItem.Tag = "Renovar Prestamo"
        Me.RenovarPréstamosToolStripMenuItem.Text = "Renovar Préstamos"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(243, 6)
        '
        'ProcesoRápidoToolStripMenuItem
        '
        Me.ProcesoRápidoToolStripMenuItem.Name = "ProcesoRápidoToolStripMenuItem"
        Me.ProcesoRápidoToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.ProcesoRápidoToolStripMenuItem.Tag = "Proceso Rapido"
        Me.ProcesoRápidoToolStripMenuItem.Text = "Proceso Rápido"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(243, 6)
        '
        'SalirToolStripMenuItem
        '
        Me.SalirToolStripMenuItem.Name = "SalirToolStripMenuItem"
        Me.SalirToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.SalirToolStripMenuItem.Tag = "Salir"
        Me.SalirToolStripMenuItem.Text = "Salir                                      Alt+F4"
        '
        'ListadosToolStripMenuItem
        '
        Me.ListadosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PréstamosPorAulaToolStripMenuItem, Me.PréstamosPorFechaToolStripMenuItem, Me.ToolStripSeparator4, Me.LibroDeRegistroToolStripMenuItem, Me.ToolStripSeparator5, Me.CatálogoToolStripMenuItem, Me.PrestamosAUnSocioToolStripMenuItem, Me.IncorporacionesToolStripMenuItem, Me.ReservasToolStripMenuItem, Me.DesiderataToolStripMenuItem, Me.ToolStripSeparator6, Me.ListadoDeLaCDUToolStripMenuItem, Me.SociosToolStripMenuItem})
        Me.ListadosToolStripMenuItem.Name = "ListadosToolStripMenuItem"
        Me.ListadosToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.ListadosToolStripMenuItem.Tag = "Listados"
        Me.ListadosToolStripMenuItem.Text = "Listados"
        '
        'PréstamosPorAulaToolStripMenuItem
        '
        Me.PréstamosPorAulaToolStripMenuItem.Name = "PréstamosPorAulaToolStripMenuItem"
        Me.PréstamosPorAulaToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.PréstamosPorAulaToolStripMenuItem.Tag = "Prestamos por Aula"
        Me.PréstamosPorAulaToolStripMenuItem.Text = "Préstamos por Aula"
        '
        'PréstamosPorFechaToolStripMenuItem
        '
        Me.PréstamosPorFechaToolStripMenuItem.Name = "PréstamosPorFechaToolStripMenuItem"
        Me.PréstamosPorFechaToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.PréstamosPorFechaToolStripMenuItem.Tag = "Prestamos por Fecha"
        Me.PréstamosPorFechaToolStripMenuItem.Text = "Préstamos por Fecha"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(184, 6)
        '
        'LibroDeRegistroToolStripMenuItem
        '
        Me.LibroDeRegistroToolStripMenuItem.Name = "LibroDeRegistroToolStripMenuItem"
        Me.LibroDeRegistroToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.LibroDeRegistroToolStripMenuItem.Tag = "Registro de Libro"
        Me.LibroDeRegistroToolStripMenuItem.Text = "Libro de Registro"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(184, 6)
        '
        'CatálogoToolStripMenuItem
        '
        Me.CatálogoToolStripMenuItem.Name = "CatálogoToolStripMenuItem"
        Me.CatálogoToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.CatálogoToolStripMenuItem.Tag = "Catalogo"
        Me.CatálogoToolStripMenuItem.Text = "Catálogo"
        '
        'PrestamosAUnSocioToolStripMenuItem
        '
        Me.PrestamosAUnSocioToolStripMenuItem.Name = "PrestamosAUnSocioToolStripMenuItem"
        Me.PrestamosAUnSocioToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.PrestamosAUnSocioToolStripMenuItem.Tag = "Prestamos un Socio"
        Me.PrestamosAUnSocioToolStripMenuItem.Text = "Prestamos a un Socio"
        '
        'IncorporacionesToolStripMenuItem
        '
        Me.IncorporacionesToolStripMenuItem.Name = "IncorporacionesToolStripMenuItem"
        Me.IncorporacionesToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.IncorporacionesToolStripMenuItem.Tag = "Incorporaciones"
        Me.IncorporacionesToolStripMenuItem.Text = "Incorporaciones"
        '
        'ReservasToolStripMenuItem
        '
        Me.ReservasToolStripMenuItem.Name = "ReservasToolStripMenuItem"
        Me.ReservasToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.ReservasToolStripMenuItem.Tag = "Reservas"
        Me.ReservasToolStripMenuItem.Text = "Reservas"
        '
        'DesiderataToolStripMenuItem
        '
        Me.DesiderataToolStripMenuItem.Name = "DesiderataToolStripMenuItem"
        Me.DesiderataToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.DesiderataToolStripMenuItem.Tag = "Desiderata"
        Me.DesiderataToolStripMenuItem.Text = "Desiderata"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(184, 6)
        '
        'ListadoDeLaCDUToolStripMenuItem
        '
        Me.ListadoDeLaCDUToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CDUToolStripMenuItem, Me.MateriaToolStripMenuItem})
        Me.ListadoDeLaCDUToolStripMenuItem.Name = "ListadoDeLaCDUToolStripMenuItem"
        Me.ListadoDeLaCDUToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.ListadoDeLaCDUToolStripMenuItem.Tag = "Listado CDU"
        Me.ListadoDeLaCDUToolStripMenuItem.Text = "Listado de la CDU"
        '
        'CDUToolStripMenuItem
        '
        Me.CDUToolStripMenuItem.Name = "CDUToolStripMenuItem"
        Me.CDUToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.CDUToolStripMenuItem.Tag = "Imprimir por CDU"
        Me.CDUToolStripMenuItem.Text = "CDU"
        '
        'MateriaToolStripMenuItem
        '
        Me.MateriaToolStripMenuItem.Name = "MateriaToolStripMenuItem"
        Me.MateriaToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.MateriaToolStripMenuItem.Tag = "Imprimir CDU por Materia"
        Me.MateriaToolStripMenuItem.Text = "Materia"
        '
        'SociosToolStripMenuItem
        '
        Me.SociosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlfabéticoToolStripMenuItem, Me.ConPréstamosToolStripMenuItem, Me.RenovarCuotaToolStripMenuItem, Me.CumpleañosDelMesToolStripMenuItem})
        Me.SociosToolStripMenuItem.Name = "SociosToolStripMenuItem"
        Me.SociosToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.SociosToolStripMenuItem.Tag = "Socios"
        Me.SociosToolStripMenuItem.Text = "Socios"
        '
        'AlfabéticoToolStripMenuItem
        '
        Me.AlfabéticoToolStripMenuItem.Name = "AlfabéticoToolStripMenuItem"
        Me.AlfabéticoToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.AlfabéticoToolStripMenuItem.Tag = "Socios alfabetico"
        Me.AlfabéticoToolStripMenuItem.Text = "Alfabético"
        '
        'ConPréstamosToolStripMenuItem
        '
        Me.ConPréstamosToolStripMenuItem.Name = "ConPréstamosToolStripMenuItem"
        Me.ConPréstamosToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.ConPréstamosToolStripMenuItem.Tag = "Socios con prestamo"
        Me.ConPréstamosToolStripMenuItem.Text = "Con préstamos"
        '
        'RenovarCuotaToolStripMenuItem
        '
        Me.RenovarCuotaToolStripMenuItem.Name = "RenovarCuotaToolStripMenuItem"
        Me.RenovarCuotaToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.RenovarCuotaToolStripMenuItem.Tag = "Socios por renovar cuota"
        Me.RenovarCuotaToolStripMenuItem.Text = "Renovar Cuota"
        '
        'CumpleañosDelMesToolStripMenuItem
        '
        Me.CumpleañosDelMesToolStripMenuItem.Name = "CumpleañosDelMesToolStripMenuItem"
        Me.CumpleañosDelMesToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.CumpleañosDelMesToolStripMenuItem.Tag = "Cumpleaños del mes"
        Me.CumpleañosDelMesToolStripMenuItem.Text = "Cumpleaños del Mes"
        '
        'MantenimientoToolStripMenuItem
        '
        Me.MantenimientoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CatalogarCtrlCToolStripMenuItem, Me.ModificarCatálogoToolStripMenuItem, Me.ToolStripSeparator7, Me.MaestroDeReferenciasToolStripMenuItem, Me.ToolStripSeparator8, Me.CursosToolStripMenuItem, Me.ToolStripSeparator9, Me.GénerosCinematográficosToolStripMenuItem, Me.GénerosLiterariosToolStripMenuItem, Me.GénerosMusicalesToolStripMenuItem, Me.ToolStripSeparator10, Me.FormátosGráficosToolStripMenuItem, Me.IdiomasToolStripMenuItem, Me.PublicacionesPeriódicasToolStripMenuItem, Me.PersonasAdecuadasToolStripMenuItem, Me.ToolStripSeparator11, Me.AltaDeSociosToolStripMenuItem, Me.ModificaciónDatosASociosToolStripMenuItem, Me.ToolStripSeparator12, Me.CDUToolStripMenuItem1, Me.ToolStripSeparator13, Me.ImprimirFichasYTejuelosToolStripMenuItem})
        Me.MantenimientoToolStripMenuItem.Name = "MantenimientoToolStripMenuItem"
        Me.MantenimientoToolStripMenuItem.Size = New System.Drawing.Size(101, 20)
        Me.MantenimientoToolStripMenuItem.Tag = "Mantenimiento"
        Me.MantenimientoToolStripMenuItem.Text = "Mantenimiento"
        '
        'CatalogarCtrlCToolStripMenuItem
        '
        Me.CatalogarCtrlCToolStripMenuItem.Name = "CatalogarCtrlCToolStripMenuItem"
        Me.CatalogarCtrlCToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.CatalogarCtrlCToolStripMenuItem.Tag = "Catalogar"
        Me.CatalogarCtrlCToolStripMenuItem.Text = "&Catalogar         Ctrl+C"
        '
        'ModificarCatálogoToolStripMenuItem
        '
        Me.ModificarCatálogoToolStripMenuItem.Name = "ModificarCatálogoToolStripMenuItem"
        Me.ModificarCatálogoToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.ModificarCatálogoToolStripMenuItem.Tag = "Modificar Catalogo"
        Me.ModificarCatálogoToolStripMenuItem.Text = "&Modificar Catálogo"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(219, 6)
        '
        'MaestroDeReferenciasToolStripMenuItem
        '
        Me.MaestroDeReferenciasToolStripMenuItem.Name = "MaestroDeReferenciasToolStripMenuItem"
        Me.MaestroDeReferenciasToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.MaestroDeReferenciasToolStripMenuItem.Tag = "Referencias"
        Me.MaestroDeReferenciasToolStripMenuItem.Text = "Maestro de Referencias"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(219, 6)
        '
        'CursosToolStripMenuItem
        '
        Me.CursosToolStripMenuItem.Name = "CursosToolStripMenuItem"
        Me.CursosToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.CursosToolStripMenuItem.Tag = "Cursos"
        Me.CursosToolStripMenuItem.Text = "Cursos"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(219, 6)
        '
        'GénerosCinematográficosToolStripMenuItem
        '
        Me.GénerosCinematográficosToolStripMenuItem.Name = "GénerosCinematográficosToolStripMenuItem"
        Me.GénerosCinematográficosToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.GénerosCinematográficosToolStripMenuItem.Tag = "GenerosCinematograficos"
        Me.GénerosCinematográficosToolStripMenuItem.Text = "Géneros Cinematográficos"
        '
        'GénerosLiterariosToolStripMenuItem
        '
        Me.GénerosLiterariosToolStripMenuItem.Name = "GénerosLiterariosToolStripMenuItem"
        Me.GénerosLiterariosToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.GénerosLiterariosToolStripMenuItem.Tag = "Generos Literarios"
        Me.GénerosLiterariosToolStripMenuItem.Text = "Géneros Literarios"
        '
        'GénerosMusicalesToolStripMenuItem
        '
        Me.GénerosMusicalesToolStripMenuItem.Name = "GénerosMusicalesToolStripMenuItem"
        Me.GénerosMusicalesToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.GénerosMusicalesToolStripMenuItem.Tag = "Generos Musicales"
        Me.GénerosMusicalesToolStripMenuItem.Text = "Géneros Musicales"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(219, 6)
        '
        'FormátosGráficosToolStripMenuItem
        '
        Me.FormátosGráficosToolStripMenuItem.Name = "FormátosGráficosToolStripMenuItem"
        Me.FormátosGráficosToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.FormátosGráficosToolStripMenuItem.Tag = "Formatos Graficos"
        Me.FormátosGráficosToolStripMenuItem.Text = "Formátos Gráficos"
        '
        'IdiomasToolStripMenuItem
        '
        Me.IdiomasToolStripMenuItem.Name = "IdiomasToolStripMenuItem"
        Me.IdiomasToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.IdiomasToolStripMenuItem.Tag = "Idiomas"
        Me.IdiomasToolStripMenuItem.Text = "Idiomas"
        '
        'PublicacionesPeriódicasToolStripMenuItem
        '
        Me.PublicacionesPeriódicasToolStripMenuItem.Name = "PublicacionesPeriódicasToolStripMenuItem"
        Me.PublicacionesPeriódicasToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.PublicacionesPeriódicasToolStripMenuItem.Tag = "Publicaciones Periodicas"
        Me.PublicacionesPeriódicasToolStripMenuItem.Text = "Publicaciones Periódicas"
        '
        'PersonasAdecuadasToolStripMenuItem
        '
        Me.PersonasAdecuadasToolStripMenuItem.Name = "PersonasAdecuadasToolStripMenuItem"
        Me.PersonasAdecuadasToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.PersonasAdecuadasToolStripMenuItem.Tag = "Personas adecuadas"
        Me.PersonasAdecuadasToolStripMenuItem.Text = "Personas Adecuadas"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(219, 6)
        '
        'AltaDeSociosToolStripMenuItem
        '
        Me.AltaDeSociosToolStripMenuItem.Name = "AltaDeSociosToolStripMenuItem"
        Me.AltaDeSociosToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.AltaDeSociosToolStripMenuItem.Tag = "Alta de Socio"
        Me.AltaDeSociosToolStripMenuItem.Text = "Alta de Socios"
        '
        'ModificaciónDatosASociosToolStripMenuItem
        '
        Me.ModificaciónDatosASociosToolStripMenuItem.Name = "ModificaciónDatosASociosToolStripMenuItem"
        Me.ModificaciónDatosASociosToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.ModificaciónDatosASociosToolStripMenuItem.Tag = "Modificar Socio"
        Me.ModificaciónDatosASociosToolStripMenuItem.Text = "Modificación datos a Socios"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(219, 6)
        '
        'CDUToolStripMenuItem1
        '
        Me.CDUToolStripMenuItem1.Name = "CDUToolStripMenuItem1"
        Me.CDUToolStripMenuItem1.Size = New System.Drawing.Size(222, 22)
        Me.CDUToolStripMenuItem1.Tag = "CDU"
        Me.CDUToolStripMenuItem1.Text = "CDU"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(219, 6)
        '
        'ImprimirFichasYTejuelosToolStripMenuItem
        '
        Me.ImprimirFichasYTejuelosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MarcarYDesmarcarToolStripMenuItem, Me.ImprimirFichasToolStripMenuItem, Me.ImprimirTejuelosToolStripMenuItem, Me.ImprimirCarnetsToolStripMenuItem, Me.ImprimirCódigoDeBarrasToolStripMenuItem, Me.InformaciónToolStripMenuItem, Me.VisualizarMarcadosToolStripMenuItem})
        Me.ImprimirFichasYTejuelosToolStripMenuItem.Name = "ImprimirFichasYTejuelosToolStripMenuItem"
        Me.ImprimirFichasYTejuelosToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.ImprimirFichasYTejuelosToolStripMenuItem.Tag = "Imprimir Fichas y tejuelos"
        Me.ImprimirFichasYTejuelosToolStripMenuItem.Text = "Imprimir Fichas y Tejuelos"
        '
        'MarcarYDesmarcarToolStripMenuItem
        '
        Me.MarcarYDesmarcarToolStripMenuItem.Name = "MarcarYDesmarcarToolStripMenuItem"
        Me.MarcarYDesmarcarToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.MarcarYDesmarcarToolStripMenuItem.Tag = "Marcar Desmarcar"
        Me.MarcarYDesmarcarToolStripMenuItem.Text = "Marcar y Desmarcar"
        '
        'ImprimirFichasToolStripMenuItem
        '
        Me.ImprimirFichasToolStripMenuItem.Name = "ImprimirFichasToolStripMenuItem"
        Me.ImprimirFichasToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.ImprimirFichasToolStripMenuItem.Tag = "Imprimir Fichas"
        Me.ImprimirFichasToolStripMenuItem.Text = "Imprimir Fichas"
        '
        'ImprimirTejuelosToolStripMenuItem
        '
        Me.ImprimirTejuelosToolStripMenuItem.Name = "ImprimirTejuelosToolStripMenuItem"
        Me.ImprimirTejuelosToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.ImprimirTejuelosToolStripMenuItem.Tag = "Imprimir Tejuelos"
        Me.ImprimirTejuelosToolStripMenuItem.Text = "Imprimir Tejuelos"
        '
        'ImprimirCarnetsToolStripMenuItem
        '
        Me.ImprimirCarnetsToolStripMenuItem.Name = "ImprimirCarnetsToolStripMenuItem"
        Me.ImprimirCarnetsToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.ImprimirCarnetsToolStripMenuItem.Tag = "Imprimir carnets"
        Me.ImprimirCarnetsToolStripMenuItem.Text = "Imprimir Carnets"
        '
        'ImprimirCódigoDeBarrasToolStripMenuItem
        '
        Me.ImprimirCódigoDeBarrasToolStripMenuItem.Name = "ImprimirCódigoDeBarrasToolStripMenuItem"
        Me.ImprimirCódigoDeBarrasToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.ImprimirCódigoDeBarrasToolStripMenuItem.Tag = "Imprimir Código de Barras"
        Me.ImprimirCódigoDeBarrasToolStripMenuItem.Text = "Imprimir Código de Barras"
        '
        'InformaciónToolStripMenuItem
        '
        Me.InformaciónToolStripMenuItem.Name = "InformaciónToolStripMenuItem"
        Me.InformaciónToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.InformaciónToolStripMenuItem.Tag = "Informacion"
        Me.InformaciónToolStripMenuItem.Text = "Información"
        '
        'VisualizarMarcadosToolStripMenuItem
        '
        Me.VisualizarMarcadosToolStripMenuItem.Name = "VisualizarMarcadosToolStripMenuItem"
        Me.VisualizarMarcadosToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.VisualizarMarcadosToolStripMenuItem.Tag = "Visualizar marcados"
        Me.VisualizarMarcadosToolStripMenuItem.Text = "Visualizar marcados"
        '
        'EstadísticasToolStripMenuItem
        '
        Me.EstadísticasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MásPrestadosToolStripMenuItem, Me.SociosConMásPréstamosToolStripMenuItem, Me.ClaseConMásPréstamosToolStripMenuItem, Me.ToolStripSeparator14, Me.EstadísticaAnualToolStripMenuItem, Me.EstadísticaMensualToolStripMenuItem, Me.ToolStripSeparator15, Me.HistóricoDeUnSocioToolStripMenuItem, Me.HistóricoDeUnDocumentoToolStripMenuItem})
        Me.EstadísticasToolStripMenuItem.Name = "EstadísticasToolStripMenuItem"
        Me.EstadísticasToolStripMenuItem.Size = New System.Drawing.Size(79, 20)
        Me.EstadísticasToolStripMenuItem.Tag = "Estadisticas"
        Me.EstadísticasToolStripMenuItem.Text = "Estadísticas"
        '
        'MásPrestadosToolStripMenuItem
        '
        Me.MásPrestadosToolStripMenuItem.Name = "MásPrestadosToolStripMenuItem"
        Me.MásPrestadosToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.MásPrestadosToolStripMenuItem.Tag = "Mas prestados"
        Me.MásPrestadosToolStripMenuItem.Text = "Más prestados"
        '
        'SociosConMásPréstamosToolStripMenuItem
        '
        Me.SociosConMásPréstamosToolStripMenuItem.Name = "SociosConMásPréstamosToolStripMenuItem"
        Me.SociosConMásPréstamosToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.SociosConMásPréstamosToolStripMenuItem.Tag = "Socios con mas prestamos"
        Me.SociosConMásPréstamosToolStripMenuItem.Text = "Socios con más préstamos"
        '
        'ClaseConMásPréstamosToolStripMenuItem
        '
        Me.ClaseConMásPréstamosToolStripMenuItem.Name = "ClaseConMásPréstamosToolStripMenuItem"
        Me.ClaseConMásPréstamosToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.ClaseConMásPréstamosToolStripMenuItem.Tag = "Clase con mas prestamos"
        Me.ClaseConMásPréstamosToolStripMenuItem.Text = "Clase con más préstamos"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(218, 6)
        '
        'EstadísticaAnualToolStripMenuItem
        '
        Me.EstadísticaAnualToolStripMenuItem.Name = "EstadísticaAnualToolStripMenuItem"
        Me.EstadísticaAnualToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.EstadísticaAnualToolStripMenuItem.Tag = "Estadistica anual"
        Me.EstadísticaAnualToolStripMenuItem.Text = "Estadística Anual"
        '
        'EstadísticaMensualToolStripMenuItem
        '
        Me.EstadísticaMensualToolStripMenuItem.Name = "EstadísticaMensualToolStripMenuItem"
        Me.EstadísticaMensualToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.EstadísticaMensualToolStripMenuItem.Tag = "Estadistica mensual"
        Me.EstadísticaMensualToolStripMenuItem.Text = "Estadística Mensual"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(218, 6)
        '
        'HistóricoDeUnSocioToolStripMenuItem
        '
        Me.HistóricoDeUnSocioToolStripMenuItem.Name = "HistóricoDeUnSocioToolStripMenuItem"
        Me.HistóricoDeUnSocioToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.HistóricoDeUnSocioToolStripMenuItem.Tag = "Historico un socio"
        Me.HistóricoDeUnSocioToolStripMenuItem.Text = "Histórico de un Socio"
        '
        'HistóricoDeUnDocumentoToolStripMenuItem
        '
        Me.HistóricoDeUnDocumentoToolStripMenuItem.Name = "HistóricoDeUnDocumentoToolStripMenuItem"
        Me.HistóricoDeUnDocumentoToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.HistóricoDeUnDocumentoToolStripMenuItem.Tag = "Historico de un documento"
        Me.HistóricoDeUnDocumentoToolStripMenuItem.Text = "Histórico de un Documento"
        '
        'ReclamacionesToolStripMenuItem
        '
        Me.ReclamacionesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AñadirModelosToolStripMenuItem, Me.ModificarModelosToolStripMenuItem, Me.ToolStripSeparator16, Me.UnSocioToolStripMenuItem, Me.TodosLosSociosToolStripMenuItem, Me.UnCursoToolStripMenuItem, Me.TodosLosCursosToolStripMenuItem})
        Me.ReclamacionesToolStripMenuItem.Name = "ReclamacionesToolStripMenuItem"
        Me.ReclamacionesToolStripMenuItem.Size = New System.Drawing.Size(98, 20)
        Me.ReclamacionesToolStripMenuItem.Tag = "Reclamaciones"
        Me.ReclamacionesToolStripMenuItem.Text = "Reclamaciones"
        '
        'AñadirModelosToolStripMenuItem
        '
        Me.AñadirModelosToolStripMenuItem.Name = "AñadirModelosToolStripMenuItem"
        Me.AñadirModelosToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.AñadirModelosToolStripMenuItem.Tag = "Añadir modelos"
        Me.AñadirModelosToolStripMenuItem.Text = "Añadir Modelos"
        '
        'ModificarModelosToolStripMenuItem
        '
        Me.ModificarModelosToolStripMenuItem.Name = "ModificarModelosToolStripMenuItem"
        Me.ModificarModelosToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.ModificarModelosToolStripMenuItem.Tag = "Modificar modelos"
        Me.ModificarModelosToolStripMenuItem.Text = "Modificar Modelos"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(171, 6)
        '
        'UnSocioToolStripMenuItem
        '
        Me.UnSocioToolStripMenuItem.Name = "UnSocioToolStripMenuItem"
        Me.UnSocioToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.UnSocioToolStripMenuItem.Tag = "Un socio"
        Me.UnSocioToolStripMenuItem.Text = "Un Socio"
        '
        'TodosLosSociosToolStripMenuItem
        '
        Me.TodosLosSociosToolStripMenuItem.Name = "TodosLosSociosToolStripMenuItem"
        Me.TodosLosSociosToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.TodosLosSociosToolStripMenuItem.Tag = "Todos los Socios"
        Me.TodosLosSociosToolStripMenuItem.Text = "Todos los Socios"
        '
        'UnCursoToolStripMenuItem
        '
        Me.UnCursoToolStripMenuItem.Name = "UnCursoToolStripMenuItem"
        Me.UnCursoToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.UnCursoToolStripMenuItem.Tag = "Un curso"
        Me.UnCursoToolStripMenuItem.Text = "Un Curso"
        '
        'TodosLosCursosToolStripMenuItem
        '
        Me.TodosLosCursosToolStripMenuItem.Name = "TodosLosCursosToolStripMenuItem"
        Me.TodosLosCursosToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.TodosLosCursosToolStripMenuItem.Tag = "Todos los Cursos"
        Me.TodosLosCursosToolStripMenuItem.Text = "Todos los Cursos"
        '
        'HerramientasToolStripMenuItem
        '
        Me.HerramientasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BarraDeBotonesToolStripMenuItem, Me.ToolStripSeparator17, Me.SeleccionarImpresoraToolStripMenuItem, Me.ToolStripSeparator18, Me.respaldarBaseDeDatosToolStripMenuItem, Me.RepararCatálogoToolStripMenuItem, Me.ToolStripSeparator19, Me.ParámetrosDeGBWinToolStripMenuItem, Me.ToolStripSeparator20, Me.NuevoUsuarioToolStripMenuItem, Me.ModificarUsuariosToolStripMenuItem, Me.ToolStripSeparator21, Me.EmailATodosLosSociosToolStripMenuItem, Me.ParámetrosDeConexionToolStripMenuItem, Me.ToolStripSeparator24, Me.InstalaciónDeFuentesToolStripMenuItem})
        Me.HerramientasToolStripMenuItem.Name = "HerramientasToolStripMenuItem"
        Me.HerramientasToolStripMenuItem.Size = New System.Drawing.Size(90, 20)
        Me.HerramientasToolStripMenuItem.Tag = "Herramientas"
        Me.HerramientasToolStripMenuItem.Text = "Herramientas"
        '
        'BarraDeBotonesToolStripMenuItem
        '
        Me.BarraDeBotonesToolStripMenuItem.Checked = True
        Me.BarraDeBotonesToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.BarraDeBotonesToolStripMenuItem.Name = "BarraDeBotonesToolStripMenuItem"
        Me.BarraDeBotonesToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.BarraDeBotonesToolStripMenuItem.Tag = "Barra de Botones"
        Me.BarraDeBotonesToolStripMenuItem.Text = "Barra de Botones"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(235, 6)
        '
        'SeleccionarImpresoraToolStripMenuItem
        '
        Me.SeleccionarImpresoraToolStripMenuItem.Name = "SeleccionarImpresoraToolStripMenuItem"
        Me.SeleccionarImpresoraToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.SeleccionarImpresoraToolStripMenuItem.Tag = "Seleccionar Impresora"
        Me.SeleccionarImpresoraToolStripMenuItem.Text = "Seleccionar Impresora"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(235, 6)
        '
        'respaldarBaseDeDatosToolStripMenuItem
        '
        Me.respaldarBaseDeDatosToolStripMenuItem.Name = "respaldarBaseDeDatosToolStripMenuItem"
        Me.respaldarBaseDeDatosToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.respaldarBaseDeDatosToolStripMenuItem.Tag = "Respaldar Base de Datos"
        Me.respaldarBaseDeDatosToolStripMenuItem.Text = "Respaldar Base de Datos"
        '
        'RepararCatálogoToolStripMenuItem
        '
        Me.RepararCatálogoToolStripMenuItem.Name = "RepararCatálogoToolStripMenuItem"
        Me.RepararCatálogoToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.RepararCatálogoToolStripMenuItem.Tag = "Reparar Catalogo"
        Me.RepararCatálogoToolStripMenuItem.Text = "Eliminar Conexiones Huerfanas"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(235, 6)
        '
        'ParámetrosDeGBWinToolStripMenuItem
        '
        Me.ParámetrosDeGBWinToolStripMenuItem.Name = "ParámetrosDeGBWinToolStripMenuItem"
        Me.ParámetrosDeGBWinToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.ParámetrosDeGBWinToolStripMenuItem.Tag = "Parametros GBWin"
        Me.ParámetrosDeGBWinToolStripMenuItem.Text = "Parámetros de GBWin"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(235, 6)
        '
        'NuevoUsuarioToolStripMenuItem
        '
        Me.NuevoUsuarioToolStripMenuItem.Name = "NuevoUsuarioToolStripMenuItem"
        Me.NuevoUsuarioToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.NuevoUsuarioToolStripMenuItem.Tag = "Nuevo usuario"
        Me.NuevoUsuarioToolStripMenuItem.Text = "Nuevo Usuario"
        '
        'ModificarUsuariosToolStripMenuItem
        '
        Me.ModificarUsuariosToolStripMenuItem.Name = "ModificarUsuariosToolStripMenuItem"
        Me.ModificarUsuariosToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.ModificarUsuariosToolStripMenuItem.Tag = "Modificar Usuarios"
        Me.ModificarUsuariosToolStripMenuItem.Text = "Modificar Usuarios"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(235, 6)
        '
        'EmailATodosLosSociosToolStripMenuItem
        '
        Me.EmailATodosLosSociosToolStripMenuItem.Name = "EmailATodosLosSociosToolStripMenuItem"
        Me.EmailATodosLosSociosToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.EmailATodosLosSociosToolStripMenuItem.Tag = "Email a todos los Socios"
        Me.EmailATodosLosSociosToolStripMenuItem.Text = "Email a todos los Socios"
        '
        'ParámetrosDeConexionToolStripMenuItem
        '
        Me.ParámetrosDeConexionToolStripMenuItem.Name = "ParámetrosDeConexionToolStripMenuItem"
        Me.ParámetrosDeConexionToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.ParámetrosDeConexionToolStripMenuItem.Tag = "Parametros de conexion"
        Me.ParámetrosDeConexionToolStripMenuItem.Text = "Parámetros de Conexion"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(235, 6)
        '
        'InstalaciónDeFuentesToolStripMenuItem
        '
        Me.InstalaciónDeFuentesToolStripMenuItem.Name = "InstalaciónDeFuentesToolStripMenuItem"
        Me.InstalaciónDeFuentesToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.InstalaciónDeFuentesToolStripMenuItem.Tag = "Instalacion de fuentes"
        Me.InstalaciónDeFuentesToolStripMenuItem.Text = "Instalación de Fuentes"
        '
        'AyudaToolStripMenuItem
        '
        Me.AyudaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContenidoToolStripMenuItem, Me.GbWinEnLaWebToolStripMenuItem, Me.ToolStripSeparator22, Me.AcercaDeGBWinToolStripMenuItem, Me.ToolStripSeparator23, Me.InformaciónDeLaBibliotecaToolStripMenuItem, Me.BorraToolStripMenuItem, Me.CrearDatosDePruebaToolStripMenuItem})
        Me.AyudaToolStripMenuItem.Name = "AyudaToolStripMenuItem"
        Me.AyudaToolStripMenuItem.Size = New System.Drawing.Size(53, 20)
        Me.AyudaToolStripMenuItem.Tag = "Ayuda"
        Me.AyudaToolStripMenuItem.Text = "Ayuda"
        '
        'ContenidoToolStripMenuItem
        '
        Me.ContenidoToolStripMenuItem.Name = "ContenidoToolStripMenuItem"
        Me.ContenidoToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.ContenidoToolStripMenuItem.Tag = "Contenido"
        Me.ContenidoToolStripMenuItem.Text = "Contenido"
        '
        'GbWinEnLaWebToolStripMenuItem
        '
        Me.GbWinEnLaWebToolStripMenuItem.Name = "GbWinEnLaWebToolStripMenuItem"
        Me.GbWinEnLaWebToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.GbWinEnLaWebToolStripMenuItem.Tag = "GBWin en la Web"
        Me.GbWinEnLaWebToolStripMenuItem.Text = "GBWin en la Web"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(219, 6)
        '
        'AcercaDeGBWinToolStripMenuItem
        '
        Me.AcercaDeGBWinToolStripMenuItem.Name = "AcercaDeGBWinToolStripMenuItem"
        Me.AcercaDeGBWinToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.AcercaDeGBWinToolStripMenuItem.Tag = "Acerca de GBWin"
        Me.AcercaDeGBWinToolStripMenuItem.Text = "Acerca de FendeTec"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(219, 6)
        '
        'InformaciónDeLaBibliotecaToolStripMenuItem
        '
        Me.InformaciónDeLaBibliotecaToolStripMenuItem.Name = "InformaciónDeLaBibliotecaToolStripMenuItem"
        Me.InformaciónDeLaBibliotecaToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.InformaciónDeLaBibliotecaToolStripMenuItem.Tag = "Información de la Biblioteca"
        Me.InformaciónDeLaBibliotecaToolStripMenuItem.Text = "Información de la Biblioteca"
        '
        'BorraToolStripMenuItem
        '
        Me.BorraToolStripMenuItem.Enabled = False
        Me.BorraToolStripMenuItem.Name = "BorraToolStripMenuItem"
        Me.BorraToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.BorraToolStripMenuItem.Text = "Borrar Datos de Demo"
        '
        'CrearDatosDePruebaToolStripMenuItem
        '
        Me.CrearDatosDePruebaToolStripMenuItem.Enabled = False
        Me.CrearDatosDePruebaToolStripMenuItem.Name = "CrearDatosDePruebaToolStripMenuItem"
        Me.CrearDatosDePruebaToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.CrearDatosDePruebaToolStripMenuItem.Text = "Crear Datos de Prueba"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PRUEBAToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(118, 26)
        '
        'PRUEBAToolStripMenuItem
        '
        Me.PRUEBAToolStripMenuItem.Name = "PRUEBAToolStripMenuItem"
        Me.PRUEBAToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.PRUEBAToolStripMenuItem.Text = "pRUEBA"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "1466462813_Log Out.png")
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "1465515325_address_book.png")
        Me.ImageList2.Images.SetKeyName(1, "1465515679_BeOS_Help_book.png")
        Me.ImageList2.Images.SetKeyName(2, "literatura.png")
        Me.ImageList2.Images.SetKeyName(3, "1490214889_ilustracoes_04-14.png")
        Me.ImageList2.Images.SetKeyName(4, "1465579097_icon-86-document-list.png")
        Me.ImageList2.Images.SetKeyName(5, "1465579097_icon-86-document-list.png")
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel5})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 417)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(876, 22)
        Me.StatusStrip1.TabIndex = 3
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenInner
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(4, 17)
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenInner
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(4, 17)
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(0, 17)
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = System.IO.Path.Combine(System.Windows.Forms.Application.StartupPath, "index.html")
        '
        'PaneldeBotones1
        '
        Me.PaneldeBotones1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PaneldeBotones1.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.HelpProvider1.SetHelpString(Me.PaneldeBotones1, "Dia")
        Me.PaneldeBotones1.Location = New System.Drawing.Point(0, 27)
        Me.PaneldeBotones1.Name = "PaneldeBotones1"
        Me.HelpProvider1.SetShowHelp(Me.PaneldeBotones1, True)
        Me.PaneldeBotones1.Size = New System.Drawing.Size(876, 43)
        Me.PaneldeBotones1.TabIndex = 1
        '
        'StatusStrip2
        '
        Me.StatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel6})
        Me.StatusStrip2.Location = New System.Drawing.Point(0, 395)
        Me.StatusStrip2.Name = "StatusStrip2"
        Me.StatusStrip2.Size = New System.Drawing.Size(876, 22)
        Me.StatusStrip2.TabIndex = 4
        Me.StatusStrip2.Text = "StatusStrip2"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel6.ForeColor = System.Drawing.SystemColors.Highlight
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(0, 17)
        '
        'FormaMenuPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ClientSize = New System.Drawing.Size(876, 439)
        Me.Controls.Add(Me.StatusStrip2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.PaneldeBotones1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimizeBox = False
        Me.Name = "FormaMenuPrincipal"
        Me.Text = "Gestion de Bibliotecas"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.StatusStrip2.ResumeLayout(False)
        Me.StatusStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
