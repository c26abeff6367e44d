' Implements a product-activation dialog. The user enters a user name, company, serial, license
' number and a key split across seven text boxes. ACTIVAR feeds the salt and joined key into the
' LicKey object, mirrors its option flags into seven check boxes, and accepts the key only when
' both the product ID and the serial match the typed values. Once the key is accepted,
' generarRegistro writes a two-line license file beside the executable, records the product
' through the data layer, and closes the form with OK.
Imports System.IO
Imports Servicios.dataAccessHandler
Imports Servicios

Public Class FormaRegistrarProducto
    ''' <summary>
    ''' Holds the result of the latest ACTIVAR call, shared by the button and by the seventh key
    ''' box, so it keeps its old value between checks.
    ''' </summary>
    Private licenciaValida As Boolean = False
    ''' <summary>
    ''' A single instance is reused; each ACTIVAR overwrites Salt and KeyCode before reading the
    ''' derived values.
    ''' </summary>
    Private lk As New LicKey


    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub

    Private Sub btnActivar_Click(sender As Object, e As EventArgs) Handles btnActivar.Click
        ' Validates again rather than trusting the earlier result, and only then registers and
        ' offers to delete test data.
        licenciaValida = ACTIVAR()
        If licenciaValida Then
            generarRegistro()
            If MessageBox.Show("Desea eliminar datos de prueba", "Mensaje", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                rutinasComunes.limpiarObjetosBD()
            End If
            Return
        Else
            btnActivar.Enabled = False
            PictureBox2.Visible = True
        End If
    End Sub
    Private Function ACTIVAR() As Boolean
        PictureBox2.Visible = False
        PictureBox3.Visible = False

        ' The salt is user then company with no separator, so "Ana"+"Sur" and "An"+"aSur" both
        ' give "AnaSur".
        lk.Salt = txtUsuario.Text + txtEmpresa.Text
        lk.KeyCode = CODIGO()

        Dim serial As String = txtSerial.Text

        opcionesDeLicencia()

        ' The double negation reduces to: product ID equals the license box AND serial equals the
        ' serial box.
        If Not ((Not (lk.ProductID.ToString = txtLicencia.Text) Or Not (lk.SerialNo.ToString = serial))) Then
            PictureBox3.Visible = True
            Return True
        End If
        MessageBox.Show("Licencia no valida", "Error", MessageBoxButtons.OK)
        PictureBox2.Visible = True
        Return False
    End Function

    Private Sub opcionesDeLicencia()
        If lk.OptionEnabled(1) Then
            CheckBox1.Checked = True
        Else : CheckBox1.Checked = False
        End If

        If lk.OptionEnabled(2) Then
            CheckBox2.Checked = True
        Else : CheckBox2.Checked = False
        End If

        If lk.OptionEnabled(3) Then
            CheckBox3.Checked = True
        Else : CheckBox3.Checked = False
        End If

        If lk.OptionEnabled(4) Then
            CheckBox4.Checked = True
        Else : CheckBox4.Checked = False
        End If

        If lk.OptionEnabled(5) Then
            CheckBox5.Checked = True
        Else : CheckBox5.Checked = False
        End If

        If lk.OptionEnabled(6) Then
            CheckBox6.Checked = True
        Else : CheckBox6.Checked = False
        End If

        If lk.OptionEnabled(7) Then
            CheckBox7.Checked = True
        Else : CheckBox7.Checked = False
        End If
    End Sub

    Private Function CODIGO() As String
        ' For example, "ab12" in every box joins and uppercases to "AB12AB12…", so the key is
        ' case-insensitive.
        CODIGO = UCase(txtKey1.Text & txtKey2.Text & txtKey3.Text & txtKey4.Text & txtKey5.Text & txtKey6.Text & txtKey7.Text)
    End Function

    Private Sub generarRegistro()
        Try


            Dim serialHD, serialLicencia As String

            ' Line one of the file is the hash of the CPU lookup, which binds the file to this
            ' machine; line two is the hash of the key.
            serialHD = rutinasComunes.getMD5Hash(rutinasComunes.buscarCPU())
            serialLicencia = rutinasComunes.getMD5Hash(CODIGO())

            Dim directorio As String = IO.Path.GetDirectoryName(Application.ExecutablePath)
            Dim FILENAME As String = directorio + "\licencia.lic"


            If File.Exists(FILENAME) = True Then
                File.Delete(FILENAME)
            End If


            If File.Exists(FILENAME) = False Then
                Dim createText As String

                createText = serialHD + Environment.NewLine
                ' WriteAllText creates the file with the first line, and AppendAllText then adds
                ' the second.
                File.WriteAllText(FILENAME, createText)

                createText = serialLicencia + Environment.NewLine
                File.AppendAllText(FILENAME, createText)
            End If

            Dim data As New Servicios.dataAccessHandler.DALPARAMETROS
            data.registrarProducto(txtEmpresa.Text, CODIGO, txtUsuario.Text, txtEmpresa.Text)

            MessageBox.Show("Registro de producto realizado con éxito", "Mensaje", MessageBoxButtons.OK)

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
            Return

        Catch ex As Exception
            ' Any failure in writing the file or registering shows the message, and the form stays
            ' open.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try


    End Sub

    Private Sub txtKey7_TextChanged(sender As Object, e As EventArgs) Handles txtKey7.TextChanged


        ' Fields one to six hold four characters and the seventh two, so validation runs once the
        ' key is complete.
        If txtKey7.TextLength = 2 Then
            licenciaValida = ACTIVAR()
            If licenciaValida Then
                btnActivar.Enabled = True
            Else
                btnActivar.Enabled = False
            End If
        End If
        ' This runs on every change to the box, so the invalid marker also shows while the seventh
        ' part is partly typed.
        If licenciaValida = False Then
            PictureBox2.Visible = True
        End If

    End Sub

    Private Sub txtKey_TextChanged(sender As Object, e As EventArgs)
        Dim text As TextBox = CType(sender, TextBox)
        If text.TextLength = 4 Then
            ' Moves focus to the next box automatically once a four-character part is full.
            SendKeys.Send("{TAB}")
        End If

    End Sub

    Private Sub FormaRegistrarProducto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The seventh box is not hooked, so it does not auto-tab; its own handler triggers
        ' validation instead.
        AddHandler txtKey1.TextChanged, AddressOf txtKey_TextChanged
        AddHandler txtKey2.TextChanged, AddressOf txtKey_TextChanged
        AddHandler txtKey3.TextChanged, AddressOf txtKey_TextChanged
        AddHandler txtKey4.TextChanged, AddressOf txtKey_TextChanged
        AddHandler txtKey5.TextChanged, AddressOf txtKey_TextChanged
        AddHandler txtKey6.TextChanged, AddressOf txtKey_TextChanged

    End Sub

    Private Sub txtKey1_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKey1.KeyDown
        Try
            If (e.Modifiers = Keys.Control) AndAlso (e.KeyCode = Keys.V) Then
                ' A pasted key such as "AAAA-BBBB-CCCC-DDDD-EEEE-FFFF-GG" splits into seven parts.
                ' If there are fewer parts, the index error is swallowed, and the boxes filled so
                ' far keep their text.
                Dim partes() As String = Clipboard.GetText.Split("-"c)
                txtKey1.Text = Trim(partes(0))
                txtKey2.Text = Trim(partes(1))
                txtKey3.Text = Trim(partes(2))
                txtKey4.Text = Trim(partes(3))
                txtKey5.Text = Trim(partes(4))
                txtKey6.Text = Trim(partes(5))
                txtKey7.Text = Trim(partes(6))

            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
