<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormaParametros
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtColegio = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtBibliotecario = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtClave = New System.Windows.Forms.TextBox()
        Me.chkClavePrestamo = New System.Windows.Forms.CheckBox()
        Me.chkClaveRenovacion = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtNroDiasSocio = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtEjemplaresSocio = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtEdadMinimaSocio = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtMulta = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtUnidadMulta = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbMoneda = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtClaveEmail = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtServidorSMTP = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtSMTPPort = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtCopiaDeSeguridad = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtRutaPortadas = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtRutaSocios = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtRutaReportes = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.chkTejuelosCentro = New System.Windows.Forms.CheckBox()
        Me.chkTejuelosCDU = New System.Windows.Forms.CheckBox()
        Me.chkTejuelosAuto = New System.Windows.Forms.CheckBox()
        Me.chkTejuelosTitu = New System.Windows.Forms.CheckBox()
        Me.chkTejuelosNuli = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnAceptar = New System.Windows.Forms.Button()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Colegio:"
        '
        'txtColegio
        '
        Me.txtColegio.Location = New System.Drawing.Point(135, 12)
        Me.txtColegio.Name = "txtColegio"
        Me.txtColegio.Size = New System.Drawing.Size(200, 20)
        Me.txtColegio.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Bibliotecario:"
        '
        'txtBibliotecario
        '
        Me.txtBibliotecario.Location = New System.Drawing.Point(135, 39)
        Me.txtBibliotecario.Name = "txtBibliotecario"
        Me.txtBibliotecario.Size = New System.Drawing.Size(200, 20)
        Me.txtBibliotecario.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Clave:"
        '
        'txtClave
        '
        Me.txtClave.Location = New System.Drawing.Point(135, 66)
        Me.txtClave.Name = "txtClave"
        Me.txtClave.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtClave.Size = New System.Drawing.Size(200, 20)
        Me.txtClave.TabIndex = 5
        '
        'chkClavePrestamo
        '
        Me.chkClavePrestamo.AutoSize = True
        Me.chkClavePrestamo.Location = New System.Drawing.Point(12, 95)
        Me.chkClavePrestamo.Name = "chkClavePrestamo"
        Me.chkClavePrestamo.Size = New System.Drawing.Size(250, 17)
        Me.chkClavePrestamo.TabIndex = 6
        Me.chkClavePrestamo.Text = "Pedir clave para prestar"
        Me.chkClavePrestamo.UseVisualStyleBackColor = True
        '
        'chkClaveRenovacion
        '
        Me.chkClaveRenovacion.AutoSize = True
        Me.chkClaveRenovacion.Location = New System.Drawing.Point(12, 122)
        Me.chkClaveRenovacion.Name = "chkClaveRenovacion"
        Me.chkClaveRenovacion.Size = New System.Drawing.Size(250, 17)
        Me.chkClaveRenovacion.TabIndex = 7
        Me.chkClaveRenovacion.Text = "Pedir clave para devolver y renovar"
        Me.chkClaveRenovacion.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 150)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Días de préstamo:"
        '
        'txtNroDiasSocio
        '
        Me.txtNroDiasSocio.Location = New System.Drawing.Point(135, 147)
        Me.txtNroDiasSocio.Name = "txtNroDiasSocio"
        Me.txtNroDiasSocio.Size = New System.Drawing.Size(200, 20)
        Me.txtNroDiasSocio.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 177)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Ejemplares por socio:"
        '
        'txtEjemplaresSocio
        '
        Me.txtEjemplaresSocio.Location = New System.Drawing.Point(135, 174)
        Me.txtEjemplaresSocio.Name = "txtEjemplaresSocio"
        Me.txtEjemplaresSocio.Size = New System.Drawing.Size(200, 20)
        Me.txtEjemplaresSocio.TabIndex = 11
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 204)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 13)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Edad mínima socio:"
        '
        'txtEdadMinimaSocio
        '
        Me.txtEdadMinimaSocio.Location = New System.Drawing.Point(135, 201)
        Me.txtEdadMinimaSocio.Name = "txtEdadMinimaSocio"
        Me.txtEdadMinimaSocio.Size = New System.Drawing.Size(200, 20)
        Me.txtEdadMinimaSocio.TabIndex = 13
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 231)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 13)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Multa por día:"
        '
        'txtMulta
        '
        Me.txtMulta.Location = New System.Drawing.Point(135, 228)
        Me.txtMulta.Name = "txtMulta"
        Me.txtMulta.Size = New System.Drawing.Size(200, 20)
        Me.txtMulta.TabIndex = 15
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 258)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 13)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Unidad de multa:"
        '
        'txtUnidadMulta
        '
        Me.txtUnidadMulta.Location = New System.Drawing.Point(135, 255)
        Me.txtUnidadMulta.Name = "txtUnidadMulta"
        Me.txtUnidadMulta.Size = New System.Drawing.Size(200, 20)
        Me.txtUnidadMulta.TabIndex = 17
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 285)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 13)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "Moneda de la multa:"
        '
        'cmbMoneda
        '
        Me.cmbMoneda.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMoneda.Location = New System.Drawing.Point(135, 282)
        Me.cmbMoneda.Name = "cmbMoneda"
        Me.cmbMoneda.Size = New System.Drawing.Size(200, 21)
        Me.cmbMoneda.TabIndex = 19
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(355, 15)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(50, 13)
        Me.Label20.TabIndex = 20
        Me.Label20.Text = "Email:"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(478, 12)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(200, 20)
        Me.txtEmail.TabIndex = 21
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(355, 42)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(50, 13)
        Me.Label21.TabIndex = 22
        Me.Label21.Text = "Clave del email:"
        '
        'txtClaveEmail
        '
        Me.txtClaveEmail.Location = New System.Drawing.Point(478, 39)
        Me.txtClaveEmail.Name = "txtClaveEmail"
        Me.txtClaveEmail.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtClaveEmail.Size = New System.Drawing.Size(200, 20)
        Me.txtClaveEmail.TabIndex = 23
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(355, 69)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(50, 13)
        Me.Label22.TabIndex = 24
        Me.Label22.Text = "Servidor SMTP:"
        '
        'txtServidorSMTP
        '
        Me.txtServidorSMTP.Location = New System.Drawing.Point(478, 66)
        Me.txtServidorSMTP.Name = "txtServidorSMTP"
        Me.txtServidorSMTP.Size = New System.Drawing.Size(200, 20)
        Me.txtServidorSMTP.TabIndex = 25
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(355, 96)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(50, 13)
        Me.Label23.TabIndex = 26
        Me.Label23.Text = "Puerto SMTP:"
        '
        'txtSMTPPort
        '
        Me.txtSMTPPort.Location = New System.Drawing.Point(478, 93)
        Me.txtSMTPPort.Name = "txtSMTPPort"
        Me.txtSMTPPort.Size = New System.Drawing.Size(200, 20)
        Me.txtSMTPPort.TabIndex = 27
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(355, 123)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(50, 13)
        Me.Label24.TabIndex = 28
        Me.Label24.Text = "Copia de seguridad:"
        '
        'txtCopiaDeSeguridad
        '
        Me.txtCopiaDeSeguridad.Location = New System.Drawing.Point(478, 120)
        Me.txtCopiaDeSeguridad.Name = "txtCopiaDeSeguridad"
        Me.txtCopiaDeSeguridad.Size = New System.Drawing.Size(200, 20)
        Me.txtCopiaDeSeguridad.TabIndex = 29
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(355, 150)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(50, 13)
        Me.Label25.TabIndex = 30
        Me.Label25.Text = "Carpeta de portadas:"
        '
        'txtRutaPortadas
        '
        Me.txtRutaPortadas.Location = New System.Drawing.Point(478, 147)
        Me.txtRutaPortadas.Name = "txtRutaPortadas"
        Me.txtRutaPortadas.Size = New System.Drawing.Size(200, 20)
        Me.txtRutaPortadas.TabIndex = 31
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(355, 177)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(50, 13)
        Me.Label26.TabIndex = 32
        Me.Label26.Text = "Carpeta de socios:"
        '
        'txtRutaSocios
        '
        Me.txtRutaSocios.Location = New System.Drawing.Point(478, 174)
        Me.txtRutaSocios.Name = "txtRutaSocios"
        Me.txtRutaSocios.Size = New System.Drawing.Size(200, 20)
        Me.txtRutaSocios.TabIndex = 33
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(355, 204)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(50, 13)
        Me.Label27.TabIndex = 34
        Me.Label27.Text = "Carpeta de reportes:"
        '
        'txtRutaReportes
        '
        Me.txtRutaReportes.Location = New System.Drawing.Point(478, 201)
        Me.txtRutaReportes.Name = "txtRutaReportes"
        Me.txtRutaReportes.Size = New System.Drawing.Size(200, 20)
        Me.txtRutaReportes.TabIndex = 35
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(355, 231)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(50, 13)
        Me.Label30.TabIndex = 36
        Me.Label30.Text = "Tejuelos:"
        '
        'chkTejuelosCentro
        '
        Me.chkTejuelosCentro.AutoSize = True
        Me.chkTejuelosCentro.Location = New System.Drawing.Point(478, 230)
        Me.chkTejuelosCentro.Name = "chkTejuelosCentro"
        Me.chkTejuelosCentro.Size = New System.Drawing.Size(95, 17)
        Me.chkTejuelosCentro.TabIndex = 37
        Me.chkTejuelosCentro.Text = "Centro"
        Me.chkTejuelosCentro.UseVisualStyleBackColor = True
        '
        'chkTejuelosCDU
        '
        Me.chkTejuelosCDU.AutoSize = True
        Me.chkTejuelosCDU.Location = New System.Drawing.Point(578, 230)
        Me.chkTejuelosCDU.Name = "chkTejuelosCDU"
        Me.chkTejuelosCDU.Size = New System.Drawing.Size(95, 17)
        Me.chkTejuelosCDU.TabIndex = 38
        Me.chkTejuelosCDU.Text = "CDU"
        Me.chkTejuelosCDU.UseVisualStyleBackColor = True
        '
        'chkTejuelosAuto
        '
        Me.chkTejuelosAuto.AutoSize = True
        Me.chkTejuelosAuto.Location = New System.Drawing.Point(478, 257)
        Me.chkTejuelosAuto.Name = "chkTejuelosAuto"
        Me.chkTejuelosAuto.Size = New System.Drawing.Size(95, 17)
        Me.chkTejuelosAuto.TabIndex = 39
        Me.chkTejuelosAuto.Text = "Autor"
        Me.chkTejuelosAuto.UseVisualStyleBackColor = True
        '
        'chkTejuelosTitu
        '
        Me.chkTejuelosTitu.AutoSize = True
        Me.chkTejuelosTitu.Location = New System.Drawing.Point(578, 257)
        Me.chkTejuelosTitu.Name = "chkTejuelosTitu"
        Me.chkTejuelosTitu.Size = New System.Drawing.Size(95, 17)
        Me.chkTejuelosTitu.TabIndex = 40
        Me.chkTejuelosTitu.Text = "Título"
        Me.chkTejuelosTitu.UseVisualStyleBackColor = True
        '
        'chkTejuelosNuli
        '
        Me.chkTejuelosNuli.AutoSize = True
        Me.chkTejuelosNuli.Location = New System.Drawing.Point(478, 284)
        Me.chkTejuelosNuli.Name = "chkTejuelosNuli"
        Me.chkTejuelosNuli.Size = New System.Drawing.Size(95, 17)
        Me.chkTejuelosNuli.TabIndex = 41
        Me.chkTejuelosNuli.Text = "Nº registro"
        Me.chkTejuelosNuli.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnAceptar)
        Me.Panel1.Controls.Add(Me.btnSalir)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 317)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(690, 34)
        Me.Panel1.TabIndex = 42
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(349, 6)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(75, 23)
        Me.btnAceptar.TabIndex = 0
        Me.btnAceptar.Text = "Aceptar"
        Me.btnAceptar.UseVisualStyleBackColor = True
        '
        'btnSalir
        '
        Me.btnSalir.Location = New System.Drawing.Point(266, 6)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(75, 23)
        Me.btnSalir.TabIndex = 1
        Me.btnSalir.Text = "Salir"
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'FormaParametros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(690, 351)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkTejuelosNuli)
        Me.Controls.Add(Me.chkTejuelosTitu)
        Me.Controls.Add(Me.chkTejuelosAuto)
        Me.Controls.Add(Me.chkTejuelosCDU)
        Me.Controls.Add(Me.chkTejuelosCentro)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.txtRutaReportes)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txtRutaSocios)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.txtRutaPortadas)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.txtCopiaDeSeguridad)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.txtSMTPPort)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.txtServidorSMTP)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtClaveEmail)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.cmbMoneda)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtUnidadMulta)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtMulta)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtEdadMinimaSocio)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtEjemplaresSocio)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtNroDiasSocio)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.chkClaveRenovacion)
        Me.Controls.Add(Me.chkClavePrestamo)
        Me.Controls.Add(Me.txtClave)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtBibliotecario)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtColegio)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FormaParametros"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Parámetros"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtColegio As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtBibliotecario As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtClave As System.Windows.Forms.TextBox
    Friend WithEvents chkClavePrestamo As System.Windows.Forms.CheckBox
    Friend WithEvents chkClaveRenovacion As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtNroDiasSocio As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtEjemplaresSocio As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtEdadMinimaSocio As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtMulta As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtUnidadMulta As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbMoneda As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtClaveEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtServidorSMTP As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtSMTPPort As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtCopiaDeSeguridad As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtRutaPortadas As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtRutaSocios As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtRutaReportes As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents chkTejuelosCentro As System.Windows.Forms.CheckBox
    Friend WithEvents chkTejuelosCDU As System.Windows.Forms.CheckBox
    Friend WithEvents chkTejuelosAuto As System.Windows.Forms.CheckBox
    Friend WithEvents chkTejuelosTitu As System.Windows.Forms.CheckBox
    Friend WithEvents chkTejuelosNuli As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents btnSalir As System.Windows.Forms.Button
End Class
