<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormaLibrosDuplicar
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormaLibrosDuplicar))
        Me.tabLibros = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.chkDESI = New System.Windows.Forms.CheckBox()
        Me.numdownValo = New System.Windows.Forms.NumericUpDown()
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
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbPUBL = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTITU = New System.Windows.Forms.TextBox()
        Me.cmbForm = New System.Windows.Forms.ComboBox()
        Me.cmbTipoDocumento = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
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
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtCONTMEMO = New System.Windows.Forms.RichTextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Button2 = New System.Windows.Forms.Button()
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
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnModificar = New System.Windows.Forms.Button()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.btnReferenciar = New System.Windows.Forms.Button()
        Me.btnOtro = New System.Windows.Forms.Button()
        Me.btnAceptar = New System.Windows.Forms.Button()
        Me.btnLimpiar = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.tabLibros.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numdownValo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.dtvRefeIncorp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtgReferencias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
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
        Me.tabLibros.Size = New System.Drawing.Size(670, 371)
        Me.tabLibros.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.chkDESI)
        Me.TabPage1.Controls.Add(Me.numdownValo)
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
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.cmbPUBL)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.DateTimePicker1)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.TextBox8)
        Me.TabPage1.Controls.Add(Me.TextBox7)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.TextBox6)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.TextBox5)
        Me.TabPage1.Controls.Add(Me.TextBox4)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.TextBox3)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.TextBox2)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.txtTITU)
        Me.TabPage1.Controls.Add(Me.cmbForm)
        Me.TabPage1.Controls.Add(Me.cmbTipoDocumento)
        Me.TabPage1.Controls.Add(Me.Label3)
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
        Me.TabPage1.Size = New System.Drawing.Size(662, 345)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Area de Título"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.ImageIndex = 0
        Me.Button1.ImageList = Me.ImageList2
        Me.Button1.Location = New System.Drawing.Point(614, 65)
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
        Me.ImageList2.Images.SetKeyName(1, "search_48.png")
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(589, 6)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(70, 58)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 43
        Me.PictureBox1.TabStop = False
        '
        'chkDESI
        '
        Me.chkDESI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkDESI.AutoSize = True
        Me.chkDESI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDESI.Location = New System.Drawing.Point(484, 310)
        Me.chkDESI.Name = "chkDESI"
        Me.chkDESI.Size = New System.Drawing.Size(94, 20)
        Me.chkDESI.TabIndex = 36
        Me.chkDESI.Tag = ""
        Me.chkDESI.Text = "Desiderata"
        Me.chkDESI.UseVisualStyleBackColor = True
        '
        'numdownValo
        '
        Me.numdownValo.Location = New System.Drawing.Point(362, 312)
        Me.numdownValo.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.numdownValo.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numdownValo.Name = "numdownValo"
        Me.numdownValo.Size = New System.Drawing.Size(101, 20)
        Me.numdownValo.TabIndex = 35
        Me.numdownValo.Tag = ""
        Me.numdownValo.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(368, 297)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(57, 13)
        Me.Label18.TabIndex = 34
        Me.Label18.Text = "Valoración"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(291, 313)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(65, 20)
        Me.TextBox12.TabIndex = 33
        Me.TextBox12.Tag = "LETI"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(288, 297)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(35, 13)
        Me.Label17.TabIndex = 32
        Me.Label17.Text = "Título"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(207, 313)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(65, 20)
        Me.TextBox11.TabIndex = 31
        Me.TextBox11.Tag = "NUCO"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(204, 297)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(30, 13)
        Me.Label16.TabIndex = 30
        Me.Label16.Text = "CDU"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(121, 313)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(65, 20)
        Me.TextBox10.TabIndex = 29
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
        Me.cmbGene.Size = New System.Drawing.Size(290, 21)
        Me.cmbGene.TabIndex = 25
        Me.cmbGene.Tag = ""
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(360, 256)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(42, 13)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "Género"
        '
        'cmbPUBL
        '
        Me.cmbPUBL.FormattingEnabled = True
        Me.cmbPUBL.Location = New System.Drawing.Point(14, 270)
        Me.cmbPUBL.Name = "cmbPUBL"
        Me.cmbPUBL.Size = New System.Drawing.Size(331, 21)
        Me.cmbPUBL.TabIndex = 23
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
        Me.DateTimePicker1.Size = New System.Drawing.Size(150, 20)
        Me.DateTimePicker1.TabIndex = 21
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
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(357, 213)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(32, 13)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "ISBN"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(360, 229)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(136, 20)
        Me.TextBox8.TabIndex = 18
        Me.TextBox8.Tag = "ISBN"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(14, 229)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(340, 20)
        Me.TextBox7.TabIndex = 17
        Me.TextBox7.Tag = "TRAD"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(11, 213)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Traductor"
        '
        'TextBox6
        '
        Me.TextBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox6.Location = New System.Drawing.Point(13, 190)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(639, 20)
        Me.TextBox6.TabIndex = 15
        Me.TextBox6.Tag = "TORI"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(11, 174)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Título Original"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(366, 134)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Tercer Autor"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(14, 150)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(340, 20)
        Me.TextBox5.TabIndex = 12
        Me.TextBox5.Tag = "AUT1"
        '
        'TextBox4
        '
        Me.TextBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox4.Location = New System.Drawing.Point(369, 150)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(283, 20)
        Me.TextBox4.TabIndex = 11
        Me.TextBox4.Tag = "AUT2"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 134)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Segundo Autor"
        '
        'TextBox3
        '
        Me.TextBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox3.Location = New System.Drawing.Point(13, 111)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(639, 20)
        Me.TextBox3.TabIndex = 9
        Me.TextBox3.Tag = "AUTO"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 93)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Autor"
        '
        'TextBox2
        '
        Me.TextBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox2.Location = New System.Drawing.Point(13, 70)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(548, 20)
        Me.TextBox2.TabIndex = 7
        Me.TextBox2.Tag = "TIT1"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Subtítulo"
        '
        'txtTITU
        '
        Me.txtTITU.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTITU.Location = New System.Drawing.Point(295, 29)
        Me.txtTITU.Name = "txtTITU"
        Me.txtTITU.Size = New System.Drawing.Size(266, 20)
        Me.txtTITU.TabIndex = 5
        Me.txtTITU.Tag = "TITU"
        '
        'cmbForm
        '
        Me.cmbForm.FormattingEnabled = True
        Me.cmbForm.Location = New System.Drawing.Point(137, 28)
        Me.cmbForm.Name = "cmbForm"
        Me.cmbForm.Size = New System.Drawing.Size(152, 21)
        Me.cmbForm.TabIndex = 4
        Me.cmbForm.Tag = ""
        '
        'cmbTipoDocumento
        '
        Me.cmbTipoDocumento.FormattingEnabled = True
        Me.cmbTipoDocumento.Location = New System.Drawing.Point(14, 28)
        Me.cmbTipoDocumento.Name = "cmbTipoDocumento"
        Me.cmbTipoDocumento.Size = New System.Drawing.Size(117, 21)
        Me.cmbTipoDocumento.TabIndex = 3
        Me.cmbTipoDocumento.Tag = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(292, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Título"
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
        Me.txtValo.Location = New System.Drawing.Point(360, 313)
        Me.txtValo.Name = "txtValo"
        Me.txtValo.Size = New System.Drawing.Size(41, 20)
        Me.txtValo.TabIndex = 40
        Me.txtValo.Tag = "VALO"
        '
        'txtGENE
        '
        Me.txtGENE.BackColor = System.Drawing.Color.OrangeRed
        Me.txtGENE.Location = New System.Drawing.Point(360, 273)
        Me.txtGENE.Name = "txtGENE"
        Me.txtGENE.Size = New System.Drawing.Size(42, 20)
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
        Me.txtDESI.Location = New System.Drawing.Point(543, 310)
        Me.txtDESI.Name = "txtDESI"
        Me.txtDESI.Size = New System.Drawing.Size(18, 20)
        Me.txtDESI.TabIndex = 42
        Me.txtDESI.Tag = "DESI"
        '
        'txtFOTO
        '
        Me.txtFOTO.BackColor = System.Drawing.Color.Red
        Me.txtFOTO.Location = New System.Drawing.Point(461, 28)
        Me.txtFOTO.Name = "txtFOTO"
        Me.txtFOTO.Size = New System.Drawing.Size(0, 20)
        Me.txtFOTO.TabIndex = 45
        Me.txtFOTO.Tag = "FOTO"
        '
        'txtTipo
        '
        Me.txtTipo.BackColor = System.Drawing.Color.OrangeRed
        Me.txtTipo.Location = New System.Drawing.Point(14, 29)
        Me.txtTipo.Name = "txtTipo"
        Me.txtTipo.Size = New System.Drawing.Size(31, 20)
        Me.txtTipo.TabIndex = 46
        Me.txtTipo.Tag = "TIPO"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ComboBox5)
        Me.TabPage2.Controls.Add(Me.Label32)
        Me.TabPage2.Controls.Add(Me.TextBox22)
        Me.TabPage2.Controls.Add(Me.Label31)
        Me.TabPage2.Controls.Add(Me.TextBox21)
        Me.TabPage2.Controls.Add(Me.Label30)
        Me.TabPage2.Controls.Add(Me.TextBox20)
        Me.TabPage2.Controls.Add(Me.Label29)
        Me.TabPage2.Controls.Add(Me.TextBox19)
        Me.TabPage2.Controls.Add(Me.Label28)
        Me.TabPage2.Controls.Add(Me.Label27)
        Me.TabPage2.Controls.Add(Me.TextBox18)
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.TextBox17)
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.TabPage2.Controls.Add(Me.TextBox16)
        Me.TabPage2.Controls.Add(Me.Label24)
        Me.TabPage2.Controls.Add(Me.TextBox15)
        Me.TabPage2.Controls.Add(Me.NumericUpDown2)
        Me.TabPage2.Controls.Add(Me.TextBox14)
        Me.TabPage2.Controls.Add(Me.TextBox13)
        Me.TabPage2.Controls.Add(Me.Label23)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(662, 345)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Area de Edición"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ComboBox5
        '
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(16, 300)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(318, 21)
        Me.ComboBox5.TabIndex = 25
        Me.ComboBox5.Tag = "IDIO"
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
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(227, 85)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(59, 13)
        Me.Label27.TabIndex = 15
        Me.Label27.Text = "Volumenes"
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(229, 101)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(144, 20)
        Me.TextBox18.TabIndex = 14
        Me.TextBox18.Tag = "VOLU"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(387, 85)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(45, 13)
        Me.Label26.TabIndex = 13
        Me.Label26.Text = "Páginas"
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(390, 101)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(112, 20)
        Me.TextBox17.TabIndex = 12
        Me.TextBox17.Tag = "PAGI"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(508, 85)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(45, 13)
        Me.Label25.TabIndex = 11
        Me.Label25.Text = "Formato"
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(508, 101)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(144, 20)
        Me.TextBox16.TabIndex = 10
        Me.TextBox16.Tag = "TAMA"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(13, 85)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(42, 13)
        Me.Label24.TabIndex = 9
        Me.Label24.Text = "Edición"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(15, 101)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(206, 20)
        Me.TextBox15.TabIndex = 8
        Me.TextBox15.Tag = "EDIC"
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Location = New System.Drawing.Point(511, 58)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {2050, 0, 0, 0})
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {1920, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(139, 20)
        Me.NumericUpDown2.TabIndex = 7
        Me.NumericUpDown2.Tag = "ANOP"
        Me.NumericUpDown2.Value = New Decimal(New Integer() {1920, 0, 0, 0})
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(227, 59)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(275, 20)
        Me.TextBox14.TabIndex = 6
        Me.TextBox14.Tag = "EDIT"
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(15, 59)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(206, 20)
        Me.TextBox13.TabIndex = 5
        Me.TextBox13.Tag = "CIUD"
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
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(224, 43)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(44, 13)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "Editorial"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(13, 43)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(69, 13)
        Me.Label21.TabIndex = 2
        Me.Label21.Text = "Publicado en"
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
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label37)
        Me.TabPage3.Controls.Add(Me.txtCONTMEMO)
        Me.TabPage3.Controls.Add(Me.Label33)
        Me.TabPage3.Controls.Add(Me.Label34)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(662, 345)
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
        Me.txtCONTMEMO.Tag = ""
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
        Me.TabPage4.Size = New System.Drawing.Size(662, 345)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Area de Referencias"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.ImageIndex = 1
        Me.Button2.ImageList = Me.ImageList2
        Me.Button2.Location = New System.Drawing.Point(264, 103)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(25, 23)
        Me.Button2.TabIndex = 15
        Me.Button2.UseVisualStyleBackColor = True
        '
        'btnRemoveRef
        '
        Me.btnRemoveRef.Enabled = False
        Me.btnRemoveRef.ImageIndex = 10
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
        Me.ImageList1.Images.SetKeyName(8, "search_48.png")
        Me.ImageList1.Images.SetKeyName(9, "Creative-Freedom-Shimmer-Document-Add.ico")
        Me.ImageList1.Images.SetKeyName(10, "Icojam-Blue-Bits-Document-remove.ico")
        Me.ImageList1.Images.SetKeyName(11, "subirImagen.png")
        Me.ImageList1.Images.SetKeyName(12, "duplicar.jpg")
        Me.ImageList1.Images.SetKeyName(13, "referencia.jpg")
        Me.ImageList1.Images.SetKeyName(14, "documentos_referencia.jpg")
        Me.ImageList1.Images.SetKeyName(15, "otro.jpg")
        '
        'btnAddRef
        '
        Me.btnAddRef.Enabled = False
        Me.btnAddRef.ImageIndex = 7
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
        Me.TableLayoutPanel1.Controls.Add(Me.tabLibros, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 87.36617!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.63383!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(676, 432)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.TableLayoutPanel2.ColumnCount = 6
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692308!))
        Me.TableLayoutPanel2.Controls.Add(Me.btnModificar, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnSalir, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnReferenciar, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnOtro, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnAceptar, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnLimpiar, 5, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 388)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(246, 41)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'btnModificar
        '
        Me.btnModificar.ImageIndex = 4
        Me.btnModificar.ImageList = Me.ImageList1
        Me.btnModificar.Location = New System.Drawing.Point(167, 3)
        Me.btnModificar.Name = "btnModificar"
        Me.btnModificar.Size = New System.Drawing.Size(35, 35)
        Me.btnModificar.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.btnModificar, "Modificar Registro Actual")
        Me.btnModificar.UseVisualStyleBackColor = True
        '
        'btnSalir
        '
        Me.btnSalir.ImageIndex = 3
        Me.btnSalir.ImageList = Me.ImageList1
        Me.btnSalir.Location = New System.Drawing.Point(3, 3)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(35, 35)
        Me.btnSalir.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.btnSalir, "Salir")
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'btnReferenciar
        '
        Me.btnReferenciar.ImageIndex = 14
        Me.btnReferenciar.ImageList = Me.ImageList1
        Me.btnReferenciar.Location = New System.Drawing.Point(44, 3)
        Me.btnReferenciar.Name = "btnReferenciar"
        Me.btnReferenciar.Size = New System.Drawing.Size(35, 35)
        Me.btnReferenciar.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.btnReferenciar, "Referenciar")
        Me.btnReferenciar.UseVisualStyleBackColor = True
        '
        'btnOtro
        '
        Me.btnOtro.ImageIndex = 15
        Me.btnOtro.ImageList = Me.ImageList1
        Me.btnOtro.Location = New System.Drawing.Point(85, 3)
        Me.btnOtro.Name = "btnOtro"
        Me.btnOtro.Size = New System.Drawing.Size(35, 35)
        Me.btnOtro.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.btnOtro, "Otro")
        Me.btnOtro.UseVisualStyleBackColor = True
        '
        'btnAceptar
        '
        Me.btnAceptar.ImageIndex = 5
        Me.btnAceptar.ImageList = Me.ImageList1
        Me.btnAceptar.Location = New System.Drawing.Point(126, 3)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(35, 35)
        Me.btnAceptar.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.btnAceptar, "Aceptar Cambios")
        Me.btnAceptar.UseVisualStyleBackColor = True
        '
        'btnLimpiar
        '
        Me.btnLimpiar.ImageIndex = 6
        Me.btnLimpiar.ImageList = Me.ImageList1
        Me.btnLimpiar.Location = New System.Drawing.Point(208, 3)
        Me.btnLimpiar.Name = "btnLimpiar"
        Me.btnLimpiar.Size = New System.Drawing.Size(35, 35)
        Me.btnLimpiar.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.btnLimpiar, "Limpiar pantalla")
        Me.btnLimpiar.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'FormaLibrosDuplicar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(676, 432)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "FormaLibrosDuplicar"
        Me.Text = "Libros"
        Me.tabLibros.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numdownValo, System.ComponentModel.ISupportInitialize).EndInit()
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
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabLibros As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtNuli As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbGene As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbPUBL As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTITU As System.Windows.Forms.TextBox
    Friend WithEvents cmbForm As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipoDocumento As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents numdownValo As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents chkDESI As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtCONTMEMO As System.Windows.Forms.RichTextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtRefe As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Public WithEvents btnModificar As System.Windows.Forms.Button
    Public WithEvents btnSalir As System.Windows.Forms.Button
    Public WithEvents btnAceptar As System.Windows.Forms.Button
    Public WithEvents btnLimpiar As System.Windows.Forms.Button
    Public WithEvents btnOtro As System.Windows.Forms.Button
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents txtGENE As System.Windows.Forms.TextBox
    Friend WithEvents txtFORM As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents txtValo As System.Windows.Forms.TextBox
    Friend WithEvents txtPUBL As System.Windows.Forms.TextBox
    Friend WithEvents txtDESI As System.Windows.Forms.TextBox
    Friend WithEvents dtvRefeIncorp As System.Windows.Forms.DataGridView
    Friend WithEvents dtgReferencias As System.Windows.Forms.DataGridView
    Public WithEvents btnRemoveRef As System.Windows.Forms.Button
    Public WithEvents btnAddRef As System.Windows.Forms.Button
    Friend WithEvents txtFOTO As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents txtTipo As System.Windows.Forms.TextBox
    Public WithEvents btnReferenciar As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
