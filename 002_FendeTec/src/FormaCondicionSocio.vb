' Shows a member-status message and returns the user's choice to the caller through DialogResult:
' btnRenovar gives Yes and btnDevolver gives No, both closing the form. btnSalir instead builds a
' Crystal Reports listing of the loans found for the member number held in NUSO, leaving the form
' open. Callers must set CondicionSocio, and NUSO if the report is wanted, before showing the
' form.
Imports Servicios.dataAccessHandler
Imports datos

Public Class FormaCondicionSocio
    Private _CondicionSocio As String
    Private _NUSO As Double
    Public Enum condiciondocumento
        libre = 0
        parareservar = 1
    End Enum
    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Property CondicionSocio() As String
        Set(ByVal value As String)
            _CondicionSocio = value
        End Set
        Get
            CondicionSocio = _CondicionSocio
        End Get
    End Property
    Property NUSO() As Double
        Set(ByVal value As Double)
            _NUSO = value
        End Set
        Get
            NUSO = _NUSO
        End Get
    End Property
    ''' <summary>
    ''' The label is filled once at load, so a later change to CondicionSocio does not update it.
    ''' </summary>
    Private Sub FormaCondicionSocio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblMensaje.Text = CondicionSocio
    End Sub

    Private Sub btnRenovar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRenovar.Click
        ' On a modal form, setting DialogResult makes ShowDialog return this value to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub btnDevolver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDevolver.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub

    Private Sub btnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalir.Click
        reportelibrosPendientes(NUSO)
    End Sub
    Private Sub reportelibrosPendientes(NUSO As Double)
        Dim Listado As List(Of vprestamosalumnos)
        Dim DT As New DataTable
        Dim R1 As New CrystalDecisions.CrystalReports.Engine.ReportDocument

        R1.FileName = directorioReportes & "LSOCIO.rpt"

        Dim daoVPRESTAMOSALUMNOS As New DALVPRESTAMOSALUMNOS
        Listado = daoVPRESTAMOSALUMNOS.listar(NUSO).ToList()

        Dim numeroRegistros = Listado.Count

        ' Si el listado de documentos encontrados tiene registros
        If numeroRegistros Then
            DT = ConvertToDataTable(Listado)
            ' Definimos la tabla
            R1.Load(R1.FileName)
            R1.SetDataSource(DT)
            ' The doubled quotes make each formula a Crystal string literal, so the header shows
            ' the text itself, e.g. No. Reg.
            R1.DataDefinition.FormulaFields("xcol1").Text = """No. Reg."""
            R1.DataDefinition.FormulaFields("xcol2").Text = """Titulo"""
            R1.DataDefinition.FormulaFields("xcol3").Text = """Autor/Director/Artista/Compositor"""
            R1.DataDefinition.FormulaFields("xcol4").Text = """Devolver"""
            R1.DataDefinition.FormulaFields("xcol5").Text = """Prestamos a: """

            R1.DataDefinition.FormulaFields("centro").Text = """" & centro & """"
        Else
            MessageBox.Show("No existen datos para generar reporte", "Mensaje", MessageBoxButtons.OK)
            Exit Sub
        End If


        Dim Frep As New FormaReporte(R1)
        Frep.ShowDialog()
    End Sub
End Class
