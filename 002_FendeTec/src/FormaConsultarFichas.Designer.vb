<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormaConsultarFichas
    Inherits System.Windows.Forms.Form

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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormaConsultarFichas))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.picTipo = New System.Windows.Forms.PictureBox()
        Me.RaterValoracion = New Rater()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.lblCondicio = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblLeti = New System.Windows.Forms.Label()
        Me.lblNUCO = New System.Windows.Forms.Label()
        Me.lblNuli = New System.Windows.Forms.Label()
        Me.lblSIGL = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.txtContenido = New System.Windows.Forms.RichTextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnPrestar = New System.Windows.Forms.Button()
        Me.btnProximo = New System.Windows.Forms.Button()
        Me.btnPrevio = New System.Windows.Forms.Button()
        Me.btnComprobar = New System.Windows.Forms.Button()
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.picTipo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RaterValoracion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(3, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(570, 368)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.picTipo)
        Me.TabPage1.Controls.Add(Me.RaterValoracion)
        Me.TabPage1.Controls.Add(Me.RichTextBox1)
        Me.TabPage1.Controls.Add(Me.lblCondicio)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.Panel3)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(562, 342)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Autores"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'picTipo
        '
        Me.picTipo.Location = New System.Drawing.Point(505, 289)
        Me.picTipo.Name = "picTipo"
        Me.picTipo.Size = New System.Drawing.Size(52, 52)
        Me.picTipo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTipo.TabIndex = 10
        Me.picTipo.TabStop = False
        '
        'RaterValoracion
        '
        Me.RaterValoracion.CurrentRating = 0
        Me.RaterValoracion.Enabled = False
        Me.RaterValoracion.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RaterValoracion.ForeColor = System.Drawing.Color.Crimson
        Me.RaterValoracion.LabelAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.RaterValoracion.LabelShow = False
        Me.RaterValoracion.LabelText = "RateLabel"
        Me.RaterValoracion.LabelTextItems = New String() {"Poor", "Fair", "Good", "Better", "Best"}
        Me.RaterValoracion.Location = New System.Drawing.Point(6, 230)
        Me.RaterValoracion.Margin = New System.Windows.Forms.Padding(4)
        Me.RaterValoracion.Name = "RaterValoracion"
        Me.RaterValoracion.RadiusInner = 2!
        Me.RaterValoracion.RadiusOuter = 10.0!
        Me.RaterValoracion.ShapeColorHover = System.Drawing.Color.Blue
        Me.RaterValoracion.Size = New System.Drawing.Size(126, 30)
        Me.RaterValoracion.TabIndex = 9
        Me.RaterValoracion.Visible = False
        '
        'RichTextBox1
        '
        Me.RichTextBox1.AcceptsTab = True
        Me.RichTextBox1.BackColor = System.Drawing.SystemColors.Menu
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox1.Location = New System.Drawing.Point(144, 54)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(412, 233)
        Me.RichTextBox1.TabIndex = 8
        Me.RichTextBox1.Text = ""
        '
        'lblCondicio
        '
        Me.lblCondicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCondicio.ForeColor = System.Drawing.Color.Teal
        Me.lblCondicio.Location = New System.Drawing.Point(6, 314)
        Me.lblCondicio.Name = "lblCondicio"
        Me.lblCondicio.Size = New System.Drawing.Size(493, 23)
        Me.lblCondicio.TabIndex = 6
        Me.lblCondicio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(0, 54)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(138, 169)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightBlue
        Me.Panel3.Controls.Add(Me.lblLeti)
        Me.Panel3.Controls.Add(Me.lblNUCO)
        Me.Panel3.Controls.Add(Me.lblNuli)
        Me.Panel3.Controls.Add(Me.lblSIGL)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(556, 45)
        Me.Panel3.TabIndex = 5
        '
        'lblLeti
        '
        Me.lblLeti.AutoSize = True
        Me.lblLeti.BackColor = System.Drawing.Color.Transparent
        Me.lblLeti.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeti.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblLeti.Location = New System.Drawing.Point(127, 13)
        Me.lblLeti.Name = "lblLeti"
        Me.lblLeti.Size = New System.Drawing.Size(55, 16)
        Me.lblLeti.TabIndex = 4
        Me.lblLeti.Tag = "LETI"
        Me.lblLeti.Text = "Label4"
        '
        'lblNUCO
        '
        Me.lblNUCO.AutoSize = True
        Me.lblNUCO.BackColor = System.Drawing.Color.Transparent
        Me.lblNUCO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNUCO.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblNUCO.Location = New System.Drawing.Point(66, 13)
        Me.lblNUCO.Name = "lblNUCO"
        Me.lblNUCO.Size = New System.Drawing.Size(55, 16)
        Me.lblNUCO.TabIndex = 3
        Me.lblNUCO.Tag = "NUCO"
        Me.lblNUCO.Text = "Label3"
        '
        'lblNuli
        '
        Me.lblNuli.AutoSize = True
        Me.lblNuli.BackColor = System.Drawing.Color.Transparent
        Me.lblNuli.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNuli.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblNuli.Location = New System.Drawing.Point(400, 13)
        Me.lblNuli.Name = "lblNuli"
        Me.lblNuli.Size = New System.Drawing.Size(52, 16)
        Me.lblNuli.TabIndex = 2
        Me.lblNuli.Tag = "NULI"
        Me.lblNuli.Text = "lblNuli"
        '
        'lblSIGL
        '
        Me.lblSIGL.AutoSize = True
        Me.lblSIGL.BackColor = System.Drawing.Color.Transparent
        Me.lblSIGL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSIGL.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblSIGL.Location = New System.Drawing.Point(5, 13)
        Me.lblSIGL.Name = "lblSIGL"
        Me.lblSIGL.Size = New System.Drawing.Size(55, 16)
        Me.lblSIGL.TabIndex = 1
        Me.lblSIGL.Tag = "SIGL"
        Me.lblSIGL.Text = "Label1"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.txtContenido)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(562, 342)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Contenido"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'txtContenido
        '
        Me.txtContenido.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtContenido.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContenido.Location = New System.Drawing.Point(6, 51)
        Me.txtContenido.Name = "txtContenido"
        Me.txtContenido.Size = New System.Drawing.Size(553, 308)
        Me.txtContenido.TabIndex = 0
        Me.txtContenido.Text = ""
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.DataGridView1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(562, 342)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Referencias"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.ColumnHeadersVisible = False
        Me.DataGridView1.GridColor = System.Drawing.SystemColors.ActiveCaption
        Me.DataGridView1.Location = New System.Drawing.Point(3, 55)
        Me.DataGridView1.Name = "DataGridView1"
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.Size = New System.Drawing.Size(553, 281)
        Me.DataGridView1.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 368)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.90756!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(573, 47)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.TableLayoutPanel2.ColumnCount = 6
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 44.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.btnSalir, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnPrestar, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnProximo, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnPrevio, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnComprobar, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnImprimir, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(274, 41)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'btnSalir
        '
        Me.btnSalir.ImageIndex = 3
        Me.btnSalir.ImageList = Me.ImageList1
        Me.btnSalir.Location = New System.Drawing.Point(49, 3)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(36, 35)
        Me.btnSalir.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.btnSalir, "Salir")
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "1479347877_Impresora.png")
        Me.ImageList1.Images.SetKeyName(1, "1477958209_button_cancel.png")
        Me.ImageList1.Images.SetKeyName(2, "search_48.png")
        Me.ImageList1.Images.SetKeyName(3, "1466462813_Log Out.png")
        Me.ImageList1.Images.SetKeyName(4, "previous.jpg")
        Me.ImageList1.Images.SetKeyName(5, "nextbutton.jpg")
        Me.ImageList1.Images.SetKeyName(6, "entregar.png")
        Me.ImageList1.Images.SetKeyName(7, "calendar_job_seeker.png")
        Me.ImageList1.Images.SetKeyName(8, "next_rec.png")
        Me.ImageList1.Images.SetKeyName(9, "prev_record.jpg")
        Me.ImageList1.Images.SetKeyName(10, "if_Glasses_2222909.png")
        '
        'btnPrestar
        '
        Me.btnPrestar.ImageIndex = 6
        Me.btnPrestar.ImageList = Me.ImageList1
        Me.btnPrestar.Location = New System.Drawing.Point(233, 3)
        Me.btnPrestar.Name = "btnPrestar"
        Me.btnPrestar.Size = New System.Drawing.Size(36, 35)
        Me.btnPrestar.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.btnPrestar, "Prestar")
        Me.btnPrestar.UseVisualStyleBackColor = True
        '
        'btnProximo
        '
        Me.btnProximo.ImageIndex = 8
        Me.btnProximo.ImageList = Me.ImageList1
        Me.btnProximo.Location = New System.Drawing.Point(187, 3)
        Me.btnProximo.Name = "btnProximo"
        Me.btnProximo.Size = New System.Drawing.Size(36, 35)
        Me.btnProximo.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.btnProximo, "Siguiente")
        Me.btnProximo.UseVisualStyleBackColor = True
        '
        'btnPrevio
        '
        Me.btnPrevio.ImageIndex = 9
        Me.btnPrevio.ImageList = Me.ImageList1
        Me.btnPrevio.Location = New System.Drawing.Point(141, 3)
        Me.btnPrevio.Name = "btnPrevio"
        Me.btnPrevio.Size = New System.Drawing.Size(36, 35)
        Me.btnPrevio.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.btnPrevio, "Anterior")
        Me.btnPrevio.UseVisualStyleBackColor = True
        '
        'btnComprobar
        '
        Me.btnComprobar.ImageIndex = 10
        Me.btnComprobar.ImageList = Me.ImageList1
        Me.btnComprobar.Location = New System.Drawing.Point(95, 3)
        Me.btnComprobar.Name = "btnComprobar"
        Me.btnComprobar.Size = New System.Drawing.Size(36, 35)
        Me.btnComprobar.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.btnComprobar, "Comprobar")
        Me.btnComprobar.UseVisualStyleBackColor = True
        '
        'btnImprimir
        '
        Me.btnImprimir.ImageIndex = 0
        Me.btnImprimir.ImageList = Me.ImageList1
        Me.btnImprimir.Location = New System.Drawing.Point(3, 3)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(36, 35)
        Me.btnImprimir.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.btnImprimir, "Imprimir")
        Me.btnImprimir.UseVisualStyleBackColor = True
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "Lite.gif")
        Me.ImageList2.Images.SetKeyName(1, "CINE.GIF")
        Me.ImageList2.Images.SetKeyName(2, "CLASICA.GIF")
        Me.ImageList2.Images.SetKeyName(3, "DIAPO.GIF")
        Me.ImageList2.Images.SetKeyName(4, "MULTI.GIF")
        Me.ImageList2.Images.SetKeyName(5, "Perio.GIF")
        Me.ImageList2.Images.SetKeyName(6, "POP.GIF")
        Me.ImageList2.Images.SetKeyName(7, "OTROS.GIF")
        '
        'FormaConsultarFichas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(573, 415)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "FormaConsultarFichas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Consultar Fichas"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.picTipo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RaterValoracion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Public WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Public WithEvents btnPrestar As System.Windows.Forms.Button
    Public WithEvents btnProximo As System.Windows.Forms.Button
    Public WithEvents btnPrevio As System.Windows.Forms.Button
    Public WithEvents btnComprobar As System.Windows.Forms.Button
    Public WithEvents btnImprimir As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents btnSalir As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblLeti As System.Windows.Forms.Label
    Friend WithEvents lblNUCO As System.Windows.Forms.Label
    Friend WithEvents lblNuli As System.Windows.Forms.Label
    Friend WithEvents lblSIGL As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents lblCondicio As System.Windows.Forms.Label
    Friend WithEvents txtContenido As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents RaterValoracion As Rater
    Friend WithEvents picTipo As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
End Class
