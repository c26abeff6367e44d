<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormaReservarLibro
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CtrlSeleccionCurso1 = New FendeTec.ctrlSeleccionCurso()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.btnReservar = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtFede = New System.Windows.Forms.TextBox()
        Me.txtNuso = New System.Windows.Forms.TextBox()
        Me.txtNomb = New System.Windows.Forms.TextBox()
        Me.txtNuli = New System.Windows.Forms.TextBox()
        Me.txtTitu = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnSalir)
        Me.Panel1.Controls.Add(Me.btnReservar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 284)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(464, 34)
        Me.Panel1.TabIndex = 1
        '
        'btnSalir
        '
        Me.btnSalir.Location = New System.Drawing.Point(154, 6)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(75, 23)
        Me.btnSalir.TabIndex = 1
        Me.btnSalir.Text = "Salir"
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'btnReservar
        '
        Me.btnReservar.Location = New System.Drawing.Point(235, 6)
        Me.btnReservar.Name = "btnReservar"
        Me.btnReservar.Size = New System.Drawing.Size(75, 23)
        Me.btnReservar.TabIndex = 0
        Me.btnReservar.Text = "Reservar"
        Me.btnReservar.UseVisualStyleBackColor = True
        '
        'CtrlSeleccionCurso1
        '
        Me.CtrlSeleccionCurso1.Location = New System.Drawing.Point(0, 137)
        Me.CtrlSeleccionCurso1.Name = "CtrlSeleccionCurso1"
        Me.CtrlSeleccionCurso1.Size = New System.Drawing.Size(350, 141)
        Me.CtrlSeleccionCurso1.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtFede)
        Me.GroupBox1.Controls.Add(Me.txtNuso)
        Me.GroupBox1.Controls.Add(Me.txtNomb)
        Me.GroupBox1.Controls.Add(Me.txtNuli)
        Me.GroupBox1.Controls.Add(Me.txtTitu)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(452, 134)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Reserva"
        '
        'txtTitu
        '
        Me.txtTitu.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTitu.Enabled = False
        Me.txtTitu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitu.Location = New System.Drawing.Point(80, 24)
        Me.txtTitu.Name = "txtTitu"
        Me.txtTitu.Size = New System.Drawing.Size(349, 15)
        Me.txtTitu.TabIndex = 6
        '
        'txtNuli
        '
        Me.txtNuli.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNuli.Enabled = False
        Me.txtNuli.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNuli.Location = New System.Drawing.Point(80, 48)
        Me.txtNuli.Name = "txtNuli"
        Me.txtNuli.Size = New System.Drawing.Size(100, 15)
        Me.txtNuli.TabIndex = 7
        '
        'txtNomb
        '
        Me.txtNomb.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNomb.Enabled = False
        Me.txtNomb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomb.Location = New System.Drawing.Point(80, 74)
        Me.txtNomb.Name = "txtNomb"
        Me.txtNomb.Size = New System.Drawing.Size(230, 15)
        Me.txtNomb.TabIndex = 8
        '
        'txtNuso
        '
        Me.txtNuso.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNuso.Enabled = False
        Me.txtNuso.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNuso.Location = New System.Drawing.Point(379, 74)
        Me.txtNuso.Name = "txtNuso"
        Me.txtNuso.Size = New System.Drawing.Size(50, 15)
        Me.txtNuso.TabIndex = 9
        '
        'txtFede
        '
        Me.txtFede.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFede.Enabled = False
        Me.txtFede.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFede.Location = New System.Drawing.Point(90, 104)
        Me.txtFede.Name = "txtFede"
        Me.txtFede.Size = New System.Drawing.Size(100, 15)
        Me.txtFede.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Documento:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "No. Registro:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Socio:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(326, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Número:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Se reserva el:"
        '
        'FormaReservarLibro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(464, 318)
        Me.ControlBox = False
        Me.Controls.Add(Me.CtrlSeleccionCurso1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FormaReservarLibro"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Reservar Documento"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CtrlSeleccionCurso1 As FendeTec.ctrlSeleccionCurso
    Friend WithEvents btnSalir As System.Windows.Forms.Button
    Friend WithEvents btnReservar As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtFede As System.Windows.Forms.TextBox
    Friend WithEvents txtNuso As System.Windows.Forms.TextBox
    Friend WithEvents txtNomb As System.Windows.Forms.TextBox
    Friend WithEvents txtNuli As System.Windows.Forms.TextBox
    Friend WithEvents txtTitu As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
