' Designer half of a Windows Forms form that works with LIBROS records from datos. It declares the
' controls, among them two grids, paired text and combo boxes, image lists, a picture box with a
' file dialog, a copy and paste menu and a Rater, plus three private state fields. Dispose
' releases the component container, then the base form.
Imports datos

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormaLibros
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if releasing the container throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' not touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class bind to these controls' events with Handles clauses,
    ''' so renaming a field breaks those bindings.
    ''' </summary>
    Friend WithEvents dtvRefeIncorp As System.Windows.Forms.DataGridView
    Friend WithEvents dtgReferencias As System.Windows.Forms.DataGridView
    Friend WithEvents txtFOTO As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents txtTipo As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents txtIdio As System.Windows.Forms.TextBox
    Friend WithEvents cmbTipo As System.Windows.Forms.ComboBox
    Friend WithEvents txtADAP As System.Windows.Forms.TextBox
    Friend WithEvents lblADAP As System.Windows.Forms.Label
    Friend WithEvents cmbForm1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFotografia As System.Windows.Forms.ComboBox
    Friend WithEvents txtFOTOGRAFIA As System.Windows.Forms.TextBox
    Friend WithEvents txtFORM1 As System.Windows.Forms.TextBox
    Friend WithEvents ImageList4 As System.Windows.Forms.ImageList
    Friend WithEvents txtAnoP As System.Windows.Forms.TextBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopiarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PegarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Rater1 As FendeTec.Rater
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblF2 As System.Windows.Forms.Label

    ''' <summary>
    ''' A class-level Dim is Private. If this holds a deferred query, it is reevaluated on every
    ''' enumeration.
    ''' </summary>
    Dim lista As IEnumerable(Of LIBROS)
    Private anterior As LIBROS
    Private formato As Integer
End Class
