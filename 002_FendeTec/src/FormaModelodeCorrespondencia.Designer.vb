<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormaModelodeCorrespondencia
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormaModelodeCorrespondencia))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtFIRM = New System.Windows.Forms.TextBox()
        Me.txtPAR2 = New System.Windows.Forms.TextBox()
        Me.cmbTipo = New System.Windows.Forms.ComboBox()
        Me.txtFech = New System.Windows.Forms.TextBox()
        Me.txtNUMO = New System.Windows.Forms.TextBox()
        Me.txtPAR1 = New System.Windows.Forms.TextBox()
        Me.txtRESU = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTipo = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnEliminar = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnProximo = New System.Windows.Forms.Button()
        Me.btnPrevio = New System.Windows.Forms.Button()
        Me.btnAceptar = New System.Windows.Forms.Button()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel2)
        Me.GroupBox1.Controls.Add(Me.txtFIRM)
        Me.GroupBox1.Controls.Add(Me.txtPAR2)
        Me.GroupBox1.Controls.Add(Me.cmbTipo)
        Me.GroupBox1.Controls.Add(Me.txtFech)
        Me.GroupBox1.Controls.Add(Me.txtNUMO)
        Me.GroupBox1.Controls.Add(Me.txtPAR1)
        Me.GroupBox1.Controls.Add(Me.txtRESU)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtTipo)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(603, 450)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Modelo de correspondencia"
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(396, 449)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(67, 34)
        Me.Panel2.TabIndex = 7
        '
        'txtFIRM
        '
        Me.txtFIRM.Location = New System.Drawing.Point(9, 417)
        Me.txtFIRM.Name = "txtFIRM"
        Me.txtFIRM.Size = New System.Drawing.Size(304, 20)
        Me.txtFIRM.TabIndex = 13
        Me.txtFIRM.Tag = "FIRM"
        '
        'txtPAR2
        '
        Me.txtPAR2.Location = New System.Drawing.Point(9, 296)
        Me.txtPAR2.Multiline = True
        Me.txtPAR2.Name = "txtPAR2"
        Me.txtPAR2.Size = New System.Drawing.Size(585, 98)
        Me.txtPAR2.TabIndex = 12
        Me.txtPAR2.Tag = "PAR2"
        '
        'cmbTipo
        '
        Me.cmbTipo.FormattingEnabled = True
        Me.cmbTipo.Location = New System.Drawing.Point(492, 46)
        Me.cmbTipo.Name = "cmbTipo"
        Me.cmbTipo.Size = New System.Drawing.Size(102, 21)
        Me.cmbTipo.TabIndex = 11
        '
        'txtFech
        '
        Me.txtFech.Location = New System.Drawing.Point(319, 47)
        Me.txtFech.Name = "txtFech"
        Me.txtFech.Size = New System.Drawing.Size(44, 20)
        Me.txtFech.TabIndex = 10
        Me.txtFech.Tag = "FECH"
        '
        'txtNUMO
        '
        Me.txtNUMO.BackColor = System.Drawing.Color.Ivory
        Me.txtNUMO.Location = New System.Drawing.Point(369, 47)
        Me.txtNUMO.Name = "txtNUMO"
        Me.txtNUMO.Size = New System.Drawing.Size(117, 20)
        Me.txtNUMO.TabIndex = 9
        Me.txtNUMO.Tag = "NUMO"
        '
        'txtPAR1
        '
        Me.txtPAR1.Location = New System.Drawing.Point(9, 103)
        Me.txtPAR1.Multiline = True
        Me.txtPAR1.Name = "txtPAR1"
        Me.txtPAR1.Size = New System.Drawing.Size(585, 174)
        Me.txtPAR1.TabIndex = 8
        Me.txtPAR1.Tag = "PAR1"
        '
        'txtRESU
        '
        Me.txtRESU.Location = New System.Drawing.Point(9, 47)
        Me.txtRESU.Name = "txtRESU"
        Me.txtRESU.Size = New System.Drawing.Size(304, 20)
        Me.txtRESU.TabIndex = 7
        Me.txtRESU.Tag = "RESU"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(498, 31)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(28, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Tipo"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(326, 31)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Fecha"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(383, 31)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Modelo"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 401)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Firma"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 280)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Segundo Parrafo"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 87)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Primer Parrafo"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Resumen"
        '
        'txtTipo
        '
        Me.txtTipo.BackColor = System.Drawing.Color.Red
        Me.txtTipo.Location = New System.Drawing.Point(501, 47)
        Me.txtTipo.Name = "txtTipo"
        Me.txtTipo.Size = New System.Drawing.Size(78, 20)
        Me.txtTipo.TabIndex = 14
        Me.txtTipo.Tag = "TIPO"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnEliminar)
        Me.Panel1.Controls.Add(Me.btnProximo)
        Me.Panel1.Controls.Add(Me.btnPrevio)
        Me.Panel1.Controls.Add(Me.btnAceptar)
        Me.Panel1.Controls.Add(Me.btnSalir)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 461)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(621, 34)
        Me.Panel1.TabIndex = 5
        '
        'btnEliminar
        '
        Me.btnEliminar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEliminar.ImageIndex = 6
        Me.btnEliminar.ImageList = Me.ImageList1
        Me.btnEliminar.Location = New System.Drawing.Point(147, 6)
        Me.btnEliminar.Name = "btnEliminar"
        Me.btnEliminar.Size = New System.Drawing.Size(75, 23)
        Me.btnEliminar.TabIndex = 9
        Me.btnEliminar.TabStop = False
        Me.btnEliminar.Text = "Eliminar"
        Me.btnEliminar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEliminar.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "1466462813_Log Out.png")
        Me.ImageList1.Images.SetKeyName(1, "search_48.png")
        Me.ImageList1.Images.SetKeyName(2, "autorizacion.jpg")
        Me.ImageList1.Images.SetKeyName(3, "1466462756_Document_Add.png")
        Me.ImageList1.Images.SetKeyName(4, "prev_record.jpg")
        Me.ImageList1.Images.SetKeyName(5, "next_rec.png")
        Me.ImageList1.Images.SetKeyName(6, "1477958209_button_cancel.png")
        '
        'btnProximo
        '
        Me.btnProximo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProximo.ImageIndex = 5
        Me.btnProximo.ImageList = Me.ImageList1
        Me.btnProximo.Location = New System.Drawing.Point(331, 6)
        Me.btnProximo.Name = "btnProximo"
        Me.btnProximo.Size = New System.Drawing.Size(22, 22)
        Me.btnProximo.TabIndex = 8
        Me.btnProximo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnProximo.UseVisualStyleBackColor = True
        '
        'btnPrevio
        '
        Me.btnPrevio.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrevio.ImageIndex = 4
        Me.btnPrevio.ImageList = Me.ImageList1
        Me.btnPrevio.Location = New System.Drawing.Point(306, 6)
        Me.btnPrevio.Name = "btnPrevio"
        Me.btnPrevio.Size = New System.Drawing.Size(22, 22)
        Me.btnPrevio.TabIndex = 7
        Me.btnPrevio.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrevio.UseVisualStyleBackColor = True
        '
        'btnAceptar
        '
        Me.btnAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAceptar.ImageIndex = 2
        Me.btnAceptar.ImageList = Me.ImageList1
        Me.btnAceptar.Location = New System.Drawing.Point(356, 5)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(75, 23)
        Me.btnAceptar.TabIndex = 0
        Me.btnAceptar.Text = "Aceptar"
        Me.btnAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAceptar.UseVisualStyleBackColor = True
        '
        'btnSalir
        '
        Me.btnSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSalir.ImageIndex = 0
        Me.btnSalir.ImageList = Me.ImageList1
        Me.btnSalir.Location = New System.Drawing.Point(228, 6)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(75, 23)
        Me.btnSalir.TabIndex = 6
        Me.btnSalir.TabStop = False
        Me.btnSalir.Text = "Salir"
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'FormaModelodeCorrespondencia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(621, 495)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "FormaModelodeCorrespondencia"
        Me.Text = "Modelo de Correspondencia"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtFIRM As System.Windows.Forms.TextBox
    Friend WithEvents txtPAR2 As System.Windows.Forms.TextBox
    Friend WithEvents cmbTipo As System.Windows.Forms.ComboBox
    Friend WithEvents txtFech As System.Windows.Forms.TextBox
    Friend WithEvents txtNUMO As System.Windows.Forms.TextBox
    Friend WithEvents txtPAR1 As System.Windows.Forms.TextBox
    Friend WithEvents txtRESU As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnSalir As System.Windows.Forms.Button
    Friend WithEvents txtTipo As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnProximo As System.Windows.Forms.Button
    Friend WithEvents btnPrevio As System.Windows.Forms.Button
    Friend WithEvents btnEliminar As System.Windows.Forms.Button
End Class
