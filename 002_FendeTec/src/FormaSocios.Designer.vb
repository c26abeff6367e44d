<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormaSocios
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormaSocios))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnModificar = New System.Windows.Forms.Button()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.btnEliminar = New System.Windows.Forms.Button()
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.btnAceptar = New System.Windows.Forms.Button()
        Me.btnLimpiar = New System.Windows.Forms.Button()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.btnAnt = New System.Windows.Forms.Button()
        Me.btnProx = New System.Windows.Forms.Button()
        Me.btnLast = New System.Windows.Forms.Button()
        Me.btnFirst = New System.Windows.Forms.Button()
        Me.txtTELE = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtCODI = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtDIRE = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtAPEL = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtNOMB = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopiarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PegarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtOBSE = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnSubirFoto = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.txtEMAIL = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.txtNuso = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtALTA = New System.Windows.Forms.TextBox()
        Me.txtBAJA = New System.Windows.Forms.TextBox()
        Me.txtNCTO = New System.Windows.Forms.TextBox()
        Me.txtVaro = New System.Windows.Forms.TextBox()
        Me.txtUSARE = New System.Windows.Forms.TextBox()
        Me.txtFOTO = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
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
        'TableLayoutPanel2
        '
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
        Me.TableLayoutPanel2.Controls.Add(Me.btnAnt, 9, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnProx, 10, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnLast, 11, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnFirst, 8, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 330)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(543, 41)
        Me.TableLayoutPanel2.TabIndex = 2
        '
        'btnModificar
        '
        Me.btnModificar.ImageIndex = 4
        Me.btnModificar.ImageList = Me.ImageList1
        Me.btnModificar.Location = New System.Drawing.Point(167, 3)
        Me.btnModificar.Name = "btnModificar"
        Me.btnModificar.Size = New System.Drawing.Size(31, 35)
        Me.btnModificar.TabIndex = 4
        Me.btnModificar.TabStop = False
        Me.btnModificar.UseVisualStyleBackColor = True
        '
        'btnSalir
        '
        Me.btnSalir.ImageIndex = 3
        Me.btnSalir.ImageList = Me.ImageList1
        Me.btnSalir.Location = New System.Drawing.Point(126, 3)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(31, 35)
        Me.btnSalir.TabIndex = 3
        Me.btnSalir.TabStop = False
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'btnCancelar
        '
        Me.btnCancelar.Enabled = False
        Me.btnCancelar.ImageIndex = 2
        Me.btnCancelar.ImageList = Me.ImageList1
        Me.btnCancelar.Location = New System.Drawing.Point(85, 3)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(31, 35)
        Me.btnCancelar.TabIndex = 2
        Me.btnCancelar.TabStop = False
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'btnEliminar
        '
        Me.btnEliminar.ImageIndex = 1
        Me.btnEliminar.ImageList = Me.ImageList1
        Me.btnEliminar.Location = New System.Drawing.Point(44, 3)
        Me.btnEliminar.Name = "btnEliminar"
        Me.btnEliminar.Size = New System.Drawing.Size(31, 35)
        Me.btnEliminar.TabIndex = 1
        Me.btnEliminar.TabStop = False
        Me.btnEliminar.UseVisualStyleBackColor = True
        '
        'btnImprimir
        '
        Me.btnImprimir.ImageIndex = 0
        Me.btnImprimir.ImageList = Me.ImageList1
        Me.btnImprimir.Location = New System.Drawing.Point(3, 3)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(31, 35)
        Me.btnImprimir.TabIndex = 0
        Me.btnImprimir.TabStop = False
        Me.btnImprimir.UseVisualStyleBackColor = True
        '
        'btnAceptar
        '
        Me.btnAceptar.ImageIndex = 5
        Me.btnAceptar.ImageList = Me.ImageList1
        Me.btnAceptar.Location = New System.Drawing.Point(208, 3)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(31, 35)
        Me.btnAceptar.TabIndex = 10
        Me.btnAceptar.TabStop = False
        Me.btnAceptar.UseVisualStyleBackColor = True
        '
        'btnLimpiar
        '
        Me.btnLimpiar.ImageIndex = 6
        Me.btnLimpiar.ImageList = Me.ImageList1
        Me.btnLimpiar.Location = New System.Drawing.Point(249, 3)
        Me.btnLimpiar.Name = "btnLimpiar"
        Me.btnLimpiar.Size = New System.Drawing.Size(31, 35)
        Me.btnLimpiar.TabIndex = 6
        Me.btnLimpiar.TabStop = False
        Me.btnLimpiar.UseVisualStyleBackColor = True
        '
        'btnBuscar
        '
        Me.btnBuscar.ImageIndex = 10
        Me.btnBuscar.ImageList = Me.ImageList1
        Me.btnBuscar.Location = New System.Drawing.Point(290, 3)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(31, 35)
        Me.btnBuscar.TabIndex = 9
        Me.btnBuscar.TabStop = False
        Me.btnBuscar.UseVisualStyleBackColor = True
        '
        'btnAnt
        '
        Me.btnAnt.Enabled = False
        Me.btnAnt.ImageIndex = 17
        Me.btnAnt.ImageList = Me.ImageList1
        Me.btnAnt.Location = New System.Drawing.Point(372, 3)
        Me.btnAnt.Name = "btnAnt"
        Me.btnAnt.Size = New System.Drawing.Size(31, 35)
        Me.btnAnt.TabIndex = 7
        Me.btnAnt.TabStop = False
        Me.btnAnt.UseVisualStyleBackColor = True
        '
        'btnProx
        '
        Me.btnProx.Enabled = False
        Me.btnProx.ImageIndex = 18
        Me.btnProx.ImageList = Me.ImageList1
        Me.btnProx.Location = New System.Drawing.Point(413, 3)
        Me.btnProx.Name = "btnProx"
        Me.btnProx.Size = New System.Drawing.Size(31, 35)
        Me.btnProx.TabIndex = 8
        Me.btnProx.TabStop = False
        Me.btnProx.UseVisualStyleBackColor = True
        '
        'btnLast
        '
        Me.btnLast.Enabled = False
        Me.btnLast.ImageIndex = 16
        Me.btnLast.ImageList = Me.ImageList1
        Me.btnLast.Location = New System.Drawing.Point(454, 3)
        Me.btnLast.Name = "btnLast"
        Me.btnLast.Size = New System.Drawing.Size(31, 35)
        Me.btnLast.TabIndex = 11
        Me.btnLast.TabStop = False
        Me.btnLast.UseVisualStyleBackColor = True
        '
        'btnFirst
        '
        Me.btnFirst.Enabled = False
        Me.btnFirst.ImageIndex = 15
        Me.btnFirst.ImageList = Me.ImageList1
        Me.btnFirst.Location = New System.Drawing.Point(331, 3)
        Me.btnFirst.Name = "btnFirst"
        Me.btnFirst.Size = New System.Drawing.Size(31, 35)
        Me.btnFirst.TabIndex = 12
        Me.btnFirst.TabStop = False
        Me.btnFirst.UseVisualStyleBackColor = True
        '
        'txtTELE
        '
        Me.txtTELE.Location = New System.Drawing.Point(282, 153)
        Me.txtTELE.Name = "txtTELE"
        Me.txtTELE.Size = New System.Drawing.Size(256, 20)
        Me.txtTELE.TabIndex = 4
        Me.txtTELE.Tag = "TELE"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(279, 137)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 13)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "Teléfono"
        '
        'txtCODI
        '
        Me.txtCODI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCODI.Location = New System.Drawing.Point(4, 153)
        Me.txtCODI.Name = "txtCODI"
        Me.txtCODI.Size = New System.Drawing.Size(271, 20)
        Me.txtCODI.TabIndex = 3
        Me.txtCODI.Tag = "CODI"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(0, 137)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(177, 13)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "Código postal, población y provincia"
        '
        'txtDIRE
        '
        Me.txtDIRE.Location = New System.Drawing.Point(3, 106)
        Me.txtDIRE.Name = "txtDIRE"
        Me.txtDIRE.Size = New System.Drawing.Size(413, 20)
        Me.txtDIRE.TabIndex = 2
        Me.txtDIRE.Tag = "DIRE"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(0, 90)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 13)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Dirección"
        '
        'txtAPEL
        '
        Me.txtAPEL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAPEL.Location = New System.Drawing.Point(3, 67)
        Me.txtAPEL.Name = "txtAPEL"
        Me.txtAPEL.Size = New System.Drawing.Size(413, 20)
        Me.txtAPEL.TabIndex = 1
        Me.txtAPEL.Tag = "APEL"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(-30, 178)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Autor"
        '
        'txtNOMB
        '
        Me.txtNOMB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNOMB.Location = New System.Drawing.Point(3, 25)
        Me.txtNOMB.Name = "txtNOMB"
        Me.txtNOMB.Size = New System.Drawing.Size(413, 20)
        Me.txtNOMB.TabIndex = 0
        Me.txtNOMB.Tag = "NOMB"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(0, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Nombre"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(1, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Apellidos"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.LightGray
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PictureBox1.Location = New System.Drawing.Point(425, 1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(112, 115)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 29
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
        'txtOBSE
        '
        Me.txtOBSE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOBSE.Location = New System.Drawing.Point(3, 193)
        Me.txtOBSE.Name = "txtOBSE"
        Me.txtOBSE.Size = New System.Drawing.Size(413, 20)
        Me.txtOBSE.TabIndex = 5
        Me.txtOBSE.Tag = "OBSE"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(1, 178)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 13)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "Curso / Observaciones"
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "subirImagen.png")
        '
        'btnSubirFoto
        '
        Me.btnSubirFoto.ImageIndex = 0
        Me.btnSubirFoto.ImageList = Me.ImageList2
        Me.btnSubirFoto.Location = New System.Drawing.Point(469, 122)
        Me.btnSubirFoto.Name = "btnSubirFoto"
        Me.btnSubirFoto.Size = New System.Drawing.Size(27, 25)
        Me.btnSubirFoto.TabIndex = 45
        Me.btnSubirFoto.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnSubirFoto.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(431, 196)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(54, 17)
        Me.CheckBox1.TabIndex = 46
        Me.CheckBox1.Text = "Varón"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'txtEMAIL
        '
        Me.txtEMAIL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEMAIL.Location = New System.Drawing.Point(4, 233)
        Me.txtEMAIL.Name = "txtEMAIL"
        Me.txtEMAIL.Size = New System.Drawing.Size(412, 20)
        Me.txtEMAIL.TabIndex = 6
        Me.txtEMAIL.Tag = "EMAIL"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(0, 217)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 13)
        Me.Label3.TabIndex = 47
        Me.Label3.Text = "Email"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(431, 233)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(84, 17)
        Me.CheckBox2.TabIndex = 49
        Me.CheckBox2.Tag = ""
        Me.CheckBox2.Text = "Enviar Email"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'txtNuso
        '
        Me.txtNuso.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNuso.BackColor = System.Drawing.SystemColors.Info
        Me.txtNuso.Enabled = False
        Me.txtNuso.Location = New System.Drawing.Point(6, 281)
        Me.txtNuso.Name = "txtNuso"
        Me.txtNuso.Size = New System.Drawing.Size(79, 20)
        Me.txtNuso.TabIndex = 51
        Me.txtNuso.Tag = "NUSO"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(2, 265)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 13)
        Me.Label7.TabIndex = 50
        Me.Label7.Text = "Nro. de Socio"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(318, 281)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(105, 20)
        Me.DateTimePicker1.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(315, 265)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(108, 13)
        Me.Label10.TabIndex = 53
        Me.Label10.Text = "Fecha de Nacimiento"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(99, 265)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(73, 13)
        Me.Label11.TabIndex = 54
        Me.Label11.Text = "Fecha de Alta"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(199, 265)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 13)
        Me.Label12.TabIndex = 55
        Me.Label12.Text = "Socio Hasta"
        '
        'txtALTA
        '
        Me.txtALTA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtALTA.Enabled = False
        Me.txtALTA.Location = New System.Drawing.Point(94, 281)
        Me.txtALTA.Name = "txtALTA"
        Me.txtALTA.Size = New System.Drawing.Size(83, 20)
        Me.txtALTA.TabIndex = 7
        Me.txtALTA.Tag = "ALTA"
        '
        'txtBAJA
        '
        Me.txtBAJA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBAJA.Enabled = False
        Me.txtBAJA.Location = New System.Drawing.Point(192, 281)
        Me.txtBAJA.Name = "txtBAJA"
        Me.txtBAJA.Size = New System.Drawing.Size(83, 20)
        Me.txtBAJA.TabIndex = 8
        Me.txtBAJA.Tag = "BAJA"
        '
        'txtNCTO
        '
        Me.txtNCTO.BackColor = System.Drawing.Color.Red
        Me.txtNCTO.Location = New System.Drawing.Point(372, 281)
        Me.txtNCTO.Name = "txtNCTO"
        Me.txtNCTO.Size = New System.Drawing.Size(10, 20)
        Me.txtNCTO.TabIndex = 58
        Me.txtNCTO.Tag = "NCTO"
        '
        'txtVaro
        '
        Me.txtVaro.BackColor = System.Drawing.Color.Red
        Me.txtVaro.Location = New System.Drawing.Point(393, 193)
        Me.txtVaro.Name = "txtVaro"
        Me.txtVaro.Size = New System.Drawing.Size(10, 20)
        Me.txtVaro.TabIndex = 59
        Me.txtVaro.Tag = "VARO"
        '
        'txtUSARE
        '
        Me.txtUSARE.BackColor = System.Drawing.Color.Red
        Me.txtUSARE.Location = New System.Drawing.Point(393, 233)
        Me.txtUSARE.Name = "txtUSARE"
        Me.txtUSARE.Size = New System.Drawing.Size(10, 20)
        Me.txtUSARE.TabIndex = 60
        Me.txtUSARE.Tag = "USARE"
        '
        'txtFOTO
        '
        Me.txtFOTO.BackColor = System.Drawing.Color.Red
        Me.txtFOTO.Location = New System.Drawing.Point(451, 59)
        Me.txtFOTO.Name = "txtFOTO"
        Me.txtFOTO.Size = New System.Drawing.Size(34, 20)
        Me.txtFOTO.TabIndex = 61
        Me.txtFOTO.Tag = "FOTO"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'FormaSocios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(543, 371)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtBAJA)
        Me.Controls.Add(Me.txtALTA)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.txtNuso)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.txtEMAIL)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.btnSubirFoto)
        Me.Controls.Add(Me.txtOBSE)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtTELE)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtCODI)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtDIRE)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtAPEL)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtNOMB)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.txtFOTO)
        Me.Controls.Add(Me.txtVaro)
        Me.Controls.Add(Me.txtUSARE)
        Me.Controls.Add(Me.txtNCTO)
        Me.Name = "FormaSocios"
        Me.Text = "Socios"
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Public WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Public WithEvents btnModificar As System.Windows.Forms.Button
    Public WithEvents btnSalir As System.Windows.Forms.Button
    Public WithEvents btnCancelar As System.Windows.Forms.Button
    Public WithEvents btnEliminar As System.Windows.Forms.Button
    Public WithEvents btnImprimir As System.Windows.Forms.Button
    Public WithEvents btnAceptar As System.Windows.Forms.Button
    Public WithEvents btnLimpiar As System.Windows.Forms.Button
    Public WithEvents btnBuscar As System.Windows.Forms.Button
    Public WithEvents btnAnt As System.Windows.Forms.Button
    Public WithEvents btnProx As System.Windows.Forms.Button
    Public WithEvents btnLast As System.Windows.Forms.Button
    Public WithEvents btnFirst As System.Windows.Forms.Button
    Friend WithEvents txtTELE As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtCODI As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtDIRE As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtAPEL As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtNOMB As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtOBSE As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents btnSubirFoto As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtEMAIL As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents txtNuso As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtALTA As System.Windows.Forms.TextBox
    Friend WithEvents txtBAJA As System.Windows.Forms.TextBox
    Friend WithEvents txtNCTO As System.Windows.Forms.TextBox
    Friend WithEvents txtVaro As System.Windows.Forms.TextBox
    Friend WithEvents txtUSARE As System.Windows.Forms.TextBox
    Friend WithEvents txtFOTO As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopiarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PegarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
