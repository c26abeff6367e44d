' Stand-in for Crystal Reports (the Windows Forms viewer), a report renderer that can't be had
' here: it shows the report document it is given as text, the headings above the rows, under a
' tool bar whose print button prints it on the default printer.
Imports System.Drawing.Printing
Imports System.Windows.Forms

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl

        Private _reportSource As Object
        Private ReadOnly texto As New TextBox
        Private ReadOnly barra As New ToolStrip

        Public Sub New()
            texto.Multiline = True
            texto.ReadOnly = True
            texto.WordWrap = False
            texto.ScrollBars = ScrollBars.Both
            texto.BackColor = Global.System.Drawing.Color.White
            texto.Font = New Global.System.Drawing.Font(Global.System.Drawing.FontFamily.GenericMonospace, 9)
            texto.Dock = DockStyle.Fill
            barra.Items.Add(New ToolStripButton("Imprimir", Nothing, Sub() PrintReport()) With {.ToolTipText = "Imprimir informe"})
            Controls.Add(texto)
            Controls.Add(barra)
        End Sub

        Public Property ReportSource As Object
            Get
                Return _reportSource
            End Get
            Set(ByVal value As Object)
                _reportSource = value
                texto.Text = If(value Is Nothing, "", value.ToString())
                texto.Select(0, 0)
            End Set
        End Property

        Public Sub PrintReport()
            CType(_reportSource, CrystalReports.Engine.ReportDocument).PrintToPrinter(New PrinterSettings(), New PageSettings(), False)
        End Sub

    End Class

End Namespace
