' Stand-in for Crystal Reports (the Windows Forms viewer), a report renderer that can't be had
' here: it shows the report document it is given as text, the headings above the rows.
Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits Global.System.Windows.Forms.TextBox

        Private _reportSource As Object

        Public Sub New()
            Multiline = True
            Me.ReadOnly = True
            WordWrap = False
            ScrollBars = Global.System.Windows.Forms.ScrollBars.Both
            BackColor = Global.System.Drawing.Color.White
            Font = New Global.System.Drawing.Font(Global.System.Drawing.FontFamily.GenericMonospace, 9)
        End Sub

        Public Property ReportSource As Object
            Get
                Return _reportSource
            End Get
            Set(ByVal value As Object)
                _reportSource = value
                Text = If(value Is Nothing, "", value.ToString())
                [Select](0, 0)
            End Set
        End Property

    End Class

End Namespace
