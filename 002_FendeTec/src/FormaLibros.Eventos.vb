' Event handlers for a book record form: deleting, moving through the search results in bsLibros,
' loading or pasting a photo, filling the lookup combos, and saving or duplicating a record. Most
' lookups come in pairs: picking an item in a combo writes its code into a text box, and that text
' box's TextChanged looks the code up through a data access class and writes the name back into
' the combo's Text. The fields Nuli, tipo, formato, anterior, _modificando, modificando and
' catalogar are shared across these handlers. tipo must be set, through txtTipo, before the
' cmbForm and cmbGene lists are filled, because both use it.
Imports System.IO

Partial Public Class FormaLibros
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Deletes the record whose number is in txtNuli, only after a Yes answer.
    ''' </summary>
    Private Sub btnEliminar_Click(sender As Object, e As EventArgs) Handles btnEliminar.Click
        Try
            If MessageBox.Show("Está seguro de eliminar este registro", "Mensaje", MessageBoxButtons.YesNo) = DialogResult.Yes Then


                Dim dalbaja As New Servicios.dataAccessHandler.DALlIBROS
                ' When eliminar returns False, no message is shown and the form keeps its
                ' contents.
                If dalbaja.eliminar(Me.txtNuli.Text) Then
                    Call limpiar()
                    MessageBox.Show("Registro eliminado con exito", "Mensaje", MessageBoxButtons.OK)
                End If

            End If
        Catch ex As Exception
            ' The database refuses the delete only for a document on loan; any other failure is
            ' shown with its own message.
            If TypeOf ex Is System.Data.Entity.Infrastructure.DbUpdateException Then
                MessageBox.Show("No puede eliminar libro, ya que tiene prestamos pendientes", "Error", MessageBoxButtons.OK)
            Else
                MessageBox.Show("Error:" & ex.Message, "Error", MessageBoxButtons.OK)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The image is cleared first, so an emptied or changed path never leaves the earlier picture
    ''' on screen.
    ''' </summary>
    Private Sub txtFOTO_TextChanged(sender As Object, e As EventArgs) Handles txtFOTO.TextChanged
        Me.PictureBox1.Image = Nothing
        If txtFOTO.TextLength > 0 Then
            MostrarFoto(txtFOTO.Text, Me.PictureBox1)
        End If
    End Sub

    ''' <summary>
    ''' Shows the chosen file, then has guardaImagen store the image under Me.Nuli. The returned
    ''' text goes into txtFOTO, whose TextChanged reloads the picture from that stored path.
    ''' </summary>
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso System.IO.File.Exists(OpenFileDialog1.FileName) Then
            '.FileName is the file name you selected. 
            '.FileName es el nombre del archivo que seleccionaste.  
            Dim filename As String
            ' The full path is split because this MostrarFoto overload takes the file name and the
            ' folder separately.
            filename = Path.GetFileName(OpenFileDialog1.FileName)
            Dim directoryname As String
            directoryname = Path.GetDirectoryName(OpenFileDialog1.FileName)
            MostrarFoto(filename, directoryname, Me.PictureBox1)

            Me.txtFOTO.Text = guardaImagen(Me.Nuli, PictureBox1)


        End If


    End Sub

    ''' <summary>
    ''' A type code fills cmbPUBL from txtPUBL and cmbTipo from the type table, then stores tipo and
    ''' adapts the layout through adecuarPlantilla. Non-numeric text makes CInt throw, and nothing
    ''' here catches it.
    ''' </summary>
    Private Sub txtTipo_TextChanged(sender As Object, e As EventArgs) Handles txtTipo.TextChanged

        If Me.txtTipo.TextLength > 0 Then
            Dim daCalifi As New Servicios.dataAccessHandler.DALCALIFICACION
            If Me.txtPUBL.TextLength > 0 Then
                Me.cmbPUBL.Text = daCalifi.listar_Nomb(txtPUBL.Text)
            End If
            Dim daTipolibro As New Servicios.dataAccessHandler.DALTIPOMATERIAL
            Dim registroTipo As String = daTipolibro.listar(CInt(Me.txtTipo.Text)).NOMB
            ' tipo changes only when a name comes back, so the format and genre lists that read
            ' Me.tipo follow a known type.
            If registroTipo IsNot Nothing Then
                Me.cmbTipo.Text = registroTipo
                Me.tipo = CInt(txtTipo.Text)
                Me.adecuarPlantilla(tipo)
            End If
        End If
    End Sub

    Private Sub btnDuplicar_Click(sender As Object, e As EventArgs) Handles btnDuplicar.Click
        If MessageBox.Show("Está seguro de duplicar registro", "Mensaje", MessageBoxButtons.YesNo) = DialogResult.Yes Then


            ' Nuli 0 means no record is loaded, so the overload without a number is used.
            If Me.Nuli <> 0 Then
                duplicarRegistro(Me.Nuli)
            Else
                duplicarRegistro()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves to the last row of the results, then loads that record and switches the form to modify
    ''' mode. Any error, including a NULI read on a row that lacks it, is dropped silently with the
    ''' position already moved.
    ''' </summary>
    Private Sub btnLast_Click(sender As Object, e As EventArgs) Handles btnLast.Click
        Try


        If bsLibros IsNot Nothing Then
            If bsLibros.Count <> 0 Then
                bsLibros.MoveLast()
                ' bsLibros holds splistalibrosprestados_Result rows from the search, or LIBROS
                ' after Buscar: NULI is read from either.
                Dim currenData As Object = bsLibros.Current
                Me.Nuli = currenData.NULI
                If Len(Nuli) <> 0 Then
                    CargarDatos(Nuli)
                        modificar()
                End If

            End If
        End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same as btnLast_Click, but for the first row.
    ''' </summary>
    Private Sub btnFirst_Click(sender As Object, e As EventArgs) Handles btnFirst.Click
        Try


            If bsLibros IsNot Nothing Then
                If bsLibros.Count <> 0 Then
                    bsLibros.MoveFirst()
                    Dim currenData As Object = bsLibros.Current
                    Me.Nuli = currenData.NULI
                    If Len(Me.Nuli) <> 0 Then
                        CargarDatos(Nuli)
                        modificar()
                    End If

                End If
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Searches references by the text typed in txtRefe.
    ''' </summary>
    Private Sub Button2_Click_1(sender As Object, e As EventArgs) Handles Button2.Click
        CargarDatosreferencia(txtRefe.Text)

    End Sub

    ''' <summary>
    ''' An empty criterion lists every reference. The results are sorted by REFE, and btnAddRef is
    ''' enabled only when the grid has rows. On failure, the grid and button keep their earlier
    ''' state.
    ''' </summary>
    Private Sub CargarDatosreferencia(criterioBusqueda As String)


        Try
            Dim daRefe As New Servicios.dataAccessHandler.DALREFERENC

            If criterioBusqueda.Length > 0 Then
                ' ToList runs the query here, so the grid binds to a finished list.
                Me.dtgReferencias.DataSource = daRefe.listaREFERENC(criterioBusqueda).OrderBy(Function(x) x.REFE).ToList
            Else
                Me.dtgReferencias.DataSource = daRefe.listaREFERENC.OrderBy(Function(x) x.REFE).ToList
            End If


            If Me.dtgReferencias.Rows.Count > 0 Then
                Me.btnAddRef.Enabled = True
            Else
                Me.btnAddRef.Enabled = False
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Removes the link between the current book and the reference in the selected row of
    ''' dtvRefeIncorp, then reloads the incorporated list. With no selected row, currentRow is
    ''' Nothing and the Catch reports the error.
    ''' </summary>
    Private Sub btnRemoveRef_Click(sender As Object, e As EventArgs) Handles btnRemoveRef.Click
        Try
            ' txtNuli and the cell value are converted implicitly. Empty or non-numeric text
            ' throws, the Catch reports it, and nothing is removed.
            Dim prefeLibro As Double = Me.txtNuli.Text


            Dim currentRow As DataGridViewRow
            currentRow = dtvRefeIncorp.CurrentRow
            ' The reference number is read by position, so moving the grid's second column breaks
            ' this lookup.
            Dim prefeRef As Double = currentRow.Cells(1).Value
            Dim daRefeLibro As New Servicios.dataAccessHandler.DALVCL_REF
            daRefeLibro.eliminar(prefeLibro, prefeRef)

            Me.traerReferencias(prefeLibro)
        Catch ex As Exception
            MessageBox.Show("No se pudo quitar la referencia: " & ex.Message, "Error", MessageBoxButtons.OK)
        End Try

    End Sub

    Private Sub txtNuli_Click(sender As Object, e As EventArgs) Handles txtNuli.Click

    End Sub

    ''' <summary>
    ''' Copies the number and title into three label pairs. The title is read only at this moment,
    ''' so a later title edit shows only after txtNuli changes. Clearing txtNuli leaves the labels
    ''' as they were.
    ''' </summary>
    Private Sub txtNuli_TextChanged(sender As Object, e As EventArgs) Handles txtNuli.TextChanged
        If Me.txtNuli.TextLength > 0 Then
            Me.Label20.Text = txtNuli.Text
            Me.Label19.Text = txtTITU.Text
            Me.Label33.Text = txtNuli.Text
            Me.Label34.Text = txtTITU.Text
            Me.Label35.Text = txtNuli.Text
            Me.Label36.Text = txtTITU.Text
        End If
    End Sub

    ''' <summary>
    ''' The language list is reloaded on every click, so new languages appear without reopening the
    ''' form.
    ''' </summary>
    Private Sub txtIdio_Click(sender As Object, e As EventArgs) Handles txtIdio.Click
        llenaComboIdio()
    End Sub

    ''' <summary>
    ''' Turns the language code into its name for cmbIdio.
    ''' </summary>
    Private Sub txtIdio_TextChanged(sender As Object, e As EventArgs) Handles txtIdio.TextChanged

        Dim daIdioma As New Servicios.dataAccessHandler.DALIDIOMAS
        If Me.txtIdio.TextLength > 0 Then
            Me.cmbIdio.Text = daIdioma.listar_nombre(Me.txtIdio.Text)
        End If
    End Sub

    Private Sub cmbIdio_DropDown(sender As Object, e As EventArgs) Handles cmbIdio.DropDown
        llenaComboIdio()
    End Sub

    ''' <summary>
    ''' Setting txtIdio fires its TextChanged, which writes the looked-up name back into
    ''' cmbIdio.Text.
    ''' </summary>
    Private Sub cmbIdio_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbIdio.SelectionChangeCommitted

        If cmbIdio.SelectedIndex <> -1 Then
            txtIdio.Text = cmbIdio.SelectedValue
        End If
    End Sub

    ''' <summary>
    ''' The type list is refilled on both click and dropdown.
    ''' </summary>
    Private Sub cmbTipo_Click(sender As Object, e As EventArgs) Handles cmbTipo.Click
        llenaComboLibros()
    End Sub

    Private Sub cmbTipo_DropDown(sender As Object, e As EventArgs) Handles cmbTipo.DropDown
        llenaComboLibros()
    End Sub

    ''' <summary>
    ''' The format list depends on Me.tipo, so it stays by type until txtTipo has set one.
    ''' </summary>
    Private Sub cmbForm_Click(sender As Object, e As EventArgs) Handles cmbForm.Click

        llenaComboForm(Me.tipo)
    End Sub

    ''' <summary>
    ''' Stores the selected format both in the formato field, which is used later by cmbGene, and in
    ''' txtFORM.
    ''' </summary>
    Private Sub cmbForm_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbForm.SelectionChangeCommitted

        If cmbForm.SelectedIndex <> -1 Then
            formato = cmbForm.SelectedValue
            Me.txtFORM.Text = cmbForm.SelectedValue
        End If
    End Sub

    Private Sub cmbForm1_Click(sender As Object, e As EventArgs) Handles cmbForm1.Click
        llenaComboForm1()

    End Sub

    Private Sub cmbForm1_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbForm1.KeyDown

    End Sub

    ''' <summary>
    ''' This local formato hides the field. Me.formato is set afterwards, when txtFORM1_TextChanged
    ''' reacts to the new text.
    ''' </summary>
    Private Sub cmbForm1_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbForm1.SelectionChangeCommitted
        If cmbForm1.SelectedIndex <> -1 Then
            Dim formato As Integer = cmbForm1.SelectedValue
            Me.txtFORM1.Text = formato
        End If

    End Sub

    Private Sub cmbFotografia_Click(sender As Object, e As EventArgs) Handles cmbFotografia.Click
        llenaComboFotografia()
    End Sub

    Private Sub cmbFotografia_DropDown(sender As Object, e As EventArgs) Handles cmbFotografia.DropDown
        llenaComboFotografia()
    End Sub

    ''' <summary>
    ''' The quality code goes to txtFOTOGRAFIA, whose TextChanged writes the name back into the
    ''' combo.
    ''' </summary>
    Private Sub cmbFotografia_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbFotografia.SelectionChangeCommitted
        If cmbFotografia.SelectedIndex <> -1 Then
            Me.txtFOTOGRAFIA.Text = cmbFotografia.SelectedValue
        End If
    End Sub

    ''' <summary>
    ''' Quality code to name, in the same way as the language pair.
    ''' </summary>
    Private Sub txtFOTOGRAFIA_TextChanged(sender As Object, e As EventArgs) Handles txtFOTOGRAFIA.TextChanged
        Dim daCalidad As New Servicios.dataAccessHandler.DALCALIDADMATERIAL
        If Me.txtFOTOGRAFIA.TextLength > 0 Then
            Me.cmbFotografia.Text = daCalidad.listar_nombre(Me.txtFOTOGRAFIA.Text)
        End If
    End Sub

    Private Sub cmbForm_DropDown(sender As Object, e As EventArgs) Handles cmbForm.DropDown
        llenaComboForm(Me.tipo)
    End Sub

    ''' <summary>
    ''' For type 2 the genres are not filtered by format and 0 is passed. For other types,
    ''' Me.formato filters them, so a format must be chosen first.
    ''' </summary>
    Private Sub cmbGene_DropDown(sender As Object, e As EventArgs) Handles cmbGene.DropDown
        If tipo = 2 Then
            llenaComboGene(Me.tipo, 0)
        Else

            llenaComboGene(Me.tipo, Me.formato)
        End If


    End Sub

    ''' <summary>
    ''' Setting formato here converts the text implicitly, and non-numeric text throws. The name is
    ''' then looked up for cmbForm1.
    ''' </summary>
    Private Sub txtFORM1_TextChanged(sender As Object, e As EventArgs) Handles txtFORM1.TextChanged
        If txtFORM1.TextLength > 0 Then
            Me.formato = txtFORM1.Text
            Dim daFormato As New Servicios.dataAccessHandler.DALFORMATOS

            Me.cmbForm1.Text = daFormato.listar_NOMB(Me.txtFORM1.Text)
        End If


    End Sub

    ''' <summary>
    ''' Choosing another type clears the format selection, since the format list depends on the
    ''' type.
    ''' </summary>
    Private Sub cmbTipo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipo.SelectedIndexChanged
        If cmbTipo.SelectedIndex <> -1 Then
            cmbForm.SelectedIndex = -1
        End If

    End Sub

    Private Sub cmbForm1_DropDown(sender As Object, e As EventArgs) Handles cmbForm1.DropDown
        llenaComboForm1()
    End Sub

    ''' <summary>
    ''' Closes the form without saving.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    Private Sub btnAceptar1_Click(sender As Object, e As EventArgs) Handles btnAceptar1.Click
        Dim pregunta As DialogResult
        pregunta = MessageBox.Show("Está seguro de añadir registro a la biblioteca", "Mensaje", MessageBoxButtons.YesNo)
        If pregunta = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' Both buttons are switched before saving. If grabarRegistro fails, Exit Sub skips the
        ' reset of habilitarTextos and _modificando, so the form stays in its editing state, with
        ' Aceptar enabled again.
        Me.btnOtro.Enabled = True
        Me.btnAceptar1.Enabled = False
        ' The image is saved under the current number (or, with none yet, the number the insert
        ' gives) before grabarRegistro, so the stored record carries its own photo path.
        If Me.PictureBox1 IsNot Nothing Then
            Me.txtFOTO.Text = guardaImagen(If(Me.txtNuli.TextLength > 0, CDbl(Me.txtNuli.Text), (New Servicios.dataAccessHandler.DALlIBROS).proximo), PictureBox1)
        End If
        Try
            ' Only on success is the form cleared and anterior reset. Then the inputs are locked
            ' and _modificando is turned off.
            grabarRegistro()
            limpiarTextos()
            anterior = Nothing
        Catch ex As Exception
            MessageBox.Show("Error:" & ex.Message)
            Me.btnAceptar1.Enabled = True
            Exit Sub
        End Try

        habilitarTextos(False)
        _modificando = False
    End Sub

    ''' <summary>
    ''' Clears the form and resets anterior, so Aceptar can save a fresh record.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Call limpiar()
        anterior = Nothing
        btnAceptar1.Enabled = True
    End Sub

    ''' <summary>
    ''' Starts a new record from the current one. It loads Nuli's data and marks the form as
    ''' modifying and cataloguing, then empties Nuli and txtNuli. With txtNuli empty, the next
    ''' Aceptar saves the photo under proximo, and grabarRegistro stores a new record.
    ''' </summary>
    Private Sub btnOtro_Click(sender As Object, e As EventArgs) Handles btnOtro.Click
        Try

            Me.btnOtro.Enabled = False
            Dim a As Double
            Dim ayda As New Servicios.dataAccessHandler.DALlIBROS
            a = ayda.proximo - 1
            Me.modificando = True

            ' CargarDatos must run before Nuli is cleared, because it reads that number.
            CargarDatos(Me.Nuli)
            modificar()
            Me.catalogar = True
            Me.btnAceptar1.Enabled = True
            Me.Nuli = Nothing

            Me.txtNuli.Text = Nothing
            anterior = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub txtAnoP_TextChanged(sender As Object, e As EventArgs) Handles txtAnoP.TextChanged
        If txtAnoP.TextLength > 0 Then
            ' txtAnoP and NumericUpDown2 update each other. The loop stops because each raises its
            ' event only on a real change: "05" sets Value 5, which writes "5" back, and Value
            ' stays 5. Text that is not numeric, or lies outside Minimum..Maximum, is ignored here.
            Dim valorAno As Decimal
            If Decimal.TryParse(txtAnoP.Text, valorAno) AndAlso valorAno >= NumericUpDown2.Minimum AndAlso valorAno <= NumericUpDown2.Maximum Then
                NumericUpDown2.Value = valorAno
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writing the text back triggers txtAnoP_TextChanged, which stops once Value no longer
    ''' changes.
    ''' </summary>
    Private Sub NumericUpDown2_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown2.ValueChanged
        txtAnoP.Text = NumericUpDown2.Value
    End Sub

    Private Sub PictureBox1_ControlAdded(sender As Object, e As ControlEventArgs) Handles PictureBox1.ControlAdded

    End Sub

    ''' <summary>
    ''' Pastes a clipboard image and saves it under Me.Nuli. The returned path goes to txtFOTO.
    ''' Failures are ignored, and the box may keep the pasted image even if saving failed.
    ''' </summary>
    Private Sub PegarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PegarToolStripMenuItem.Click
        Try
            If Clipboard.ContainsImage Then
                PictureBox1.Image = Clipboard.GetImage
                Me.txtFOTO.Text = guardaImagen(Me.Nuli, Me.PictureBox1)
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Copies the selected rating into txtValo.
    ''' </summary>
    Private Sub Rater1_Click(sender As Object, e As EventArgs) Handles Rater1.Click
        txtValo.Text = Rater1.CurrentRating
    End Sub

    Private Sub CopiarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopiarToolStripMenuItem.Click
        ' An image must be loaded in PictureBox1. With none, nothing is copied.
        If PictureBox1.Image IsNot Nothing Then
            Clipboard.SetImage(PictureBox1.Image)
        End If

    End Sub

    ''' <summary>
    ''' lblF2 is shown while TextBox11 has focus or the mouse is over it. It is hidden on focus loss
    ''' and on hovering TextBox10 or TextBox12.
    ''' </summary>
    Private Sub TextBox11_GotFocus(sender As Object, e As EventArgs) Handles TextBox11.GotFocus
        Me.lblF2.Visible = True


    End Sub

    Private Sub TextBox11_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox11.KeyDown
        ' F2 opens the selection dialog. Only OK copies its NUCO into TextBox11, and a cancel
        ' leaves the text unchanged.
        If e.KeyCode = Keys.F2 Then
            Dim aver As New FormaSeleccionarCDU
            If aver.ShowDialog = Windows.Forms.DialogResult.OK Then
                TextBox11.Text = aver.NUCO
            End If

        End If

    End Sub

    Private Sub TextBox11_LostFocus(sender As Object, e As EventArgs) Handles TextBox11.LostFocus
        Me.lblF2.Visible = False

    End Sub

    Private Sub TextBox11_MouseHover(sender As Object, e As EventArgs) Handles TextBox11.MouseHover
        Me.lblF2.Visible = True
    End Sub

    Private Sub TextBox12_MouseHover(sender As Object, e As EventArgs) Handles TextBox12.MouseHover
        Me.lblF2.Visible = False

    End Sub

    Private Sub TextBox10_MouseHover(sender As Object, e As EventArgs) Handles TextBox10.MouseHover
        Me.lblF2.Visible = False
    End Sub

    Private Sub TextBox11_TextChanged(sender As Object, e As EventArgs) Handles TextBox11.TextChanged

    End Sub
End Class
