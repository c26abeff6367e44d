Partial Class FormaLibros
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormaLibros))
        Me.tabLibros = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.lblF2 = New System.Windows.Forms.Label()
        Me.Rater1 = New Rater()
        Me.txtADAP = New System.Windows.Forms.TextBox()
        Me.lblADAP = New System.Windows.Forms.Label()
        Me.cmbTipo = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopiarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PegarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.chkDESI = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtNuli = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmbGene = New System.Windows.Forms.ComboBox()
        Me.lblGENE = New System.Windows.Forms.Label()
        Me.cmbPUBL = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblISBN = New System.Windows.Forms.Label()
        Me.txtISBN = New System.Windows.Forms.TextBox()
        Me.txtTRAD = New System.Windows.Forms.TextBox()
        Me.lblTRAD = New System.Windows.Forms.Label()
        Me.txtTORI = New System.Windows.Forms.TextBox()
        Me.lblTORI = New System.Windows.Forms.Label()
        Me.lblAUT2 = New System.Windows.Forms.Label()
        Me.txtAUT1 = New System.Windows.Forms.TextBox()
        Me.txtAUT2 = New System.Windows.Forms.TextBox()
        Me.lblAut1 = New System.Windows.Forms.Label()
        Me.txtAUTO = New System.Windows.Forms.TextBox()
        Me.lblAuto = New System.Windows.Forms.Label()
        Me.txtTIT1 = New System.Windows.Forms.TextBox()
        Me.lblTIT1 = New System.Windows.Forms.Label()
        Me.txtTITU = New System.Windows.Forms.TextBox()
        Me.cmbForm = New System.Windows.Forms.ComboBox()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPUBL = New System.Windows.Forms.TextBox()
        Me.txtValo = New System.Windows.Forms.TextBox()
        Me.txtGENE = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.txtFORM = New System.Windows.Forms.TextBox()
        Me.txtDESI = New System.Windows.Forms.TextBox()
        Me.txtFOTO = New System.Windows.Forms.TextBox()
        Me.txtTipo = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.cmbFotografia = New System.Windows.Forms.ComboBox()
        Me.cmbForm1 = New System.Windows.Forms.ComboBox()
        Me.cmbIdio = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblVOLU = New System.Windows.Forms.Label()
        Me.txtVOLU = New System.Windows.Forms.TextBox()
        Me.lblPAGI = New System.Windows.Forms.Label()
        Me.txtPAGI = New System.Windows.Forms.TextBox()
        Me.lblTAMA = New System.Windows.Forms.Label()
        Me.txtTAMA = New System.Windows.Forms.TextBox()
        Me.lblEDIC = New System.Windows.Forms.Label()
        Me.txtEDIC = New System.Windows.Forms.TextBox()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.txtEDIT = New System.Windows.Forms.TextBox()
        Me.txtCIUD = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblEDIT = New System.Windows.Forms.Label()
        Me.lblCIUD = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtIdio = New System.Windows.Forms.TextBox()
        Me.txtFOTOGRAFIA = New System.Windows.Forms.TextBox()
        Me.txtFORM1 = New System.Windows.Forms.TextBox()
        Me.txtAnoP = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtCONTMEMO = New System.Windows.Forms.RichTextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnRemoveRef = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnAddRef = New System.Windows.Forms.Button()
        Me.dtvRefeIncorp = New System.Windows.Forms.DataGridView()
        Me.dtgReferencias = New System.Windows.Forms.DataGridView()
        Me.txtRefe = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnModificar = New System.Windows.Forms.Button()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.btnEliminar = New System.Windows.Forms.Button()
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.btnAceptar = New System.Windows.Forms.Button()
        Me.btnLimpiar = New System.Windows.Forms.Button()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.btnDuplicar = New System.Windows.Forms.Button()
        Me.btnAnt = New System.Windows.Forms.Button()
        Me.btnProx = New System.Windows.Forms.Button()
        Me.btnLast = New System.Windows.Forms.Button()
        Me.btnFirst = New System.Windows.Forms.Button()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.ImageList4 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnOtro = New System.Windows.Forms.Button()
        Me.btnAceptar1 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.tabLibros.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.Rater1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.dtvRefeIncorp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtgReferencias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabLibros
        '
        Me.tabLibros.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabLibros.Controls.Add(Me.TabPage1)
        Me.tabLibros.Controls.Add(Me.TabPage2)
        Me.tabLibros.Controls.Add(Me.TabPage3)
        Me.tabLibros.Controls.Add(Me.TabPage4)
        Me.tabLibros.Location = New System.Drawing.Point(3, 3)
        Me.tabLibros.Name = "tabLibros"
        Me.tabLibros.SelectedIndex = 0
        Me.tabLibros.Size = New System.Drawing.Size(680, 374)
        Me.tabLibros.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.lblF2)
        Me.TabPage1.Controls.Add(Me.Rater1)
        Me.TabPage1.Controls.Add(Me.txtADAP)
        Me.TabPage1.Controls.Add(Me.lblADAP)
        Me.TabPage1.Controls.Add(Me.cmbTipo)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.chkDESI)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.TextBox12)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.TextBox11)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.TextBox10)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.txtNuli)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.cmbGene)
        Me.TabPage1.Controls.Add(Me.lblGENE)
        Me.TabPage1.Controls.Add(Me.cmbPUBL)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.DateTimePicker1)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.lblISBN)
        Me.TabPage1.Controls.Add(Me.txtISBN)
        Me.TabPage1.Controls.Add(Me.txtTRAD)
        Me.TabPage1.Controls.Add(Me.lblTRAD)
        Me.TabPage1.Controls.Add(Me.txtTORI)
        Me.TabPage1.Controls.Add(Me.lblTORI)
        Me.TabPage1.Controls.Add(Me.lblAUT2)
        Me.TabPage1.Controls.Add(Me.txtAUT1)
        Me.TabPage1.Controls.Add(Me.txtAUT2)
        Me.TabPage1.Controls.Add(Me.lblAut1)
        Me.TabPage1.Controls.Add(Me.txtAUTO)
        Me.TabPage1.Controls.Add(Me.lblAuto)
        Me.TabPage1.Controls.Add(Me.txtTIT1)
        Me.TabPage1.Controls.Add(Me.lblTIT1)
        Me.TabPage1.Controls.Add(Me.txtTITU)
        Me.TabPage1.Controls.Add(Me.cmbForm)
        Me.TabPage1.Controls.Add(Me.lblTitulo)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.txtPUBL)
        Me.TabPage1.Controls.Add(Me.txtValo)
        Me.TabPage1.Controls.Add(Me.txtGENE)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.txtFORM)
        Me.TabPage1.Controls.Add(Me.txtDESI)
        Me.TabPage1.Controls.Add(Me.txtFOTO)
        Me.TabPage1.Controls.Add(Me.txtTipo)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(672, 348)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Area de Título"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'lblF2
        '
        Me.lblF2.AutoSize = True
        Me.lblF2.ForeColor = System.Drawing.Color.Blue
        Me.lblF2.Location = New System.Drawing.Point(228, 297)
        Me.lblF2.Name = "lblF2"
        Me.lblF2.Size = New System.Drawing.Size(78, 13)
        Me.lblF2.TabIndex = 50
        Me.lblF2.Text = "En F2 Materias"
        Me.lblF2.Visible = False
        '
        'Rater1
        '
        Me.Rater1.CurrentRating = 0
        Me.Rater1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rater1.LabelAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.Rater1.LabelShow = False
        Me.Rater1.LabelText = "Valoracion"
        Me.Rater1.LabelTextItems = New String() {"Mala", "Regular", "Buena", "Mejor", "El Mejor"}
        Me.Rater1.LabelTypeHover = Rater.eLabelType.[Text]
        Me.Rater1.Location = New System.Drawing.Point(400, 313)
        Me.Rater1.Margin = New System.Windows.Forms.Padding(4)
        Me.Rater1.Name = "Rater1"
        Me.Rater1.RadiusInner = 2.0!
        Me.Rater1.RadiusOuter = 10.0!
        Me.Rater1.Size = New System.Drawing.Size(126, 20)
        Me.Rater1.TabIndex = 49
        '
        'txtADAP
        '
        Me.txtADAP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtADAP.Location = New System.Drawing.Point(589, 190)
        Me.txtADAP.Name = "txtADAP"
        Me.txtADAP.Size = New System.Drawing.Size(67, 20)
        Me.txtADAP.TabIndex = 8
        Me.txtADAP.Tag = "ADAP"
        Me.txtADAP.Visible = False
        '
        'lblADAP
        '
        Me.lblADAP.AutoSize = True
        Me.lblADAP.Location = New System.Drawing.Point(586, 174)
        Me.lblADAP.Name = "lblADAP"
        Me.lblADAP.Size = New System.Drawing.Size(61, 13)
        Me.lblADAP.TabIndex = 48
        Me.lblADAP.Text = "Adaptación"
        Me.lblADAP.Visible = False
        '
        'cmbTipo
        '
        Me.cmbTipo.FormattingEnabled = True
        Me.cmbTipo.Location = New System.Drawing.Point(14, 27)
        Me.cmbTipo.Name = "cmbTipo"
        Me.cmbTipo.Size = New System.Drawing.Size(118, 21)
        Me.cmbTipo.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.ImageIndex = 0
        Me.Button1.ImageList = Me.ImageList2
        Me.Button1.Location = New System.Drawing.Point(614, 106)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(27, 25)
        Me.Button1.TabIndex = 44
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.ToolTip1.SetToolTip(Me.Button1, "Cargar Imagen")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "subirImagen.png")
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PictureBox1.Location = New System.Drawing.Point(577, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(92, 97)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 43
        Me.PictureBox1.TabStop = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopiarToolStripMenuItem, Me.PegarToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(110, 48)
        '
        'CopiarToolStripMenuItem
        '
        Me.CopiarToolStripMenuItem.Name = "CopiarToolStripMenuItem"
        Me.CopiarToolStripMenuItem.Size = New System.Drawing.Size(109, 22)
        Me.CopiarToolStripMenuItem.Text = "Copiar"
        '
        'PegarToolStripMenuItem
        '
        Me.PegarToolStripMenuItem.Name = "PegarToolStripMenuItem"
        Me.PegarToolStripMenuItem.Size = New System.Drawing.Size(109, 22)
        Me.PegarToolStripMenuItem.Text = "Pegar"
        '
        'chkDESI
        '
        Me.chkDESI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkDESI.AutoSize = True
        Me.chkDESI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDESI.Location = New System.Drawing.Point(558, 309)
        Me.chkDESI.Name = "chkDESI"
        Me.chkDESI.Size = New System.Drawing.Size(94, 20)
        Me.chkDESI.TabIndex = 36
        Me.chkDESI.Tag = ""
        Me.chkDESI.Text = "Desiderata"
        Me.chkDESI.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(433, 297)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(57, 13)
        Me.Label18.TabIndex = 34
        Me.Label18.Text = "Valoración"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(278, 313)
        Me.TextBox12.MaxLength = 3
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(78, 20)
        Me.TextBox12.TabIndex = 16
        Me.TextBox12.Tag = "LETI"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(314, 297)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(35, 13)
        Me.Label17.TabIndex = 32
        Me.Label17.Text = "Título"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(192, 313)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(80, 20)
        Me.TextBox11.TabIndex = 15
        Me.TextBox11.Tag = "NUCO"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(192, 297)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(30, 13)
        Me.Label16.TabIndex = 30
        Me.Label16.Text = "CDU"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(113, 312)
        Me.TextBox10.MaxLength = 3
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(73, 20)
        Me.TextBox10.TabIndex = 14
        Me.TextBox10.Tag = "SIGL"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(118, 297)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(44, 13)
        Me.Label15.TabIndex = 28
        Me.Label15.Text = "Director"
        '
        'txtNuli
        '
        Me.txtNuli.BackColor = System.Drawing.SystemColors.Info
        Me.txtNuli.Location = New System.Drawing.Point(14, 313)
        Me.txtNuli.Name = "txtNuli"
        Me.txtNuli.Size = New System.Drawing.Size(78, 20)
        Me.txtNuli.TabIndex = 27
        Me.txtNuli.TabStop = False
        Me.txtNuli.Tag = "NULI"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(11, 297)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(81, 13)
        Me.Label14.TabIndex = 26
        Me.Label14.Text = "Nro de Registro"
        '
        'cmbGene
        '
        Me.cmbGene.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGene.FormattingEnabled = True
        Me.cmbGene.Location = New System.Drawing.Point(362, 271)
        Me.cmbGene.Name = "cmbGene"
        Me.cmbGene.Size = New System.Drawing.Size(305, 21)
        Me.cmbGene.TabIndex = 13
        Me.cmbGene.Tag = ""
        '
        'lblGENE
        '
        Me.lblGENE.AutoSize = True
        Me.lblGENE.Location = New System.Drawing.Point(360, 256)
        Me.lblGENE.Name = "lblGENE"
        Me.lblGENE.Size = New System.Drawing.Size(42, 13)
        Me.lblGENE.TabIndex = 24
        Me.lblGENE.Text = "Género"
        '
        'cmbPUBL
        '
        Me.cmbPUBL.FormattingEnabled = True
        Me.cmbPUBL.Location = New System.Drawing.Point(14, 270)
        Me.cmbPUBL.Name = "cmbPUBL"
        Me.cmbPUBL.Size = New System.Drawing.Size(340, 21)
        Me.cmbPUBL.TabIndex = 12
        Me.cmbPUBL.Tag = ""
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(11, 256)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 13)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "Adecuado para"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(503, 229)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(160, 20)
        Me.DateTimePicker1.TabIndex = 11
        Me.DateTimePicker1.Tag = ""
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(499, 213)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(62, 13)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Adquirido el"
        '
        'lblISBN
        '
        Me.lblISBN.AutoSize = True
        Me.lblISBN.Location = New System.Drawing.Point(357, 213)
        Me.lblISBN.Name = "lblISBN"
        Me.lblISBN.Size = New System.Drawing.Size(32, 13)
        Me.lblISBN.TabIndex = 19
        Me.lblISBN.Text = "ISBN"
        '
        'txtISBN
        '
        Me.txtISBN.Location = New System.Drawing.Point(360, 229)
        Me.txtISBN.Name = "txtISBN"
        Me.txtISBN.Size = New System.Drawing.Size(136, 20)
        Me.txtISBN.TabIndex = 10
        Me.txtISBN.Tag = "ISBN"
        '
        'txtTRAD
        '
        Me.txtTRAD.Location = New System.Drawing.Point(14, 229)
        Me.txtTRAD.Name = "txtTRAD"
        Me.txtTRAD.Size = New System.Drawing.Size(343, 20)
        Me.txtTRAD.TabIndex = 9
        Me.txtTRAD.Tag = "TRAD"
        '
        'lblTRAD
        '
        Me.lblTRAD.AutoSize = True
        Me.lblTRAD.Location = New System.Drawing.Point(11, 213)
        Me.lblTRAD.Name = "lblTRAD"
        Me.lblTRAD.Size = New System.Drawing.Size(53, 13)
        Me.lblTRAD.TabIndex = 16
        Me.lblTRAD.Text = "Traductor"
        '
        'txtTORI
        '
        Me.txtTORI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTORI.Location = New System.Drawing.Point(13, 190)
        Me.txtTORI.Name = "txtTORI"
        Me.txtTORI.Size = New System.Drawing.Size(649, 20)
        Me.txtTORI.TabIndex = 7
        Me.txtTORI.Tag = "TORI"
        '
        'lblTORI
        '
        Me.lblTORI.AutoSize = True
        Me.lblTORI.Location = New System.Drawing.Point(11, 174)
        Me.lblTORI.Name = "lblTORI"
        Me.lblTORI.Size = New System.Drawing.Size(73, 13)
        Me.lblTORI.TabIndex = 14
        Me.lblTORI.Text = "Título Original"
        '
        'lblAUT2
        '
        Me.lblAUT2.AutoSize = True
        Me.lblAUT2.Location = New System.Drawing.Point(366, 134)
        Me.lblAUT2.Name = "lblAUT2"
        Me.lblAUT2.Size = New System.Drawing.Size(66, 13)
        Me.lblAUT2.TabIndex = 13
        Me.lblAUT2.Text = "Tercer Autor"
        '
        'txtAUT1
        '
        Me.txtAUT1.Location = New System.Drawing.Point(14, 150)
        Me.txtAUT1.Name = "txtAUT1"
        Me.txtAUT1.Size = New System.Drawing.Size(343, 20)
        Me.txtAUT1.TabIndex = 5
        Me.txtAUT1.Tag = "AUT1"
        '
        'txtAUT2
        '
        Me.txtAUT2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAUT2.Location = New System.Drawing.Point(360, 150)
        Me.txtAUT2.Name = "txtAUT2"
        Me.txtAUT2.Size = New System.Drawing.Size(302, 20)
        Me.txtAUT2.TabIndex = 6
        Me.txtAUT2.Tag = "AUT2"
        '
        'lblAut1
        '
        Me.lblAut1.AutoSize = True
        Me.lblAut1.Location = New System.Drawing.Point(11, 134)
        Me.lblAut1.Name = "lblAut1"
        Me.lblAut1.Size = New System.Drawing.Size(78, 13)
        Me.lblAut1.TabIndex = 10
        Me.lblAut1.Text = "Segundo Autor"
        '
        'txtAUTO
        '
        Me.txtAUTO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAUTO.Location = New System.Drawing.Point(13, 111)
        Me.txtAUTO.Name = "txtAUTO"
        Me.txtAUTO.Size = New System.Drawing.Size(562, 20)
        Me.txtAUTO.TabIndex = 4
        Me.txtAUTO.Tag = "AUTO"
        '
        'lblAuto
        '
        Me.lblAuto.AutoSize = True
        Me.lblAuto.Location = New System.Drawing.Point(11, 93)
        Me.lblAuto.Name = "lblAuto"
        Me.lblAuto.Size = New System.Drawing.Size(32, 13)
        Me.lblAuto.TabIndex = 8
        Me.lblAuto.Text = "Autor"
        '
        'txtTIT1
        '
        Me.txtTIT1.AcceptsTab = True
        Me.txtTIT1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTIT1.Location = New System.Drawing.Point(14, 70)
        Me.txtTIT1.Name = "txtTIT1"
        Me.txtTIT1.Size = New System.Drawing.Size(561, 20)
        Me.txtTIT1.TabIndex = 3
        Me.txtTIT1.Tag = "TIT1"
        '
        'lblTIT1
        '
        Me.lblTIT1.AutoSize = True
        Me.lblTIT1.Location = New System.Drawing.Point(11, 52)
        Me.lblTIT1.Name = "lblTIT1"
        Me.lblTIT1.Size = New System.Drawing.Size(50, 13)
        Me.lblTIT1.TabIndex = 6
        Me.lblTIT1.Text = "Subtítulo"
        '
        'txtTITU
        '
        Me.txtTITU.AcceptsTab = True
        Me.txtTITU.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTITU.Location = New System.Drawing.Point(299, 27)
        Me.txtTITU.Name = "txtTITU"
        Me.txtTITU.Size = New System.Drawing.Size(276, 20)
        Me.txtTITU.TabIndex = 2
        Me.txtTITU.Tag = "TITU"
        '
        'cmbForm
        '
        Me.cmbForm.FormattingEnabled = True
        Me.cmbForm.Location = New System.Drawing.Point(138, 27)
        Me.cmbForm.Name = "cmbForm"
        Me.cmbForm.Size = New System.Drawing.Size(152, 21)
        Me.cmbForm.TabIndex = 1
        Me.cmbForm.Tag = ""
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Location = New System.Drawing.Point(292, 12)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(35, 13)
        Me.lblTitulo.TabIndex = 2
        Me.lblTitulo.Text = "Título"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(138, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Tipo"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Documento"
        '
        'txtPUBL
        '
        Me.txtPUBL.BackColor = System.Drawing.Color.OrangeRed
        Me.txtPUBL.Location = New System.Drawing.Point(14, 272)
        Me.txtPUBL.Name = "txtPUBL"
        Me.txtPUBL.Size = New System.Drawing.Size(42, 20)
        Me.txtPUBL.TabIndex = 41
        Me.txtPUBL.Tag = "PUBL"
        '
        'txtValo
        '
        Me.txtValo.BackColor = System.Drawing.Color.OrangeRed
        Me.txtValo.Location = New System.Drawing.Point(339, 313)
        Me.txtValo.Name = "txtValo"
        Me.txtValo.Size = New System.Drawing.Size(10, 20)
        Me.txtValo.TabIndex = 40
        Me.txtValo.Tag = "VALO"
        '
        'txtGENE
        '
        Me.txtGENE.BackColor = System.Drawing.Color.OrangeRed
        Me.txtGENE.Location = New System.Drawing.Point(81, 270)
        Me.txtGENE.Name = "txtGENE"
        Me.txtGENE.Size = New System.Drawing.Size(31, 20)
        Me.txtGENE.TabIndex = 37
        Me.txtGENE.Tag = "GENE"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.OrangeRed
        Me.TextBox1.Location = New System.Drawing.Point(502, 228)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(26, 20)
        Me.TextBox1.TabIndex = 39
        Me.TextBox1.Tag = "SOLI"
        '
        'txtFORM
        '
        Me.txtFORM.BackColor = System.Drawing.Color.OrangeRed
        Me.txtFORM.Location = New System.Drawing.Point(137, 28)
        Me.txtFORM.Name = "txtFORM"
        Me.txtFORM.Size = New System.Drawing.Size(31, 20)
        Me.txtFORM.TabIndex = 38
        Me.txtFORM.Tag = "FORM"
        '
        'txtDESI
        '
        Me.txtDESI.BackColor = System.Drawing.Color.OrangeRed
        Me.txtDESI.Location = New System.Drawing.Point(589, 311)
        Me.txtDESI.Name = "txtDESI"
        Me.txtDESI.Size = New System.Drawing.Size(18, 20)
        Me.txtDESI.TabIndex = 42
        Me.txtDESI.Tag = "DESI"
        '
        'txtFOTO
        '
        Me.txtFOTO.BackColor = System.Drawing.Color.Red
        Me.txtFOTO.Location = New System.Drawing.Point(614, 27)
        Me.txtFOTO.Name = "txtFOTO"
        Me.txtFOTO.Size = New System.Drawing.Size(10, 20)
        Me.txtFOTO.TabIndex = 45
        Me.txtFOTO.Tag = "FOTO"
        '
        'txtTipo
        '
        Me.txtTipo.BackColor = System.Drawing.Color.OrangeRed
        Me.txtTipo.Location = New System.Drawing.Point(14, 29)
        Me.txtTipo.Name = "txtTipo"
        Me.txtTipo.Size = New System.Drawing.Size(21, 20)
        Me.txtTipo.TabIndex = 46
        Me.txtTipo.Tag = "TIPO"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.cmbFotografia)
        Me.TabPage2.Controls.Add(Me.cmbForm1)
        Me.TabPage2.Controls.Add(Me.cmbIdio)
        Me.TabPage2.Controls.Add(Me.Label32)
        Me.TabPage2.Controls.Add(Me.TextBox22)
        Me.TabPage2.Controls.Add(Me.Label31)
        Me.TabPage2.Controls.Add(Me.TextBox21)
        Me.TabPage2.Controls.Add(Me.Label30)
        Me.TabPage2.Controls.Add(Me.TextBox20)
        Me.TabPage2.Controls.Add(Me.Label29)
        Me.TabPage2.Controls.Add(Me.TextBox19)
        Me.TabPage2.Controls.Add(Me.Label28)
        Me.TabPage2.Controls.Add(Me.lblVOLU)
        Me.TabPage2.Controls.Add(Me.txtVOLU)
        Me.TabPage2.Controls.Add(Me.lblPAGI)
        Me.TabPage2.Controls.Add(Me.txtPAGI)
        Me.TabPage2.Controls.Add(Me.lblTAMA)
        Me.TabPage2.Controls.Add(Me.txtTAMA)
        Me.TabPage2.Controls.Add(Me.lblEDIC)
        Me.TabPage2.Controls.Add(Me.txtEDIC)
        Me.TabPage2.Controls.Add(Me.NumericUpDown2)
        Me.TabPage2.Controls.Add(Me.txtEDIT)
        Me.TabPage2.Controls.Add(Me.txtCIUD)
        Me.TabPage2.Controls.Add(Me.Label23)
        Me.TabPage2.Controls.Add(Me.lblEDIT)
        Me.TabPage2.Controls.Add(Me.lblCIUD)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.txtIdio)
        Me.TabPage2.Controls.Add(Me.txtFOTOGRAFIA)
        Me.TabPage2.Controls.Add(Me.txtFORM1)
        Me.TabPage2.Controls.Add(Me.txtAnoP)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(672, 348)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Area de Edición"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'cmbFotografia
        '
        Me.cmbFotografia.FormattingEnabled = True
        Me.cmbFotografia.Location = New System.Drawing.Point(15, 101)
        Me.cmbFotografia.Name = "cmbFotografia"
        Me.cmbFotografia.Size = New System.Drawing.Size(206, 21)
        Me.cmbFotografia.TabIndex = 28
        '
        'cmbForm1
        '
        Me.cmbForm1.FormattingEnabled = True
        Me.cmbForm1.Location = New System.Drawing.Point(511, 100)
        Me.cmbForm1.Name = "cmbForm1"
        Me.cmbForm1.Size = New System.Drawing.Size(139, 21)
        Me.cmbForm1.TabIndex = 27
        Me.cmbForm1.Visible = False
        '
        'cmbIdio
        '
        Me.cmbIdio.FormattingEnabled = True
        Me.cmbIdio.Location = New System.Drawing.Point(16, 300)
        Me.cmbIdio.Name = "cmbIdio"
        Me.cmbIdio.Size = New System.Drawing.Size(308, 21)
        Me.cmbIdio.TabIndex = 25
        Me.cmbIdio.Tag = ""
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(13, 284)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(38, 13)
        Me.Label32.TabIndex = 24
        Me.Label32.Text = "Idioma"
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(14, 261)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(637, 20)
        Me.TextBox22.TabIndex = 23
        Me.TextBox22.Tag = "UBIC"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(12, 245)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(55, 13)
        Me.Label31.TabIndex = 22
        Me.Label31.Text = "Ubicación"
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(14, 222)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(637, 20)
        Me.TextBox21.TabIndex = 21
        Me.TextBox21.Tag = "NOTA"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(12, 206)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(35, 13)
        Me.Label30.TabIndex = 20
        Me.Label30.Text = "Notas"
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(15, 183)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(637, 20)
        Me.TextBox20.TabIndex = 19
        Me.TextBox20.Tag = "OBSE"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(13, 167)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(78, 13)
        Me.Label29.TabIndex = 18
        Me.Label29.Text = "Observaciones"
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(15, 140)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(637, 20)
        Me.TextBox19.TabIndex = 17
        Me.TextBox19.Tag = "COLE"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(13, 124)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(54, 13)
        Me.Label28.TabIndex = 16
        Me.Label28.Text = "Colección"
        '
        'lblVOLU
        '
        Me.lblVOLU.AutoSize = True
        Me.lblVOLU.Location = New System.Drawing.Point(227, 85)
        Me.lblVOLU.Name = "lblVOLU"
        Me.lblVOLU.Size = New System.Drawing.Size(59, 13)
        Me.lblVOLU.TabIndex = 15
        Me.lblVOLU.Text = "Volumenes"
        '
        'txtVOLU
        '
        Me.txtVOLU.Location = New System.Drawing.Point(227, 101)
        Me.txtVOLU.Name = "txtVOLU"
        Me.txtVOLU.Size = New System.Drawing.Size(146, 20)
        Me.txtVOLU.TabIndex = 14
        Me.txtVOLU.Tag = "VOLU"
        '
        'lblPAGI
        '
        Me.lblPAGI.AutoSize = True
        Me.lblPAGI.Location = New System.Drawing.Point(382, 85)
        Me.lblPAGI.Name = "lblPAGI"
        Me.lblPAGI.Size = New System.Drawing.Size(45, 13)
        Me.lblPAGI.TabIndex = 13
        Me.lblPAGI.Text = "Páginas"
        '
        'txtPAGI
        '
        Me.txtPAGI.Location = New System.Drawing.Point(377, 101)
        Me.txtPAGI.Name = "txtPAGI"
        Me.txtPAGI.Size = New System.Drawing.Size(125, 20)
        Me.txtPAGI.TabIndex = 12
        Me.txtPAGI.Tag = "PAGI"
        '
        'lblTAMA
        '
        Me.lblTAMA.AutoSize = True
        Me.lblTAMA.Location = New System.Drawing.Point(508, 85)
        Me.lblTAMA.Name = "lblTAMA"
        Me.lblTAMA.Size = New System.Drawing.Size(45, 13)
        Me.lblTAMA.TabIndex = 11
        Me.lblTAMA.Text = "Formato"
        '
        'txtTAMA
        '
        Me.txtTAMA.Location = New System.Drawing.Point(511, 101)
        Me.txtTAMA.Name = "txtTAMA"
        Me.txtTAMA.Size = New System.Drawing.Size(139, 20)
        Me.txtTAMA.TabIndex = 10
        Me.txtTAMA.Tag = "TAMA"
        '
        'lblEDIC
        '
        Me.lblEDIC.AutoSize = True
        Me.lblEDIC.Location = New System.Drawing.Point(13, 85)
        Me.lblEDIC.Name = "lblEDIC"
        Me.lblEDIC.Size = New System.Drawing.Size(42, 13)
        Me.lblEDIC.TabIndex = 9
        Me.lblEDIC.Text = "Edición"
        '
        'txtEDIC
        '
        Me.txtEDIC.Location = New System.Drawing.Point(14, 101)
        Me.txtEDIC.Name = "txtEDIC"
        Me.txtEDIC.Size = New System.Drawing.Size(207, 20)
        Me.txtEDIC.TabIndex = 8
        Me.txtEDIC.Tag = "EDIC"
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Location = New System.Drawing.Point(511, 58)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {2050, 0, 0, 0})
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {1200, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(139, 20)
        Me.NumericUpDown2.TabIndex = 7
        Me.NumericUpDown2.Tag = ""
        Me.NumericUpDown2.Value = New Decimal(New Integer() {1999, 0, 0, 0})
        '
        'txtEDIT
        '
        Me.txtEDIT.Location = New System.Drawing.Point(227, 59)
        Me.txtEDIT.Name = "txtEDIT"
        Me.txtEDIT.Size = New System.Drawing.Size(275, 20)
        Me.txtEDIT.TabIndex = 6
        Me.txtEDIT.Tag = "EDIT"
        '
        'txtCIUD
        '
        Me.txtCIUD.Location = New System.Drawing.Point(15, 59)
        Me.txtCIUD.Name = "txtCIUD"
        Me.txtCIUD.Size = New System.Drawing.Size(206, 20)
        Me.txtCIUD.TabIndex = 5
        Me.txtCIUD.Tag = "CIUD"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(508, 43)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(26, 13)
        Me.Label23.TabIndex = 4
        Me.Label23.Text = "Año"
        '
        'lblEDIT
        '
        Me.lblEDIT.AutoSize = True
        Me.lblEDIT.Location = New System.Drawing.Point(224, 43)
        Me.lblEDIT.Name = "lblEDIT"
        Me.lblEDIT.Size = New System.Drawing.Size(44, 13)
        Me.lblEDIT.TabIndex = 3
        Me.lblEDIT.Text = "Editorial"
        '
        'lblCIUD
        '
        Me.lblCIUD.AutoSize = True
        Me.lblCIUD.Location = New System.Drawing.Point(13, 43)
        Me.lblCIUD.Name = "lblCIUD"
        Me.lblCIUD.Size = New System.Drawing.Size(69, 13)
        Me.lblCIUD.TabIndex = 2
        Me.lblCIUD.Text = "Publicado en"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label20.Location = New System.Drawing.Point(531, 11)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(57, 20)
        Me.Label20.TabIndex = 1
        Me.Label20.Tag = ""
        Me.Label20.Text = "lblNuli"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label19.Location = New System.Drawing.Point(11, 11)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(71, 20)
        Me.Label19.TabIndex = 0
        Me.Label19.Tag = "TITU"
        Me.Label19.Text = "lblTitulo"
        '
        'txtIdio
        '
        Me.txtIdio.BackColor = System.Drawing.Color.Red
        Me.txtIdio.Location = New System.Drawing.Point(258, 300)
        Me.txtIdio.Name = "txtIdio"
        Me.txtIdio.Size = New System.Drawing.Size(66, 20)
        Me.txtIdio.TabIndex = 26
        Me.txtIdio.Tag = "IDIO"
        '
        'txtFOTOGRAFIA
        '
        Me.txtFOTOGRAFIA.BackColor = System.Drawing.Color.Red
        Me.txtFOTOGRAFIA.Location = New System.Drawing.Point(104, 101)
        Me.txtFOTOGRAFIA.Name = "txtFOTOGRAFIA"
        Me.txtFOTOGRAFIA.Size = New System.Drawing.Size(32, 20)
        Me.txtFOTOGRAFIA.TabIndex = 29
        Me.txtFOTOGRAFIA.Tag = "IDCAL"
        '
        'txtFORM1
        '
        Me.txtFORM1.BackColor = System.Drawing.Color.OrangeRed
        Me.txtFORM1.Location = New System.Drawing.Point(511, 100)
        Me.txtFORM1.Name = "txtFORM1"
        Me.txtFORM1.Size = New System.Drawing.Size(31, 20)
        Me.txtFORM1.TabIndex = 39
        Me.txtFORM1.Tag = "FORM1"
        '
        'txtAnoP
        '
        Me.txtAnoP.BackColor = System.Drawing.Color.Red
        Me.txtAnoP.ForeColor = System.Drawing.SystemColors.InfoText
        Me.txtAnoP.Location = New System.Drawing.Point(552, 57)
        Me.txtAnoP.Name = "txtAnoP"
        Me.txtAnoP.Size = New System.Drawing.Size(10, 20)
        Me.txtAnoP.TabIndex = 40
        Me.txtAnoP.Tag = "ANOP"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label37)
        Me.TabPage3.Controls.Add(Me.txtCONTMEMO)
        Me.TabPage3.Controls.Add(Me.Label33)
        Me.TabPage3.Controls.Add(Me.Label34)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(672, 348)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Area de Contenidos"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(11, 39)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(141, 13)
        Me.Label37.TabIndex = 5
        Me.Label37.Text = "Contenido, Sinopsis o Indice"
        '
        'txtCONTMEMO
        '
        Me.txtCONTMEMO.Location = New System.Drawing.Point(5, 55)
        Me.txtCONTMEMO.Name = "txtCONTMEMO"
        Me.txtCONTMEMO.Size = New System.Drawing.Size(652, 287)
        Me.txtCONTMEMO.TabIndex = 4
        Me.txtCONTMEMO.Text = ""
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label33.Location = New System.Drawing.Point(530, 10)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(57, 20)
        Me.Label33.TabIndex = 3
        Me.Label33.Tag = "NULI"
        Me.Label33.Text = "lblNuli"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label34.Location = New System.Drawing.Point(10, 10)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(71, 20)
        Me.Label34.TabIndex = 2
        Me.Label34.Tag = "TITU"
        Me.Label34.Text = "lblTitulo"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Button2)
        Me.TabPage4.Controls.Add(Me.btnRemoveRef)
        Me.TabPage4.Controls.Add(Me.btnAddRef)
        Me.TabPage4.Controls.Add(Me.dtvRefeIncorp)
        Me.TabPage4.Controls.Add(Me.dtgReferencias)
        Me.TabPage4.Controls.Add(Me.txtRefe)
        Me.TabPage4.Controls.Add(Me.Label39)
        Me.TabPage4.Controls.Add(Me.Label38)
        Me.TabPage4.Controls.Add(Me.Label35)
        Me.TabPage4.Controls.Add(Me.Label36)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(672, 348)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Area de Referencias"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.ImageIndex = 0
        Me.Button2.ImageList = Me.ImageList3
        Me.Button2.Location = New System.Drawing.Point(264, 103)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(25, 23)
        Me.Button2.TabIndex = 15
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "search_48.png")
        '
        'btnRemoveRef
        '
        Me.btnRemoveRef.Enabled = False
        Me.btnRemoveRef.ImageIndex = 12
        Me.btnRemoveRef.ImageList = Me.ImageList1
        Me.btnRemoveRef.Location = New System.Drawing.Point(295, 215)
        Me.btnRemoveRef.Name = "btnRemoveRef"
        Me.btnRemoveRef.Size = New System.Drawing.Size(31, 35)
        Me.btnRemoveRef.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.btnRemoveRef, "Quitar referencia")
        Me.btnRemoveRef.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "1479347877_Impresora.png")
        Me.ImageList1.Images.SetKeyName(1, "1477958209_button_cancel.png")
        Me.ImageList1.Images.SetKeyName(2, "1477958206_Cancel.png")
        Me.ImageList1.Images.SetKeyName(3, "1466462813_Log Out.png")
        Me.ImageList1.Images.SetKeyName(4, "registrar.jpg")
        Me.ImageList1.Images.SetKeyName(5, "autorizacion.jpg")
        Me.ImageList1.Images.SetKeyName(6, "CleanUp.png")
        Me.ImageList1.Images.SetKeyName(7, "1466462756_Document_Add.png")
        Me.ImageList1.Images.SetKeyName(8, "previous.jpg")
        Me.ImageList1.Images.SetKeyName(9, "nextbutton.jpg")
        Me.ImageList1.Images.SetKeyName(10, "search_48.png")
        Me.ImageList1.Images.SetKeyName(11, "Creative-Freedom-Shimmer-Document-Add.ico")
        Me.ImageList1.Images.SetKeyName(12, "Icojam-Blue-Bits-Document-remove.ico")
        Me.ImageList1.Images.SetKeyName(13, "subirImagen.png")
        Me.ImageList1.Images.SetKeyName(14, "duplicar.jpg")
        Me.ImageList1.Images.SetKeyName(15, "first_record.png")
        Me.ImageList1.Images.SetKeyName(16, "last_rec.png")
        Me.ImageList1.Images.SetKeyName(17, "prev_record.jpg")
        Me.ImageList1.Images.SetKeyName(18, "next_rec.png")
        '
        'btnAddRef
        '
        Me.btnAddRef.Enabled = False
        Me.btnAddRef.ImageIndex = 11
        Me.btnAddRef.ImageList = Me.ImageList1
        Me.btnAddRef.Location = New System.Drawing.Point(295, 174)
        Me.btnAddRef.Name = "btnAddRef"
        Me.btnAddRef.Size = New System.Drawing.Size(31, 35)
        Me.btnAddRef.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.btnAddRef, "Agregar Referencia")
        Me.btnAddRef.UseVisualStyleBackColor = True
        '
        'dtvRefeIncorp
        '
        Me.dtvRefeIncorp.AllowUserToAddRows = False
        Me.dtvRefeIncorp.AllowUserToDeleteRows = False
        Me.dtvRefeIncorp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtvRefeIncorp.ColumnHeadersVisible = False
        Me.dtvRefeIncorp.Location = New System.Drawing.Point(332, 106)
        Me.dtvRefeIncorp.Name = "dtvRefeIncorp"
        Me.dtvRefeIncorp.Size = New System.Drawing.Size(314, 212)
        Me.dtvRefeIncorp.TabIndex = 12
        '
        'dtgReferencias
        '
        Me.dtgReferencias.AllowUserToAddRows = False
        Me.dtgReferencias.AllowUserToDeleteRows = False
        Me.dtgReferencias.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgReferencias.ColumnHeadersVisible = False
        Me.dtgReferencias.Location = New System.Drawing.Point(19, 129)
        Me.dtgReferencias.Name = "dtgReferencias"
        Me.dtgReferencias.Size = New System.Drawing.Size(270, 189)
        Me.dtgReferencias.TabIndex = 11
        '
        'txtRefe
        '
        Me.txtRefe.Location = New System.Drawing.Point(19, 103)
        Me.txtRefe.Name = "txtRefe"
        Me.txtRefe.Size = New System.Drawing.Size(244, 20)
        Me.txtRefe.TabIndex = 8
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(301, 87)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(129, 13)
        Me.Label39.TabIndex = 7
        Me.Label39.Text = "Referencias Incorporadas"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(16, 87)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(59, 13)
        Me.Label38.TabIndex = 6
        Me.Label38.Text = "Referencia"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label35.Location = New System.Drawing.Point(535, 9)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(57, 20)
        Me.Label35.TabIndex = 5
        Me.Label35.Tag = "NULI"
        Me.Label35.Text = "lblNuli"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label36.Location = New System.Drawing.Point(15, 9)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(71, 20)
        Me.Label36.TabIndex = 4
        Me.Label36.Tag = "TITU"
        Me.Label36.Text = "lblTitulo"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.tabLibros, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 89.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.71429!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(686, 426)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TableLayoutPanel2)
        Me.Panel1.Controls.Add(Me.TableLayoutPanel3)
        Me.Panel1.Location = New System.Drawing.Point(3, 383)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(680, 40)
        Me.Panel1.TabIndex = 50
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.TableLayoutPanel2.ColumnCount = 13
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel2.Controls.Add(Me.btnModificar, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnSalir, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnCancelar, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnEliminar, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnImprimir, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnAceptar, 5, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnLimpiar, 6, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnBuscar, 7, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnDuplicar, 12, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnAnt, 9, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnProx, 10, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnLast, 11, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnFirst, 8, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, -3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(550, 40)
        Me.TableLayoutPanel2.TabIndex = 4
        '
        'btnModificar
        '
        Me.btnModificar.ImageIndex = 4
        Me.btnModificar.ImageList = Me.ImageList1
        Me.btnModificar.Location = New System.Drawing.Point(171, 3)
        Me.btnModificar.Name = "btnModificar"
        Me.btnModificar.Size = New System.Drawing.Size(31, 34)
        Me.btnModificar.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.btnModificar, "Modificar Registro Actual")
        Me.btnModificar.UseVisualStyleBackColor = True
        '
        'btnSalir
        '
        Me.btnSalir.ImageIndex = 3
        Me.btnSalir.ImageList = Me.ImageList1
        Me.btnSalir.Location = New System.Drawing.Point(129, 3)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(31, 34)
        Me.btnSalir.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.btnSalir, "Salir")
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'btnCancelar
        '
        Me.btnCancelar.Enabled = False
        Me.btnCancelar.ImageIndex = 2
        Me.btnCancelar.ImageList = Me.ImageList1
        Me.btnCancelar.Location = New System.Drawing.Point(87, 3)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(31, 34)
        Me.btnCancelar.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.btnCancelar, "Cancelar")
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'btnEliminar
        '
        Me.btnEliminar.ImageIndex = 1
        Me.btnEliminar.ImageList = Me.ImageList1
        Me.btnEliminar.Location = New System.Drawing.Point(45, 3)
        Me.btnEliminar.Name = "btnEliminar"
        Me.btnEliminar.Size = New System.Drawing.Size(31, 34)
        Me.btnEliminar.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.btnEliminar, "Eliminar")
        Me.btnEliminar.UseVisualStyleBackColor = True
        '
        'btnImprimir
        '
        Me.btnImprimir.ImageIndex = 0
        Me.btnImprimir.ImageList = Me.ImageList1
        Me.btnImprimir.Location = New System.Drawing.Point(3, 3)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(31, 34)
        Me.btnImprimir.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.btnImprimir, "Imprimir")
        Me.btnImprimir.UseVisualStyleBackColor = True
        '
        'btnAceptar
        '
        Me.btnAceptar.ImageIndex = 5
        Me.btnAceptar.ImageList = Me.ImageList1
        Me.btnAceptar.Location = New System.Drawing.Point(213, 3)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(31, 34)
        Me.btnAceptar.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.btnAceptar, "Aceptar Cambios")
        Me.btnAceptar.UseVisualStyleBackColor = True
        '
        'btnLimpiar
        '
        Me.btnLimpiar.ImageIndex = 6
        Me.btnLimpiar.ImageList = Me.ImageList1
        Me.btnLimpiar.Location = New System.Drawing.Point(255, 3)
        Me.btnLimpiar.Name = "btnLimpiar"
        Me.btnLimpiar.Size = New System.Drawing.Size(31, 34)
        Me.btnLimpiar.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.btnLimpiar, "Limpiar pantalla")
        Me.btnLimpiar.UseVisualStyleBackColor = True
        '
        'btnBuscar
        '
        Me.btnBuscar.ImageIndex = 10
        Me.btnBuscar.ImageList = Me.ImageList1
        Me.btnBuscar.Location = New System.Drawing.Point(297, 3)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(31, 34)
        Me.btnBuscar.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.btnBuscar, "Buscar")
        Me.btnBuscar.UseVisualStyleBackColor = True
        '
        'btnDuplicar
        '
        Me.btnDuplicar.ImageIndex = 14
        Me.btnDuplicar.ImageList = Me.ImageList1
        Me.btnDuplicar.Location = New System.Drawing.Point(507, 3)
        Me.btnDuplicar.Name = "btnDuplicar"
        Me.btnDuplicar.Size = New System.Drawing.Size(31, 34)
        Me.btnDuplicar.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.btnDuplicar, "Duplicar Documento")
        Me.btnDuplicar.UseVisualStyleBackColor = True
        '
        'btnAnt
        '
        Me.btnAnt.Enabled = False
        Me.btnAnt.ImageIndex = 17
        Me.btnAnt.ImageList = Me.ImageList1
        Me.btnAnt.Location = New System.Drawing.Point(381, 3)
        Me.btnAnt.Name = "btnAnt"
        Me.btnAnt.Size = New System.Drawing.Size(31, 34)
        Me.btnAnt.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.btnAnt, "Anterior")
        Me.btnAnt.UseVisualStyleBackColor = True
        '
        'btnProx
        '
        Me.btnProx.Enabled = False
        Me.btnProx.ImageIndex = 18
        Me.btnProx.ImageList = Me.ImageList1
        Me.btnProx.Location = New System.Drawing.Point(423, 3)
        Me.btnProx.Name = "btnProx"
        Me.btnProx.Size = New System.Drawing.Size(31, 34)
        Me.btnProx.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.btnProx, "Siguiente")
        Me.btnProx.UseVisualStyleBackColor = True
        '
        'btnLast
        '
        Me.btnLast.Enabled = False
        Me.btnLast.ImageIndex = 16
        Me.btnLast.ImageList = Me.ImageList1
        Me.btnLast.Location = New System.Drawing.Point(465, 3)
        Me.btnLast.Name = "btnLast"
        Me.btnLast.Size = New System.Drawing.Size(31, 34)
        Me.btnLast.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.btnLast, "Ultimo Registro")
        Me.btnLast.UseVisualStyleBackColor = True
        '
        'btnFirst
        '
        Me.btnFirst.Enabled = False
        Me.btnFirst.ImageIndex = 15
        Me.btnFirst.ImageList = Me.ImageList1
        Me.btnFirst.Location = New System.Drawing.Point(339, 3)
        Me.btnFirst.Name = "btnFirst"
        Me.btnFirst.Size = New System.Drawing.Size(31, 34)
        Me.btnFirst.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.btnFirst, "Primer Registro")
        Me.btnFirst.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.TableLayoutPanel3.ColumnCount = 5
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel3.Controls.Add(Me.Button4, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.btnOtro, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.btnAceptar1, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Button6, 3, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(4, -1)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(208, 38)
        Me.TableLayoutPanel3.TabIndex = 3
        Me.TableLayoutPanel3.Visible = False
        '
        'Button4
        '
        Me.Button4.ImageIndex = 3
        Me.Button4.ImageList = Me.ImageList4
        Me.Button4.Location = New System.Drawing.Point(3, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(31, 32)
        Me.Button4.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.Button4, "Salir")
        Me.Button4.UseVisualStyleBackColor = True
        '
        'ImageList4
        '
        Me.ImageList4.ImageStream = CType(resources.GetObject("ImageList4.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList4.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList4.Images.SetKeyName(0, "1479347877_Impresora.png")
        Me.ImageList4.Images.SetKeyName(1, "1477958209_button_cancel.png")
        Me.ImageList4.Images.SetKeyName(2, "1477958206_Cancel.png")
        Me.ImageList4.Images.SetKeyName(3, "1466462813_Log Out.png")
        Me.ImageList4.Images.SetKeyName(4, "registrar.jpg")
        Me.ImageList4.Images.SetKeyName(5, "autorizacion.jpg")
        Me.ImageList4.Images.SetKeyName(6, "CleanUp.png")
        Me.ImageList4.Images.SetKeyName(7, "1466462756_Document_Add.png")
        Me.ImageList4.Images.SetKeyName(8, "search_48.png")
        Me.ImageList4.Images.SetKeyName(9, "Creative-Freedom-Shimmer-Document-Add.ico")
        Me.ImageList4.Images.SetKeyName(10, "Icojam-Blue-Bits-Document-remove.ico")
        Me.ImageList4.Images.SetKeyName(11, "subirImagen.png")
        Me.ImageList4.Images.SetKeyName(12, "duplicar.jpg")
        Me.ImageList4.Images.SetKeyName(13, "referencia.jpg")
        Me.ImageList4.Images.SetKeyName(14, "documentos_referencia.jpg")
        Me.ImageList4.Images.SetKeyName(15, "otro.jpg")
        '
        'btnOtro
        '
        Me.btnOtro.Enabled = False
        Me.btnOtro.ImageIndex = 15
        Me.btnOtro.ImageList = Me.ImageList4
        Me.btnOtro.Location = New System.Drawing.Point(44, 3)
        Me.btnOtro.Name = "btnOtro"
        Me.btnOtro.Size = New System.Drawing.Size(31, 32)
        Me.btnOtro.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.btnOtro, "Otro")
        Me.btnOtro.UseVisualStyleBackColor = True
        '
        'btnAceptar1
        '
        Me.btnAceptar1.ImageIndex = 5
        Me.btnAceptar1.ImageList = Me.ImageList4
        Me.btnAceptar1.Location = New System.Drawing.Point(85, 3)
        Me.btnAceptar1.Name = "btnAceptar1"
        Me.btnAceptar1.Size = New System.Drawing.Size(31, 32)
        Me.btnAceptar1.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.btnAceptar1, "Aceptar Cambios")
        Me.btnAceptar1.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.ImageIndex = 6
        Me.Button6.ImageList = Me.ImageList4
        Me.Button6.Location = New System.Drawing.Point(126, 3)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(31, 32)
        Me.Button6.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.Button6, "Limpiar pantalla")
        Me.Button6.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'FormaLibros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(686, 426)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "FormaLibros"
        Me.Text = "Libros"
        Me.tabLibros.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.Rater1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.dtvRefeIncorp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtgReferencias, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
