<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormaRapido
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
        Me.txtNuso = New System.Windows.Forms.TextBox()
        Me.txtNuli = New System.Windows.Forms.TextBox()
        Me.lblSocio = New System.Windows.Forms.Label()
        Me.lstOperaciones = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnSalir)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 377)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(384, 34)
        Me.Panel1.TabIndex = 9
        '
        'btnSalir
        '
        Me.btnSalir.Location = New System.Drawing.Point(154, 6)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(75, 23)
        Me.btnSalir.TabIndex = 2
        Me.btnSalir.Text = "Salir"
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'CtrlSeleccionCurso1
        '
        Me.CtrlSeleccionCurso1.Location = New System.Drawing.Point(3, 66)
        Me.CtrlSeleccionCurso1.Name = "CtrlSeleccionCurso1"
        Me.CtrlSeleccionCurso1.Size = New System.Drawing.Size(350, 141)
        Me.CtrlSeleccionCurso1.TabIndex = 2
        '
        'txtNuso
        '
        Me.txtNuso.Location = New System.Drawing.Point(80, 12)
        Me.txtNuso.Name = "txtNuso"
        Me.txtNuso.Size = New System.Drawing.Size(80, 20)
        Me.txtNuso.TabIndex = 0
        '
        'txtNuli
        '
        Me.txtNuli.Location = New System.Drawing.Point(80, 40)
        Me.txtNuli.Name = "txtNuli"
        Me.txtNuli.Size = New System.Drawing.Size(80, 20)
        Me.txtNuli.TabIndex = 1
        '
        'lblSocio
        '
        Me.lblSocio.AutoSize = True
        Me.lblSocio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSocio.Location = New System.Drawing.Point(170, 14)
        Me.lblSocio.Name = "lblSocio"
        Me.lblSocio.Size = New System.Drawing.Size(0, 16)
        Me.lblSocio.TabIndex = 5
        '
        'lstOperaciones
        '
        Me.lstOperaciones.FormattingEnabled = True
        Me.lstOperaciones.Location = New System.Drawing.Point(9, 211)
        Me.lstOperaciones.Name = "lstOperaciones"
        Me.lstOperaciones.Size = New System.Drawing.Size(366, 160)
        Me.lstOperaciones.TabIndex = 6
        Me.lstOperaciones.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Socio:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Documento:"
        '
        'FormaRapido
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 411)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CtrlSeleccionCurso1)
        Me.Controls.Add(Me.lstOperaciones)
        Me.Controls.Add(Me.lblSocio)
        Me.Controls.Add(Me.txtNuli)
        Me.Controls.Add(Me.txtNuso)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FormaRapido"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Proceso Rápido"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CtrlSeleccionCurso1 As FendeTec.ctrlSeleccionCurso
    Friend WithEvents btnSalir As System.Windows.Forms.Button
    Friend WithEvents txtNuso As System.Windows.Forms.TextBox
    Friend WithEvents txtNuli As System.Windows.Forms.TextBox
    Friend WithEvents lblSocio As System.Windows.Forms.Label
    Friend WithEvents lstOperaciones As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
