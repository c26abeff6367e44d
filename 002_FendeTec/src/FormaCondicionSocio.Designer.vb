<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormaCondicionSocio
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormaCondicionSocio))
        Me.lblMensaje = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btnDevolver = New System.Windows.Forms.Button()
        Me.btnRenovar = New System.Windows.Forms.Button()
        Me.btnPrestar = New System.Windows.Forms.Button()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblMensaje
        '
        Me.lblMensaje.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblMensaje.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMensaje.Location = New System.Drawing.Point(8, 14)
        Me.lblMensaje.Name = "lblMensaje"
        Me.lblMensaje.Size = New System.Drawing.Size(359, 55)
        Me.lblMensaje.TabIndex = 0
        Me.lblMensaje.Text = "Label1"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "1466462813_Log Out.png")
        Me.ImageList1.Images.SetKeyName(1, "bt-devolucion.gif")
        Me.ImageList1.Images.SetKeyName(2, "entregar.png")
        Me.ImageList1.Images.SetKeyName(3, "ico-refund.png")
        Me.ImageList1.Images.SetKeyName(4, "autorizacion.jpg")
        Me.ImageList1.Images.SetKeyName(5, "1477958206_Cancel.png")
        Me.ImageList1.Images.SetKeyName(6, "autorizacion.jpg")
        Me.ImageList1.Images.SetKeyName(7, "calificacion.png")
        Me.ImageList1.Images.SetKeyName(8, "icono-de-las-lentes-simple-78832532.jpg")
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Controls.Add(Me.btnPrestar)
        Me.Panel1.Controls.Add(Me.btnSalir)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 75)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(373, 34)
        Me.Panel1.TabIndex = 4
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.btnDevolver)
        Me.Panel5.Controls.Add(Me.btnRenovar)
        Me.Panel5.Location = New System.Drawing.Point(128, 5)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(169, 26)
        Me.Panel5.TabIndex = 9
        '
        'btnDevolver
        '
        Me.btnDevolver.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDevolver.ImageIndex = 5
        Me.btnDevolver.ImageList = Me.ImageList1
        Me.btnDevolver.Location = New System.Drawing.Point(3, 0)
        Me.btnDevolver.Name = "btnDevolver"
        Me.btnDevolver.Size = New System.Drawing.Size(75, 23)
        Me.btnDevolver.TabIndex = 5
        Me.btnDevolver.TabStop = False
        Me.btnDevolver.Text = "No"
        Me.btnDevolver.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDevolver.UseVisualStyleBackColor = True
        '
        'btnRenovar
        '
        Me.btnRenovar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRenovar.ImageIndex = 6
        Me.btnRenovar.ImageList = Me.ImageList1
        Me.btnRenovar.Location = New System.Drawing.Point(84, 0)
        Me.btnRenovar.Name = "btnRenovar"
        Me.btnRenovar.Size = New System.Drawing.Size(75, 23)
        Me.btnRenovar.TabIndex = 7
        Me.btnRenovar.TabStop = False
        Me.btnRenovar.Text = "Si"
        Me.btnRenovar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRenovar.UseVisualStyleBackColor = True
        '
        'btnPrestar
        '
        Me.btnPrestar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrestar.ImageIndex = 4
        Me.btnPrestar.ImageList = Me.ImageList1
        Me.btnPrestar.Location = New System.Drawing.Point(173, 6)
        Me.btnPrestar.Name = "btnPrestar"
        Me.btnPrestar.Size = New System.Drawing.Size(75, 23)
        Me.btnPrestar.TabIndex = 8
        Me.btnPrestar.Text = "Prestar"
        Me.btnPrestar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrestar.UseVisualStyleBackColor = True
        Me.btnPrestar.Visible = False
        '
        'btnSalir
        '
        Me.btnSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSalir.ImageIndex = 8
        Me.btnSalir.ImageList = Me.ImageList1
        Me.btnSalir.Location = New System.Drawing.Point(47, 6)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(75, 23)
        Me.btnSalir.TabIndex = 6
        Me.btnSalir.TabStop = False
        Me.btnSalir.Text = "Ver"
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'FormaCondicionSocio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(373, 109)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblMensaje)
        Me.Name = "FormaCondicionSocio"
        Me.Text = "Condicion del Socio"
        Me.Panel1.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblMensaje As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents btnDevolver As System.Windows.Forms.Button
    Friend WithEvents btnRenovar As System.Windows.Forms.Button
    Friend WithEvents btnPrestar As System.Windows.Forms.Button
    Friend WithEvents btnSalir As System.Windows.Forms.Button
End Class
