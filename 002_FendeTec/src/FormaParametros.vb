''' <summary>
''' Edits the library's parameters: the fields that DALPARAMETROS.modificar copies onto the stored
''' row. The S/N settings are shown as check boxes.
''' </summary>
Public Class FormaParametros

    ''' <summary>
    ''' Load fills this object from the stored row and btnAceptar writes the edited boxes back into
    ''' the same instance before passing it to modificar, so Load must run before Aceptar is
    ''' pressed.
    ''' </summary>
    Private parametro As datos.parametros

    Private Sub FormaParametros_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dal As New Servicios.dataAccessHandler.DALPARAMETROS
        Dim dalMonedas As New Servicios.dataAccessHandler.DALMonedas
        parametro = dal.listarP()

        ' The currency list is bound before SelectedValue is set further down, so that the stored
        ' code can be matched against the codmoneda values of the list.
        cmbMoneda.DataSource = dalMonedas.listar()
        cmbMoneda.DisplayMember = "descripcionmoneda"
        cmbMoneda.ValueMember = "codmoneda"

        txtColegio.Text = parametro.colegio
        txtBibliotecario.Text = parametro.bibliotecario
        txtClave.Text = parametro.clave
        ' Any stored value other than "S" leaves the box unchecked, including Nothing or a
        ' lowercase "s".
        chkClavePrestamo.Checked = parametro.claveprestamo = "S"
        chkClaveRenovacion.Checked = parametro.claverenovacion = "S"
        txtNroDiasSocio.Text = parametro.nrodiassocio.ToString
        txtEjemplaresSocio.Text = parametro.ejemplaressocio.ToString
        txtEdadMinimaSocio.Text = parametro.edadminimasocio.ToString
        txtMulta.Text = parametro.multa.ToString
        txtUnidadMulta.Text = parametro.unidadmulta
        ' A currency that is not in the list leaves nothing selected.
        cmbMoneda.SelectedValue = If(parametro.codmonedamulta, "")
        txtEmail.Text = parametro.email
        txtClaveEmail.Text = parametro.claveEmail
        txtServidorSMTP.Text = parametro.servidorsmtp
        txtSMTPPort.Text = parametro.smtpPort.ToString
        txtCopiaDeSeguridad.Text = parametro.copiadeseguridad
        txtRutaPortadas.Text = parametro.rutaPortadas
        txtRutaSocios.Text = parametro.rutaSocios
        txtRutaReportes.Text = parametro.rutaReportes
        chkTejuelosCentro.Checked = parametro.tejueloscentro = "S"
        chkTejuelosCDU.Checked = parametro.tejueloscdu = "S"
        chkTejuelosAuto.Checked = parametro.tejuelosauto = "S"
        chkTejuelosTitu.Checked = parametro.tejuelostitu = "S"
        chkTejuelosNuli.Checked = parametro.tejuelosnuli = "S"
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        Try
            parametro.colegio = txtColegio.Text
            parametro.bibliotecario = txtBibliotecario.Text
            parametro.clave = txtClave.Text
            ' Each check box is saved as exactly "S" or "N", so a flag that held some other value
            ' when loaded is stored as "N" after saving.
            parametro.claveprestamo = If(chkClavePrestamo.Checked, "S", "N")
            parametro.claverenovacion = If(chkClaveRenovacion.Checked, "S", "N")
            ' numero turns an empty box into Nothing. Text that is not a number, or is outside
            ' Short's range (for example "40000"), throws here, so modificar is never reached and
            ' the Catch below reports the error.
            parametro.nrodiassocio = numero(txtNroDiasSocio)
            parametro.ejemplaressocio = numero(txtEjemplaresSocio)
            parametro.edadminimasocio = numero(txtEdadMinimaSocio)
            parametro.multa = numero(txtMulta)
            parametro.unidadmulta = txtUnidadMulta.Text
            ' With no currency selected, SelectedValue is Nothing and that is what gets stored.
            parametro.codmonedamulta = cmbMoneda.SelectedValue
            parametro.email = txtEmail.Text
            parametro.claveEmail = txtClaveEmail.Text
            parametro.servidorsmtp = txtServidorSMTP.Text
            parametro.smtpPort = numero(txtSMTPPort)
            parametro.copiadeseguridad = txtCopiaDeSeguridad.Text
            parametro.rutaPortadas = txtRutaPortadas.Text
            parametro.rutaSocios = txtRutaSocios.Text
            parametro.rutaReportes = txtRutaReportes.Text
            parametro.tejueloscentro = If(chkTejuelosCentro.Checked, "S", "N")
            parametro.tejueloscdu = If(chkTejuelosCDU.Checked, "S", "N")
            parametro.tejuelosauto = If(chkTejuelosAuto.Checked, "S", "N")
            parametro.tejuelostitu = If(chkTejuelosTitu.Checked, "S", "N")
            parametro.tejuelosnuli = If(chkTejuelosNuli.Checked, "S", "N")

            Dim dal As New Servicios.dataAccessHandler.DALPARAMETROS
            ' modificar returns False instead of throwing when the row cannot be saved.
            If dal.modificar(parametro) Then
                MessageBox.Show("Registro modificado con exito", "Mensaje", MessageBoxButtons.OK)
                ' The form closes only after a successful save, so a failed save leaves the user's
                ' edits on screen.
                Me.Close()
            Else
                MessageBox.Show("No se pudieron guardar los parametros", "Error", MessageBoxButtons.OK)
            End If
        Catch ex As Exception
            ' Conversion errors from numero also end up here, and the stored row is left
            ' unchanged.
            MessageBox.Show("Error:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' An empty box stores Nothing, which the program reads as an unset value.
    ''' </summary>
    Private Function numero(ByVal caja As TextBox) As Short?
        ' Only a completely empty box counts as unset; any other text, spaces included, goes to
        ' CShort.
        If caja.TextLength = 0 Then
            Return Nothing
        End If
        ' CShort parses the text, so "12" gives 12, while "70000" throws an OverflowException that
        ' reaches btnAceptar's Catch.
        Return CShort(caja.Text)
    End Function

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub
End Class
