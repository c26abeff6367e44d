<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormaGeneros
    Inherits FendeTec.FormaBaseCRUD

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormaGeneros))
        Me.txtNomb = New System.Windows.Forms.TextBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ImageListForm = New System.Windows.Forms.ImageList(Me.components)
        Me.lblIdGene = New System.Windows.Forms.Label()
        Me.lblNUGE = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitulo
        '
        Me.lblTitulo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTitulo.ImageIndex = 1
        Me.lblTitulo.ImageList = Me.ImageListForm
        Me.lblTitulo.Size = New System.Drawing.Size(392, 30)
        Me.lblTitulo.Text = ""
        '
        'txtNomb
        '
        Me.txtNomb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNomb.Location = New System.Drawing.Point(0, 33)
        Me.txtNomb.Name = "txtNomb"
        Me.txtNomb.Size = New System.Drawing.Size(315, 20)
        Me.txtNomb.TabIndex = 2
        '
        'DataGridView1
        '
        Me.DataGridView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(0, 59)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(391, 287)
        Me.DataGridView1.TabIndex = 3
        '
        'ImageListForm
        '
        Me.ImageListForm.ImageStream = CType(resources.GetObject("ImageListForm.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListForm.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListForm.Images.SetKeyName(0, "1477958206_Cancel.png")
        Me.ImageListForm.Images.SetKeyName(1, "filmreel_pelicula_13402.png")
        Me.ImageListForm.Images.SetKeyName(2, "literatura.png")
        Me.ImageListForm.Images.SetKeyName(3, "musica.png")
        Me.ImageListForm.Images.SetKeyName(4, "periodicidad.png")
        '
        'lblIdGene
        '
        Me.lblIdGene.Location = New System.Drawing.Point(356, 36)
        Me.lblIdGene.Name = "lblIdGene"
        Me.lblIdGene.Size = New System.Drawing.Size(36, 16)
        Me.lblIdGene.TabIndex = 5
        Me.lblIdGene.Tag = "IdGENE"
        '
        'lblNUGE
        '
        Me.lblNUGE.Location = New System.Drawing.Point(321, 35)
        Me.lblNUGE.Name = "lblNUGE"
        Me.lblNUGE.Size = New System.Drawing.Size(32, 16)
        Me.lblNUGE.TabIndex = 6
        Me.lblNUGE.Tag = "NUGE"
        '
        'Button1
        '
        Me.Button1.ImageIndex = 0
        Me.Button1.ImageList = Me.ImageList1
        Me.Button1.Location = New System.Drawing.Point(316, 33)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(25, 23)
        Me.Button1.TabIndex = 7
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "search_48.png")
        '
        'FormaGeneros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(392, 401)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lblNUGE)
        Me.Controls.Add(Me.lblIdGene)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.txtNomb)
        Me.Name = "FormaGeneros"
        Me.Text = "Generos Cinematograficos"
        Me.Controls.SetChildIndex(Me.lblTitulo, 0)
        Me.Controls.SetChildIndex(Me.txtNomb, 0)
        Me.Controls.SetChildIndex(Me.DataGridView1, 0)
        Me.Controls.SetChildIndex(Me.lblIdGene, 0)
        Me.Controls.SetChildIndex(Me.lblNUGE, 0)
        Me.Controls.SetChildIndex(Me.Button1, 0)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtNomb As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ImageListForm As System.Windows.Forms.ImageList
    Friend WithEvents lblIdGene As System.Windows.Forms.Label
    Friend WithEvents lblNUGE As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
End Class
