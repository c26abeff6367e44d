<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormaMaestroCursos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormaMaestroCursos))
        Me.txtOCUP = New System.Windows.Forms.TextBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.cmbSIN = New System.Windows.Forms.ComboBox()
        Me.lblNUCU = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitulo
        '
        Me.lblTitulo.Size = New System.Drawing.Size(356, 30)
        Me.lblTitulo.Text = ""
        '
        'txtOCUP
        '
        Me.txtOCUP.Location = New System.Drawing.Point(10, 38)
        Me.txtOCUP.Name = "txtOCUP"
        Me.txtOCUP.Size = New System.Drawing.Size(251, 20)
        Me.txtOCUP.TabIndex = 0
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(10, 64)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(340, 282)
        Me.DataGridView1.TabIndex = 4
        '
        'cmbSIN
        '
        Me.cmbSIN.FormattingEnabled = True
        Me.cmbSIN.Items.AddRange(New Object() {"S", "N"})
        Me.cmbSIN.Location = New System.Drawing.Point(264, 39)
        Me.cmbSIN.Name = "cmbSIN"
        Me.cmbSIN.Size = New System.Drawing.Size(54, 21)
        Me.cmbSIN.TabIndex = 1
        '
        'lblNUCU
        '
        Me.lblNUCU.Location = New System.Drawing.Point(324, 42)
        Me.lblNUCU.Name = "lblNUCU"
        Me.lblNUCU.Size = New System.Drawing.Size(26, 19)
        Me.lblNUCU.TabIndex = 6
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
        Me.Button1.Location = New System.Drawing.Point(319, 39)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(25, 23)
        Me.Button1.TabIndex = 9
        Me.Button1.UseVisualStyleBackColor = True
        '
        'FormaMaestroCursos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(356, 401)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lblNUCU)
        Me.Controls.Add(Me.cmbSIN)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.txtOCUP)
        Me.Name = "FormaMaestroCursos"
        Me.Text = "Mantenimiento de cursos"
        Me.Controls.SetChildIndex(Me.lblTitulo, 0)
        Me.Controls.SetChildIndex(Me.txtOCUP, 0)
        Me.Controls.SetChildIndex(Me.DataGridView1, 0)
        Me.Controls.SetChildIndex(Me.cmbSIN, 0)
        Me.Controls.SetChildIndex(Me.lblNUCU, 0)
        Me.Controls.SetChildIndex(Me.Button1, 0)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtOCUP As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents cmbSIN As System.Windows.Forms.ComboBox
    Friend WithEvents lblNUCU As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
