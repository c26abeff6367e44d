<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormaConfigurarConexion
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormaConfigurarConexion))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.lblConexion = New System.Windows.Forms.Label()
        Me.chkSufijo = New System.Windows.Forms.CheckBox()
        Me.btnServers = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.cmbServers = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtClave = New System.Windows.Forms.TextBox()
        Me.txtUsuario = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.chkBorrarBD = New System.Windows.Forms.CheckBox()
        Me.cmbBD = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.chkInicializarDemo = New System.Windows.Forms.CheckBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.chkPermisosDirectorio = New System.Windows.Forms.CheckBox()
        Me.chkInstalacionFuente = New System.Windows.Forms.CheckBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.btnAnterior = New System.Windows.Forms.Button()
        Me.btnSiguiente = New System.Windows.Forms.Button()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(511, 283)
        Me.TabControl1.TabIndex = 0
        Me.TabControl1.Tag = "final"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.PictureBox1)
        Me.TabPage6.Controls.Add(Me.RichTextBox2)
        Me.TabPage6.Controls.Add(Me.RadioButton4)
        Me.TabPage6.Controls.Add(Me.RadioButton3)
        Me.TabPage6.Controls.Add(Me.RadioButton2)
        Me.TabPage6.Controls.Add(Me.RadioButton1)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(503, 257)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Tag = "Seleccion"
        Me.TabPage6.Text = "Seleccionar"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(397, 9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 81)
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'RichTextBox2
        '
        Me.RichTextBox2.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.RichTextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RichTextBox2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.RichTextBox2.Location = New System.Drawing.Point(8, 121)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.Size = New System.Drawing.Size(489, 130)
        Me.RichTextBox2.TabIndex = 4
        Me.RichTextBox2.Text = ""
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Checked = True
        Me.RadioButton4.Location = New System.Drawing.Point(32, 50)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(138, 17)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Tag = "DatosDemo"
        Me.RadioButton4.Text = "Generar datos de Demo"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(32, 27)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(163, 17)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.Tag = "Configurar"
        Me.RadioButton3.Text = "Configurar conexión de datos"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(32, 96)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(147, 17)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Tag = "BackupBaseDatos"
        Me.RadioButton2.Text = "Backup de base de datos"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(32, 73)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(186, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Tag = "LimpiezaLog"
        Me.RadioButton1.Text = "Limpieza de Log de transacciones"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage1.Controls.Add(Me.lblConexion)
        Me.TabPage1.Controls.Add(Me.chkSufijo)
        Me.TabPage1.Controls.Add(Me.btnServers)
        Me.TabPage1.Controls.Add(Me.cmbServers)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.CheckBox1)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(503, 257)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Tag = "conexion"
        Me.TabPage1.Text = "Conexión al servidor"
        '
        'lblConexion
        '
        Me.lblConexion.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblConexion.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConexion.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblConexion.Location = New System.Drawing.Point(3, 233)
        Me.lblConexion.Name = "lblConexion"
        Me.lblConexion.Size = New System.Drawing.Size(497, 21)
        Me.lblConexion.TabIndex = 49
        '
        'chkSufijo
        '
        Me.chkSufijo.AutoSize = True
        Me.chkSufijo.Location = New System.Drawing.Point(31, 42)
        Me.chkSufijo.Name = "chkSufijo"
        Me.chkSufijo.Size = New System.Drawing.Size(130, 17)
        Me.chkSufijo.TabIndex = 48
        Me.chkSufijo.Text = "Usar sufijo de servidor"
        Me.chkSufijo.UseVisualStyleBackColor = True
        '
        'btnServers
        '
        Me.btnServers.ImageIndex = 0
        Me.btnServers.ImageList = Me.ImageList1
        Me.btnServers.Location = New System.Drawing.Point(294, 10)
        Me.btnServers.Name = "btnServers"
        Me.btnServers.Size = New System.Drawing.Size(25, 25)
        Me.btnServers.TabIndex = 47
        Me.btnServers.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "refresh data.jpg")
        Me.ImageList1.Images.SetKeyName(1, "1466462813_Log Out.png")
        Me.ImageList1.Images.SetKeyName(2, "autorizacion.jpg")
        Me.ImageList1.Images.SetKeyName(3, "restoredb.jpg")
        Me.ImageList1.Images.SetKeyName(4, "tablas.jpg")
        Me.ImageList1.Images.SetKeyName(5, "next_rec.png")
        Me.ImageList1.Images.SetKeyName(6, "prev_record.jpg")
        Me.ImageList1.Images.SetKeyName(7, "SubirBD.png")
        '
        'cmbServers
        '
        Me.cmbServers.FormattingEnabled = True
        Me.cmbServers.Location = New System.Drawing.Point(116, 12)
        Me.cmbServers.Name = "cmbServers"
        Me.cmbServers.Size = New System.Drawing.Size(172, 21)
        Me.cmbServers.TabIndex = 43
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtClave)
        Me.GroupBox1.Controls.Add(Me.txtUsuario)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Location = New System.Drawing.Point(9, 95)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 89)
        Me.GroupBox1.TabIndex = 46
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Usuario de conexión"
        '
        'txtClave
        '
        Me.txtClave.Location = New System.Drawing.Point(70, 58)
        Me.txtClave.Name = "txtClave"
        Me.txtClave.Size = New System.Drawing.Size(119, 20)
        Me.txtClave.TabIndex = 6
        Me.txtClave.UseSystemPasswordChar = True
        '
        'txtUsuario
        '
        Me.txtUsuario.Location = New System.Drawing.Point(70, 32)
        Me.txtUsuario.Name = "txtUsuario"
        Me.txtUsuario.Size = New System.Drawing.Size(119, 20)
        Me.txtUsuario.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(18, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Clave:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Usuario:"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(31, 66)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(142, 17)
        Me.CheckBox1.TabIndex = 45
        Me.CheckBox1.Text = "Autenticar con Windows"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 13)
        Me.Label1.TabIndex = 44
        Me.Label1.Text = "Nombre de Servidor:"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage2.Controls.Add(Me.chkBorrarBD)
        Me.TabPage2.Controls.Add(Me.cmbBD)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(503, 257)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Tag = "basedatos"
        Me.TabPage2.Text = "Base de Datos"
        '
        'chkBorrarBD
        '
        Me.chkBorrarBD.AutoSize = True
        Me.chkBorrarBD.Enabled = False
        Me.chkBorrarBD.Location = New System.Drawing.Point(31, 54)
        Me.chkBorrarBD.Name = "chkBorrarBD"
        Me.chkBorrarBD.Size = New System.Drawing.Size(124, 17)
        Me.chkBorrarBD.TabIndex = 44
        Me.chkBorrarBD.Text = "Borrar base de datos"
        Me.chkBorrarBD.UseVisualStyleBackColor = True
        '
        'cmbBD
        '
        Me.cmbBD.Enabled = False
        Me.cmbBD.FormattingEnabled = True
        Me.cmbBD.Location = New System.Drawing.Point(96, 13)
        Me.cmbBD.Name = "cmbBD"
        Me.cmbBD.Size = New System.Drawing.Size(172, 21)
        Me.cmbBD.TabIndex = 42
        Me.cmbBD.Text = "syverex"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.TabIndex = 43
        Me.Label4.Text = "Base de Datos:"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage3.Controls.Add(Me.chkInicializarDemo)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(503, 257)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Tag = "datosprueba"
        Me.TabPage3.Text = "Datos de Prueba"
        '
        'chkInicializarDemo
        '
        Me.chkInicializarDemo.AutoSize = True
        Me.chkInicializarDemo.Checked = True
        Me.chkInicializarDemo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkInicializarDemo.Enabled = False
        Me.chkInicializarDemo.Location = New System.Drawing.Point(20, 26)
        Me.chkInicializarDemo.Name = "chkInicializarDemo"
        Me.chkInicializarDemo.Size = New System.Drawing.Size(124, 17)
        Me.chkInicializarDemo.TabIndex = 45
        Me.chkInicializarDemo.Text = "Generar datos Demo"
        Me.chkInicializarDemo.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage5.Controls.Add(Me.chkPermisosDirectorio)
        Me.TabPage5.Controls.Add(Me.chkInstalacionFuente)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(503, 257)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Tag = "configurar"
        Me.TabPage5.Text = "Configuracion"
        '
        'chkPermisosDirectorio
        '
        Me.chkPermisosDirectorio.AutoSize = True
        Me.chkPermisosDirectorio.Checked = True
        Me.chkPermisosDirectorio.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPermisosDirectorio.Enabled = False
        Me.chkPermisosDirectorio.Location = New System.Drawing.Point(8, 50)
        Me.chkPermisosDirectorio.Name = "chkPermisosDirectorio"
        Me.chkPermisosDirectorio.Size = New System.Drawing.Size(156, 17)
        Me.chkPermisosDirectorio.TabIndex = 47
        Me.chkPermisosDirectorio.Text = "Permmisología de directorio"
        Me.chkPermisosDirectorio.UseVisualStyleBackColor = True
        '
        'chkInstalacionFuente
        '
        Me.chkInstalacionFuente.AutoSize = True
        Me.chkInstalacionFuente.Checked = True
        Me.chkInstalacionFuente.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkInstalacionFuente.Enabled = False
        Me.chkInstalacionFuente.Location = New System.Drawing.Point(8, 27)
        Me.chkInstalacionFuente.Name = "chkInstalacionFuente"
        Me.chkInstalacionFuente.Size = New System.Drawing.Size(227, 17)
        Me.chkInstalacionFuente.TabIndex = 46
        Me.chkInstalacionFuente.Text = "Instalacion de Fuente de Código de Barras"
        Me.chkInstalacionFuente.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.RichTextBox1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(503, 257)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Tag = "final"
        Me.TabPage4.Text = "Finalizar"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.Location = New System.Drawing.Point(8, 33)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(403, 177)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = ""
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnSalir)
        Me.Panel1.Controls.Add(Me.btnAnterior)
        Me.Panel1.Controls.Add(Me.btnSiguiente)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 289)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(515, 41)
        Me.Panel1.TabIndex = 31
        '
        'btnSalir
        '
        Me.btnSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSalir.ImageIndex = 1
        Me.btnSalir.ImageList = Me.ImageList1
        Me.btnSalir.Location = New System.Drawing.Point(450, 0)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(61, 38)
        Me.btnSalir.TabIndex = 1
        Me.btnSalir.Text = "Salir"
        Me.btnSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'btnAnterior
        '
        Me.btnAnterior.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnterior.Enabled = False
        Me.btnAnterior.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAnterior.ImageIndex = 6
        Me.btnAnterior.ImageList = Me.ImageList1
        Me.btnAnterior.Location = New System.Drawing.Point(316, 0)
        Me.btnAnterior.Name = "btnAnterior"
        Me.btnAnterior.Size = New System.Drawing.Size(61, 38)
        Me.btnAnterior.TabIndex = 3
        Me.btnAnterior.Text = "Anterior"
        Me.btnAnterior.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAnterior.UseVisualStyleBackColor = True
        '
        'btnSiguiente
        '
        Me.btnSiguiente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSiguiente.Enabled = False
        Me.btnSiguiente.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSiguiente.ImageIndex = 5
        Me.btnSiguiente.ImageList = Me.ImageList1
        Me.btnSiguiente.Location = New System.Drawing.Point(383, 0)
        Me.btnSiguiente.Name = "btnSiguiente"
        Me.btnSiguiente.Size = New System.Drawing.Size(61, 38)
        Me.btnSiguiente.TabIndex = 4
        Me.btnSiguiente.Text = "Siguiente"
        Me.btnSiguiente.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSiguiente.UseVisualStyleBackColor = True
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "configuracion.jpg")
        '
        'FormaConfigurarConexion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(515, 330)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "FormaConfigurarConexion"
        Me.Text = "Configuración de conexion"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnSalir As System.Windows.Forms.Button
    Friend WithEvents btnAnterior As System.Windows.Forms.Button
    Friend WithEvents btnSiguiente As System.Windows.Forms.Button
    Friend WithEvents chkSufijo As System.Windows.Forms.CheckBox
    Friend WithEvents btnServers As System.Windows.Forms.Button
    Friend WithEvents cmbServers As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtClave As System.Windows.Forms.TextBox
    Friend WithEvents txtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbBD As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkBorrarBD As System.Windows.Forms.CheckBox
    Friend WithEvents lblConexion As System.Windows.Forms.Label
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents chkInicializarDemo As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents chkPermisosDirectorio As System.Windows.Forms.CheckBox
    Friend WithEvents chkInstalacionFuente As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RichTextBox2 As System.Windows.Forms.RichTextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
End Class
