<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormaPersonasAdecuadas
    Inherits FormaBaseCRUD

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormaPersonasAdecuadas))
        Me.txtNomb = New System.Windows.Forms.TextBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ImageListForm = New System.Windows.Forms.ImageList(Me.components)
        Me.lblNUCA = New System.Windows.Forms.Label()
        Me.lblIdCali = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitulo
        '
        Me.lblTitulo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTitulo.ImageIndex = 0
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
        Me.txtNomb.Size = New System.Drawing.Size(319, 20)
        Me.txtNomb.TabIndex = 0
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
        Me.ImageListForm.Images.SetKeyName(0, "calificacion.png")
        '
        'lblNUCA
        '
        Me.lblNUCA.Location = New System.Drawing.Point(300, 33)
        Me.lblNUCA.Name = "lblNUCA"
        Me.lblNUCA.Size = New System.Drawing.Size(10, 17)
        Me.lblNUCA.TabIndex = 4
        Me.lblNUCA.Tag = "NUCA"
        '
        'lblIdCali
        '
        Me.lblIdCali.Location = New System.Drawing.Point(300, 33)
        Me.lblIdCali.Name = "lblIdCali"
        Me.lblIdCali.Size = New System.Drawing.Size(10, 17)
        Me.lblIdCali.TabIndex = 5
        Me.lblIdCali.Tag = "IdCali"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "search_48.png")
        '
        'Button1
        '
        Me.Button1.ImageIndex = 0
        Me.Button1.ImageList = Me.ImageList1
        Me.Button1.Location = New System.Drawing.Point(325, 31)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(25, 23)
        Me.Button1.TabIndex = 9
        Me.Button1.UseVisualStyleBackColor = True
        '
        'FormaPersonasAdecuadas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(392, 401)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.txtNomb)
        Me.Controls.Add(Me.lblIdCali)
        Me.Controls.Add(Me.lblNUCA)
        Me.Name = "FormaPersonasAdecuadas"
        Me.Text = "Mantenimiento de Calificaciones"
        Me.Controls.SetChildIndex(Me.lblNUCA, 0)
        Me.Controls.SetChildIndex(Me.lblIdCali, 0)
        Me.Controls.SetChildIndex(Me.lblTitulo, 0)
        Me.Controls.SetChildIndex(Me.txtNomb, 0)
        Me.Controls.SetChildIndex(Me.DataGridView1, 0)
        Me.Controls.SetChildIndex(Me.Button1, 0)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtNomb As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ImageListForm As System.Windows.Forms.ImageList
    Friend WithEvents lblNUCA As System.Windows.Forms.Label
    Friend WithEvents lblIdCali As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
