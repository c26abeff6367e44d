' Stand-in for Crystal Reports (CrystalDecisions.CrystalReports.Engine), a report renderer that
' can't be had here. It reads no .rpt file: FileName and Load only keep the name, shown as the
' report's title. It renders what the program hands it: the texts of the formula fields as the
' heading and the rows given to SetDataSource as a table, in the viewer, in the file that
' ExportToDisk writes (as text, whatever the format) and on the printer.
Imports System.Collections
Imports System.Data
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Text

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits System.ComponentModel.Component

        Private Const anchoMaximo As Integer = 40
        Private ReadOnly tablas As New List(Of DataTable)

        Public Property FileName As String = ""

        Public ReadOnly Property DataDefinition As New DataDefinition

        Public Sub Load(ByVal filename As String)
            Me.FileName = filename
        End Sub

        ' The engine's Close releases the loaded report; this stand-in holds no engine resources.
        Public Sub Close()
        End Sub

        Public Sub SetDataSource(ByVal dataSet As DataSet)
            tablas.Clear()
            tablas.AddRange(dataSet.Tables.Cast(Of DataTable)())
        End Sub

        Public Sub SetDataSource(ByVal dataTable As DataTable)
            tablas.Clear()
            tablas.Add(dataTable)
        End Sub

        Public Sub SetDataSource(ByVal enumerable As IEnumerable)
            Dim tabla As New DataTable
            For Each elemento In enumerable
                Dim propiedades = elemento.GetType().GetProperties()
                If tabla.Columns.Count = 0 Then
                    For Each p In propiedades
                        tabla.Columns.Add(p.Name, If(Nullable.GetUnderlyingType(p.PropertyType), p.PropertyType))
                    Next
                End If
                tabla.Rows.Add(propiedades.Select(Function(p) p.GetValue(elemento)).ToArray())
            Next
            tablas.Clear()
            tablas.Add(tabla)
        End Sub

        Public Sub ExportToDisk(ByVal formatType As CrystalDecisions.Shared.ExportFormatType, ByVal fileName As String)
            IO.File.WriteAllText(fileName, ToString(), Encoding.UTF8)
        End Sub

        Public Sub PrintToPrinter(ByVal printerSettings As PrinterSettings, ByVal pageSettings As PageSettings, ByVal reformatReportPageSettings As Boolean)
            Dim lineas As New Queue(Of String)(ToString().Split({vbCrLf}, StringSplitOptions.None))
            Dim largo As Integer = lineas.Max(Function(l) l.Length)
            Using documento As New PrintDocument
                documento.PrinterSettings = printerSettings
                documento.DefaultPageSettings = pageSettings
                documento.DocumentName = titulo()
                AddHandler documento.PrintPage,
                    Sub(sender As Object, e As PrintPageEventArgs)
                        ' Laid out in points (the margins come in hundredths of an inch): Mono's
                        ' printer places text where it should only in this unit.
                        e.Graphics.PageUnit = GraphicsUnit.Point
                        Dim margen As New RectangleF(e.MarginBounds.X * 0.72F, e.MarginBounds.Y * 0.72F, e.MarginBounds.Width * 0.72F, e.MarginBounds.Height * 0.72F)
                        ' The widest line fits the page: the type gets smaller, never larger than 8 points.
                        Dim tamaño As Single = 8
                        Using medida As New Font(FontFamily.GenericMonospace, tamaño)
                            tamaño *= Math.Min(1, margen.Width / e.Graphics.MeasureString(New String("M"c, largo), medida).Width)
                        End Using
                        Using fuente As New Font(FontFamily.GenericMonospace, tamaño)
                            Dim y As Single = margen.Top
                            Dim alto As Single = fuente.GetHeight(e.Graphics)
                            Do While lineas.Count > 0 AndAlso y + alto <= margen.Bottom
                                e.Graphics.DrawString(lineas.Dequeue(), fuente, Brushes.Black, margen.Left, y)
                                y += alto
                            Loop
                        End Using
                        e.HasMorePages = lineas.Count > 0
                    End Sub
                documento.Print()
            End Using
        End Sub

        ' The report as text: its title, the formula texts, then each table with its rows.
        Public Overrides Function ToString() As String
            Dim texto As New StringBuilder
            texto.AppendLine(titulo())
            texto.AppendLine(String.Join(" | ", DataDefinition.FormulaFields.campos.Select(Function(f) literal(f.Text))))
            For Each tabla In tablas
                texto.AppendLine()
                If tabla.TableName <> "" Then texto.AppendLine(tabla.TableName)
                Dim columnas = tabla.Columns.Cast(Of DataColumn)().ToArray()
                Dim celdas = tabla.Rows.Cast(Of DataRow)().Select(Function(r) columnas.Select(Function(c) celda(r(c))).ToArray()).ToList()
                Dim anchos = columnas.Select(Function(c, i) Math.Min(anchoMaximo, celdas.Select(Function(f) f(i).Length).Concat({c.ColumnName.Length}).Max())).ToArray()
                texto.AppendLine(fila(columnas.Select(Function(c) c.ColumnName).ToArray(), anchos))
                texto.AppendLine(fila(anchos.Select(Function(a) New String("-"c, a)).ToArray(), anchos))
                For Each f In celdas
                    texto.AppendLine(fila(f, anchos))
                Next
            Next
            Return texto.ToString().Replace(Environment.NewLine, vbCrLf)
        End Function

        Private Function titulo() As String
            Return FileName.Substring(FileName.LastIndexOfAny({"\"c, "/"c}) + 1)
        End Function

        ' A formula that is a string literal ("Curso") shows its text; any other formula as it is.
        Private Shared Function literal(ByVal formula As String) As String
            If formula.Length >= 2 AndAlso formula.StartsWith("""") AndAlso formula.EndsWith("""") Then
                Return formula.Substring(1, formula.Length - 2).Replace("""""", """")
            End If
            Return formula
        End Function

        Private Shared Function celda(ByVal valor As Object) As String
            If TypeOf valor Is Date AndAlso CDate(valor).TimeOfDay = TimeSpan.Zero Then Return CDate(valor).ToShortDateString()
            Return Convert.ToString(valor).Replace(vbCr, " ").Replace(vbLf, " ")
        End Function

        Private Shared Function fila(ByVal valores As String(), ByVal anchos As Integer()) As String
            Return String.Join("  ", valores.Select(Function(v, i) If(v.Length > anchos(i), v.Substring(0, anchos(i)), v.PadRight(anchos(i))))).TrimEnd()
        End Function

    End Class

    Public Class DataDefinition
        Public ReadOnly Property FormulaFields As New FormulaFieldDefinitions
    End Class

    ' A formula that the report does not have yet is made the first time its name is used.
    Public Class FormulaFieldDefinitions
        Friend ReadOnly campos As New List(Of FormulaFieldDefinition)

        Default Public ReadOnly Property Item(ByVal fieldName As String) As FormulaFieldDefinition
            Get
                Dim campo = campos.Find(Function(f) String.Equals(f.Name, fieldName, StringComparison.OrdinalIgnoreCase))
                If campo Is Nothing Then
                    campo = New FormulaFieldDefinition(fieldName)
                    campos.Add(campo)
                End If
                Return campo
            End Get
        End Property
    End Class

    Public Class FormulaFieldDefinition
        Public ReadOnly Property Name As String
        Public Property Text As String = ""

        Friend Sub New(ByVal name As String)
            Me.Name = name
        End Sub
    End Class

End Namespace
