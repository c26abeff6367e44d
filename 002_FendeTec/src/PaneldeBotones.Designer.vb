<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PaneldeBotones
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PaneldeBotones))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnRegistrarPrograma = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnAyuda = New System.Windows.Forms.Button()
        Me.btnModificarLibros = New System.Windows.Forms.Button()
        Me.btnSeleccionarImpresora = New System.Windows.Forms.Button()
        Me.btnImprimirFichas = New System.Windows.Forms.Button()
        Me.btnPrestamosSocios = New System.Windows.Forms.Button()
        Me.btnAltaSocios = New System.Windows.Forms.Button()
        Me.btnModificarSocios = New System.Windows.Forms.Button()
        Me.btnAgregarLibros = New System.Windows.Forms.Button()
        Me.btnDevolverLibro = New System.Windows.Forms.Button()
        Me.btnRenovarPrestamo = New System.Windows.Forms.Button()
        Me.btnConsultarFicheros = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnRegistrarPrograma
        '
        Me.btnRegistrarPrograma.ImageIndex = 11
        Me.btnRegistrarPrograma.ImageList = Me.ImageList1
        Me.btnRegistrarPrograma.Location = New System.Drawing.Point(682, 0)
        Me.btnRegistrarPrograma.Name = "btnRegistrarPrograma"
        Me.btnRegistrarPrograma.Size = New System.Drawing.Size(56, 40)
        Me.btnRegistrarPrograma.TabIndex = 11
        Me.btnRegistrarPrograma.Tag = "GBWin en la Web"
        Me.ToolTip1.SetToolTip(Me.btnRegistrarPrograma, "Comprar Programa")
        Me.btnRegistrarPrograma.UseVisualStyleBackColor = True
        Me.btnRegistrarPrograma.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "1466462654_file-manager.png")
        Me.ImageList1.Images.SetKeyName(1, "calendar_office_day_1474.png")
        Me.ImageList1.Images.SetKeyName(2, "1465579607_todo_list_remove.png")
        Me.ImageList1.Images.SetKeyName(3, "1466462756_Document_Add.png")
        Me.ImageList1.Images.SetKeyName(4, "registrar.jpg")
        Me.ImageList1.Images.SetKeyName(5, "1490137000_security_policies.png")
        Me.ImageList1.Images.SetKeyName(6, "1487123227_network_save.png")
        Me.ImageList1.Images.SetKeyName(7, "1467411357_Teacher.png")
        Me.ImageList1.Images.SetKeyName(8, "1490136878_miscellaneous-69.png")
        Me.ImageList1.Images.SetKeyName(9, "1479347877_Impresora.png")
        Me.ImageList1.Images.SetKeyName(10, "chat.png")
        Me.ImageList1.Images.SetKeyName(11, "Credit_Card.ico")
        Me.ImageList1.Images.SetKeyName(12, "descarga.jpg")
        '
        'btnAyuda
        '
        Me.btnAyuda.ImageIndex = 10
        Me.btnAyuda.ImageList = Me.ImageList1
        Me.btnAyuda.Location = New System.Drawing.Point(620, 0)
        Me.btnAyuda.Name = "btnAyuda"
        Me.btnAyuda.Size = New System.Drawing.Size(56, 40)
        Me.btnAyuda.TabIndex = 10
        Me.btnAyuda.Tag = "Contenido"
        Me.ToolTip1.SetToolTip(Me.btnAyuda, "Ayuda")
        Me.btnAyuda.UseVisualStyleBackColor = True
        Me.btnAyuda.Visible = False
        '
        'btnModificarLibros
        '
        Me.btnModificarLibros.ImageIndex = 4
        Me.btnModificarLibros.ImageList = Me.ImageList1
        Me.btnModificarLibros.Location = New System.Drawing.Point(251, 0)
        Me.btnModificarLibros.Name = "btnModificarLibros"
        Me.btnModificarLibros.Size = New System.Drawing.Size(56, 40)
        Me.btnModificarLibros.TabIndex = 4
        Me.btnModificarLibros.Tag = "Modificar Catalogo"
        Me.ToolTip1.SetToolTip(Me.btnModificarLibros, "Modificar Catálogo")
        Me.btnModificarLibros.UseVisualStyleBackColor = True
        Me.btnModificarLibros.Visible = False
        '
        'btnSeleccionarImpresora
        '
        Me.btnSeleccionarImpresora.ImageIndex = 9
        Me.btnSeleccionarImpresora.ImageList = Me.ImageList1
        Me.btnSeleccionarImpresora.Location = New System.Drawing.Point(558, 0)
        Me.btnSeleccionarImpresora.Name = "btnSeleccionarImpresora"
        Me.btnSeleccionarImpresora.Size = New System.Drawing.Size(56, 40)
        Me.btnSeleccionarImpresora.TabIndex = 9
        Me.btnSeleccionarImpresora.Tag = "Seleccionar Impresora"
        Me.ToolTip1.SetToolTip(Me.btnSeleccionarImpresora, "Seleccionar Impresora")
        Me.btnSeleccionarImpresora.UseVisualStyleBackColor = True
        Me.btnSeleccionarImpresora.Visible = False
        '
        'btnImprimirFichas
        '
        Me.btnImprimirFichas.ImageIndex = 8
        Me.btnImprimirFichas.ImageList = Me.ImageList1
        Me.btnImprimirFichas.Location = New System.Drawing.Point(496, 0)
        Me.btnImprimirFichas.Name = "btnImprimirFichas"
        Me.btnImprimirFichas.Size = New System.Drawing.Size(56, 40)
        Me.btnImprimirFichas.TabIndex = 8
        Me.btnImprimirFichas.Tag = "Imprimir Fichas"
        Me.ToolTip1.SetToolTip(Me.btnImprimirFichas, "Imprimir Ficha")
        Me.btnImprimirFichas.UseVisualStyleBackColor = True
        Me.btnImprimirFichas.Visible = False
        '
        'btnPrestamosSocios
        '
        Me.btnPrestamosSocios.ImageIndex = 7
        Me.btnPrestamosSocios.ImageList = Me.ImageList1
        Me.btnPrestamosSocios.Location = New System.Drawing.Point(434, 0)
        Me.btnPrestamosSocios.Name = "btnPrestamosSocios"
        Me.btnPrestamosSocios.Size = New System.Drawing.Size(56, 40)
        Me.btnPrestamosSocios.TabIndex = 7
        Me.btnPrestamosSocios.Tag = "Prestamos un Socio"
        Me.ToolTip1.SetToolTip(Me.btnPrestamosSocios, "Préstamos que tiene un Socio")
        Me.btnPrestamosSocios.UseVisualStyleBackColor = True
        Me.btnPrestamosSocios.Visible = False
        '
        'btnAltaSocios
        '
        Me.btnAltaSocios.ImageIndex = 5
        Me.btnAltaSocios.ImageList = Me.ImageList1
        Me.btnAltaSocios.Location = New System.Drawing.Point(313, 0)
        Me.btnAltaSocios.Name = "btnAltaSocios"
        Me.btnAltaSocios.Size = New System.Drawing.Size(56, 40)
        Me.btnAltaSocios.TabIndex = 5
        Me.btnAltaSocios.Tag = "Alta de Socio"
        Me.ToolTip1.SetToolTip(Me.btnAltaSocios, "Altas de Socio")
        Me.btnAltaSocios.UseVisualStyleBackColor = True
        Me.btnAltaSocios.Visible = False
        '
        'btnModificarSocios
        '
        Me.btnModificarSocios.ImageIndex = 6
        Me.btnModificarSocios.ImageList = Me.ImageList1
        Me.btnModificarSocios.Location = New System.Drawing.Point(372, 0)
        Me.btnModificarSocios.Name = "btnModificarSocios"
        Me.btnModificarSocios.Size = New System.Drawing.Size(56, 40)
        Me.btnModificarSocios.TabIndex = 6
        Me.btnModificarSocios.Tag = "Modificar Socio"
        Me.ToolTip1.SetToolTip(Me.btnModificarSocios, "Modificar Datos de Socio")
        Me.btnModificarSocios.UseVisualStyleBackColor = True
        Me.btnModificarSocios.Visible = False
        '
        'btnAgregarLibros
        '
        Me.btnAgregarLibros.ImageIndex = 3
        Me.btnAgregarLibros.ImageList = Me.ImageList1
        Me.btnAgregarLibros.Location = New System.Drawing.Point(189, 0)
        Me.btnAgregarLibros.Name = "btnAgregarLibros"
        Me.btnAgregarLibros.Size = New System.Drawing.Size(56, 40)
        Me.btnAgregarLibros.TabIndex = 3
        Me.btnAgregarLibros.Tag = "Catalogar"
        Me.ToolTip1.SetToolTip(Me.btnAgregarLibros, "Introducir Libros")
        Me.btnAgregarLibros.UseVisualStyleBackColor = True
        Me.btnAgregarLibros.Visible = False
        '
        'btnDevolverLibro
        '
        Me.btnDevolverLibro.ImageIndex = 2
        Me.btnDevolverLibro.ImageList = Me.ImageList1
        Me.btnDevolverLibro.Location = New System.Drawing.Point(127, 0)
        Me.btnDevolverLibro.Name = "btnDevolverLibro"
        Me.btnDevolverLibro.Size = New System.Drawing.Size(56, 40)
        Me.btnDevolverLibro.TabIndex = 2
        Me.btnDevolverLibro.Tag = "Devolver Prestamo"
        Me.ToolTip1.SetToolTip(Me.btnDevolverLibro, "Devolver Libros")
        Me.btnDevolverLibro.UseVisualStyleBackColor = True
        Me.btnDevolverLibro.Visible = False
        '
        'btnRenovarPrestamo
        '
        Me.btnRenovarPrestamo.ImageIndex = 1
        Me.btnRenovarPrestamo.ImageList = Me.ImageList1
        Me.btnRenovarPrestamo.Location = New System.Drawing.Point(65, 0)
        Me.btnRenovarPrestamo.Name = "btnRenovarPrestamo"
        Me.btnRenovarPrestamo.Size = New System.Drawing.Size(56, 40)
        Me.btnRenovarPrestamo.TabIndex = 1
        Me.btnRenovarPrestamo.Tag = "Renovar Prestamo"
        Me.ToolTip1.SetToolTip(Me.btnRenovarPrestamo, "Renovar un Prestamo")
        Me.btnRenovarPrestamo.UseVisualStyleBackColor = True
        Me.btnRenovarPrestamo.Visible = False
        '
        'btnConsultarFicheros
        '
        Me.btnConsultarFicheros.ImageIndex = 0
        Me.btnConsultarFicheros.ImageList = Me.ImageList1
        Me.btnConsultarFicheros.Location = New System.Drawing.Point(3, 0)
        Me.btnConsultarFicheros.Name = "btnConsultarFicheros"
        Me.btnConsultarFicheros.Size = New System.Drawing.Size(56, 40)
        Me.btnConsultarFicheros.TabIndex = 0
        Me.btnConsultarFicheros.Tag = "Consultar Ficheros"
        Me.ToolTip1.SetToolTip(Me.btnConsultarFicheros, "Consultar Ficheros")
        Me.btnConsultarFicheros.UseVisualStyleBackColor = True
        Me.btnConsultarFicheros.Visible = False
        '
        'PaneldeBotones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.Controls.Add(Me.btnRegistrarPrograma)
        Me.Controls.Add(Me.btnAyuda)
        Me.Controls.Add(Me.btnModificarLibros)
        Me.Controls.Add(Me.btnSeleccionarImpresora)
        Me.Controls.Add(Me.btnImprimirFichas)
        Me.Controls.Add(Me.btnPrestamosSocios)
        Me.Controls.Add(Me.btnAltaSocios)
        Me.Controls.Add(Me.btnModificarSocios)
        Me.Controls.Add(Me.btnAgregarLibros)
        Me.Controls.Add(Me.btnDevolverLibro)
        Me.Controls.Add(Me.btnRenovarPrestamo)
        Me.Controls.Add(Me.btnConsultarFicheros)
        Me.Name = "PaneldeBotones"
        Me.Size = New System.Drawing.Size(752, 43)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnConsultarFicheros As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnRenovarPrestamo As System.Windows.Forms.Button
    Friend WithEvents btnDevolverLibro As System.Windows.Forms.Button
    Friend WithEvents btnAgregarLibros As System.Windows.Forms.Button
    Friend WithEvents btnModificarSocios As System.Windows.Forms.Button
    Friend WithEvents btnAltaSocios As System.Windows.Forms.Button
    Friend WithEvents btnPrestamosSocios As System.Windows.Forms.Button
    Friend WithEvents btnImprimirFichas As System.Windows.Forms.Button
    Friend WithEvents btnSeleccionarImpresora As System.Windows.Forms.Button
    Friend WithEvents btnModificarLibros As System.Windows.Forms.Button
    Friend WithEvents btnAyuda As System.Windows.Forms.Button
    Friend WithEvents btnRegistrarPrograma As System.Windows.Forms.Button

End Class
