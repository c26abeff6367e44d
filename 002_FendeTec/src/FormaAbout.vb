' Shows the About dialog: the caption and labels come from the assembly's application info, and
' the description is built from the current license type plus the registered user and company read
' through DALPARAMETROS.listarP. A button opens FormaRegistrarProducto prefilled with those same
' stored values. The button locks the fields when a company is already stored, and closes this
' form when registration returns OK. The load handler and the button each read the parameters
' afresh rather than sharing them.
Imports Servicios.dataAccessHandler
Imports datos

Public NotInheritable Class FormaAbout

    Private Sub FormaAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '  Establecer el título de este formulario.
        Dim applicationTitle As String
        ' An empty Title falls back to the assembly name without extension, so the caption is
        ' never just "Acerca de ".
        If My.Application.Info.Title <> "" Then
            applicationTitle = My.Application.Info.Title
        Else
            applicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("Acerca de {0}", applicationTitle)
        '  Inicializar todo el texto mostrado en el cuadro Acerca de.
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = String.Format("Versión {0}", My.Application.Info.Version.ToString)
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
        ' The Object result is joined with & and becomes text; each parameter line below is
        ' appended after this first line break.
        Me.TextBoxDescription.Text = textoTipoLicencia() & vbCrLf

        Dim var_Empresa As String
        Dim vp As parametros
        Dim objPar As New DALPARAMETROS()
        vp = objPar.listarP()
        Dim var_Usuario As String
        var_Usuario = vp.usuarioregistro
        var_Empresa = vp.empresa
        ' Each line is added only when the stored value is not Nothing; an empty string still adds
        ' the label with nothing after it.
        If Not (var_Usuario Is Nothing) Then
            TextBoxDescription.Text = TextBoxDescription.Text + " a nombre de " + vp.usuarioregistro + vbCrLf
        End If
        If Not (var_Empresa Is Nothing) Then
            TextBoxDescription.Text = TextBoxDescription.Text + " Empresa " + vp.empresa + vbCrLf
        End If
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub


    Private Function textoTipoLicencia() As Object

        Dim pTextoLicencia As String = String.Empty
        ' Every If tests the same value independently. When no listed type matches, the text stays
        ' empty and only the line break is shown.
        If rutinasComunes.tipoDeLicencia = rutinasComunes.tipoLicencia.evaluacion Then pTextoLicencia = "Licencia de Evaluacion"
        If rutinasComunes.tipoDeLicencia = rutinasComunes.tipoLicencia.personal Then pTextoLicencia = "Licencia GBWinPersonal"
        If rutinasComunes.tipoDeLicencia = rutinasComunes.tipoLicencia.preciomás2usuarios Then pTextoLicencia = "Licencia red con 2 usuarios"
        If rutinasComunes.tipoDeLicencia = rutinasComunes.tipoLicencia.preciomás5usuarios Then pTextoLicencia = "Licencia red con 5 usuarios"
        If rutinasComunes.tipoDeLicencia = rutinasComunes.tipoLicencia.preciomás10usuarios Then pTextoLicencia = "Licencia red con 10 usuarios"
        If rutinasComunes.tipoDeLicencia = rutinasComunes.tipoLicencia.cincomil Then pTextoLicencia = "Licencia GBWin5000"
        If rutinasComunes.tipoDeLicencia = rutinasComunes.tipoLicencia.dosmil Then pTextoLicencia = "Licencia GBWin2000"
        If rutinasComunes.tipoDeLicencia = rutinasComunes.tipoLicencia.ilimitada Then pTextoLicencia = "Licencia FendeTec"
        Return pTextoLicencia
    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim forma As New FormaRegistrarProducto
        Dim vp As parametros
        Dim objPar As New DALPARAMETROS()
        vp = objPar.listarP()
        Dim var_Usuario As String
        var_Usuario = vp.usuarioregistro
        forma.txtEmpresa.Text = vp.empresa
        forma.txtUsuario.Text = vp.usuarioregistro

        ' Len gives 0 for Nothing as well as for an empty string, so the fields stay editable
        ' until a company has been stored.
        If Len(vp.empresa) > 0 Then
            forma.txtEmpresa.Enabled = False
            forma.txtUsuario.Enabled = False
        End If


        ' Only an OK result closes the About box; cancelling the registration leaves it open.
        If forma.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Me.Close()
        End If
    End Sub
End Class
