' Shows a general summary grid filled from the DALInformacionGeneral listing, one row per
' spinformaciongeneral_Result. On load the form first binds the results to DataGridView1 and then
' calls CrearColumnasGrid. That method discards the columns the binding produced and inserts three
' hand-built text columns that are matched to the data by property name. The load code then hides
' the orden column and gives the Ejemplares column a whole-number format. Any failure while
' loading appears in an error message box titled with the form's caption.
Imports System.ComponentModel
Imports System.Data.Entity
Imports System.Data.Entity.Core.Objects
Imports System.Windows.Forms
Imports Servicios
Imports datos


Public Class FormaInformacionGeneral

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Close()
    End Sub

    Private Sub FormaInformacionGeneral_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim DALInformacion As New dataAccessHandler.DALInformacionGeneral
            Dim resumenGeneral As IEnumerable(Of spinformaciongeneral_Result)
            resumenGeneral = DALInformacion.listar()
            DataGridView1.DataSource = resumenGeneral

            CrearColumnasGrid(DataGridView1, 10, 10)

            DataGridView1.Columns("orden").Visible = False
            ' The column was created with the name ejemplares. DataGridView column lookup by name
            ' ignores case, so this finds it.
            DataGridView1.Columns("Ejemplares").DefaultCellStyle.Format = "0"
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the columns of whatever grid is passed in. Turning off AutoGenerateColumns stops
    ''' the binding from adding its own columns back, and Clear removes the ones already there.
    ''' </summary>
    Public Sub CrearColumnasGrid(ByRef grid As DataGridView, ByVal AlturaBase As Integer, ByVal AnchoBase As Integer)

        grid.AutoGenerateColumns = False
        grid.Columns.Clear()


        Dim Columna As DataGridViewTextBoxColumn

        ' Reads this form's resources so the styles reuse the designer's stored NullValue for
        ' DataGridViewCellStyle1, the value shown in place of null cells.
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormaInformacionGeneral))

        Dim Estilo1 As New System.Windows.Forms.DataGridViewCellStyle()
        Estilo1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Estilo1.NullValue = CType(resources.GetObject("DataGridViewCellStyle1.NullValue"), Object)

        Dim Estilo2 As New System.Windows.Forms.DataGridViewCellStyle()
        Estilo2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter

        Dim Estilo3 As New System.Windows.Forms.DataGridViewCellStyle()
        Estilo3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Estilo3.NullValue = CType(resources.GetObject("DataGridViewCellStyle1.NullValue"), Object)

        Dim Estilo4 As New System.Windows.Forms.DataGridViewCellStyle()
        Estilo4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Estilo4.NullValue = CType(resources.GetObject("DataGridViewCellStyle1.NullValue"), Object)
        ' Only Estilo4 wraps text, so long names in the wide Base de Datos column can span several
        ' lines.
        Estilo4.WrapMode = System.Windows.Forms.DataGridViewTriState.True


        Columna = New DataGridViewTextBoxColumn()
        Columna.DataPropertyName = "orden"
        Columna.DefaultCellStyle = Estilo3
        Columna.HeaderText = "orden"
        Columna.Name = "orden"
        Columna.Width = 10
        Columna.Visible = False
        ' Inserting at the explicit indexes 0, 1 and 2 fixes the display order, whatever order the
        ' properties have in the data.
        grid.Columns.Insert(0, Columna)

        Columna = New DataGridViewTextBoxColumn()
        Columna.HeaderText = "Base de Datos"
        Columna.Name = "Base_de_Datos"
        Columna.DataPropertyName = "Base_de_Datos"
        Columna.DefaultCellStyle = Estilo4
        Columna.Width = 180
        grid.Columns.Insert(1, Columna)

        Columna = New DataGridViewTextBoxColumn()
        Columna.HeaderText = "Ejemplares"
        Columna.Name = "ejemplares"
        Columna.DataPropertyName = "ejemplares"
        Columna.DefaultCellStyle.Format = "0"
        Columna.DefaultCellStyle = Estilo3
        Columna.Width = 95
        grid.Columns.Insert(2, Columna)


    End Sub

End Class
