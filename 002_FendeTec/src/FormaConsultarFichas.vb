' Shows the catalogue card of one document, chosen by the Nuli property, and lets the user browse,
' lend, reserve, check or print it. Data flows from the DAL classes through cargarDatos, which
' fills the labels, the photo, the rich-text description built by formatearDetalle and the
' references grid, and sets the shared condicion field. btnPrestar reads condicion to decide
' between a loan and a reservation, and reloads the whole form on success. The caller must set
' Nuli before the form loads, and must fill bsLibros for the previous and next buttons to move.
Imports datos
Imports Servicios.dataAccessHandler
Imports System.Drawing.Drawing2D.LinearGradientBrush
Public Class FormaConsultarFichas

    ''' <summary>
    ''' Identifier of the document on display. Load, navigation, painting, lending, checking and
    ''' printing all read it, and the previous and next buttons overwrite it.
    ''' </summary>
    Public Property Nuli As Double
    ''' <summary>
    ''' List browsed by the previous and next buttons, whose items are cast to
    ''' splistalibrosprestados_Result. The constructor gives it an empty source so those buttons
    ''' return at once unless a caller replaces it after construction.
    ''' </summary>
    Public Property bsLibros As BindingSource

    ''' <summary>
    ''' cargarDatos sets condicion to libre or parareservar from the document's condition text, and
    ''' btnPrestar branches on it.
    ''' </summary>
    Public Enum condiciondocumento
        libre = 0
        parareservar = 1
        desiderata = 2
    End Enum
    Public Property dataSource As IEnumerable(Of splistalibrosprestados_Result)
    Dim bsOrigen As BindingSource
    ''' <summary>
    ''' Set by cargarDatos on every load. Non-empty condition text means reservation mode, empty
    ''' text means loan mode.
    ''' </summary>
    Dim condicion As condiciondocumento
    Private Sub BtnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalir.Click
        Me.Close()

    End Sub
    ''' <summary>
    ''' The property is still unset during construction, so an empty BindingSource is always created
    ''' here.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        If bsLibros Is Nothing Then
            bsLibros = New BindingSource
        End If
    End Sub

    ''' <summary>
    ''' Moves one item back in bsLibros and reloads the card for that item. At the first item
    ''' MovePrevious leaves the position unchanged, so the same card is reloaded. Any exception,
    ''' such as a failed cast of Current, is ignored and leaves the form as it was.
    ''' </summary>
    Private Sub btnPrevio_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrevio.Click
        Try
            If bsLibros Is Nothing Then Return
            If bsLibros.Count = 0 Then Return
            bsLibros.MovePrevious()

            Dim item As splistalibrosprestados_Result = CType(bsLibros.Current, splistalibrosprestados_Result)
            Nuli = item.NULI
            If Len(Nuli) = 0 Then Exit Sub

            cargarDatos(Nuli)

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Shows the number, loads the card for Nuli and attaches the gradient painter to Panel3.
    ''' reloadForm calls this again after rebuilding the controls, so the handler lands on the newly
    ''' created panel.
    ''' </summary>
    Private Sub FormaConsultarFichas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If Me.bsLibros Is Nothing Then
                Me.bsLibros = New BindingSource
            End If
            lblNuli.Text = Nuli
            cargarDatos(Nuli)
            AddHandler Panel3.Paint, AddressOf colocarFondoCDU
        Catch ex As Exception
            MessageBox.Show("FormaConsultarFichas_Load: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Paints Panel3 with a diagonal gradient from white at the top-left corner to the colour
    ''' rutinasComunes.colorCDU gives for the current Nuli at the bottom-right. The rectangle covers
    ''' the whole control, and the brush is disposed after a single fill.
    ''' </summary>
    Private Sub colocarFondoCDU(ByVal sender As Object, ByVal e As PaintEventArgs)
        'Obtenemos el color asignado a un libro en base a su CDU
        Dim colorLibro As Global.System.Drawing.Color = rutinasComunes.colorCDU(Nuli)
        'Creamos el rectangulo que vamos a dibujar
        Dim controlant As Control = DirectCast(sender, Control)
        Dim rab As Rectangle = New Global.System.Drawing.Rectangle(0, 0, controlant.Width, controlant.Height)
        'Creamos el objeto brush para dibujar el gradiante
        Dim brushGradiant As Brush = New Global.System.Drawing.Drawing2D.LinearGradientBrush(rab, Color.White, colorLibro, Global.System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal)
        e.Graphics.FillRectangle(brushGradiant, rab)
        brushGradiant.Dispose()
    End Sub


    ''' <summary>
    ''' Loads the document, then its contents text, labels and photo, then the formatted
    ''' description, the references and the condition. The condition decides the button state, and
    ''' the grid columns are adjusted last because they only exist once traerReferencias has bound
    ''' the grid. Any failure is reported in a message box with the CargarDatos prefix.
    ''' </summary>
    Private Sub cargarDatos(ByVal nuliLibro As Double)
        Try
            Dim datoLibro As VLibros
            Dim dalVlibros As New DALVlIBROS
            Dim dalContenido As New DALCONTENIDO
            'Cargamos datos del seleccionado
            datoLibro = dalVlibros.listar(nuliLibro)
            txtContenido.Text = dalContenido.listar(nuliLibro)

            lblNUCO.Text = datoLibro.NUCO
            lblSIGL.Text = datoLibro.SIGL
            lblLeti.Text = datoLibro.LETI
            ' The old photo is cleared first, so a document without FOTO bytes never shows the
            ' previous document's image.
            PictureBox1.Image = Nothing
            If datoLibro.FOTO IsNot Nothing AndAlso datoLibro.FOTO.Length > 0 Then
                PictureBox1.Visible = True
                rutinasComunes.MostrarFoto(datoLibro.FOTO, PictureBox1)
            Else
                PictureBox1.Visible = False
            End If
            formatearDetalle(datoLibro)
            traerReferencias(nuliLibro)
            lblCondicio.Text = rutinasComunes.condicionLibroSinSocio(nuliLibro)
            lblNuli.Text = nuliLibro
            ' A non-empty condition text switches the lend button to reservation mode: image 7, a
            ' "Reservar" tooltip, and the check button enabled. An empty text gives image 6,
            ' "Prestar", and the check button disabled.
            If Len(lblCondicio.Text) > 0 Then
                btnPrestar.ImageIndex = 7
                condicion = condiciondocumento.parareservar
                ToolTip1.SetToolTip(btnPrestar, "Reservar")
                btnComprobar.Enabled = True
            Else
                btnPrestar.ImageIndex = 6
                condicion = condiciondocumento.libre
                ToolTip1.SetToolTip(btnPrestar, "Prestar")
                btnComprobar.Enabled = False
            End If
            ' The nuli and NURE columns are hidden and REFE fills the grid width, so only the
            ' reference text is visible.
            DataGridView1.Columns("nuli").Visible = False
            DataGridView1.Columns("NURE").Visible = False
            DataGridView1.Columns("REFE").Width = DataGridView1.Width
            ' The forced repaint makes Panel3 repaint its gradient with the colour for the new
            ' Nuli.
            Me.Refresh()
        Catch ex As Exception
            MessageBox.Show("CargarDatos: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up display names for the language, publisher, genre, quality and format codes, then
    ''' rebuilds RichTextBox1 with one layout per TIPO: 0, 2, 3, 4 and 5. Any other TIPO leaves the
    ''' box cleared and returns an empty string. The return value is the plain detail paragraph,
    ''' without the title or author lines.
    ''' </summary>
    Private Function formatearDetalle(ByVal libro As VLibros) As String
        Dim detalleLibro As String = ""
        Dim directores As String = String.Empty
        Dim repartoArtistas As String = String.Empty
        Dim guionista As String = String.Empty
        Dim idioma As String = String.Empty
        Dim editorial As String = String.Empty
        Dim calidad As String = String.Empty
        Dim formato As String = String.Empty
        Dim soporte As String = String.Empty
        Dim formato1 As String = String.Empty
        Dim tipoFormato As String = String.Empty
        Dim formatoTipos As String = String.Empty
        Dim valoracion As String = String.Empty
        '//////// Definimos las fuentes a utilizar
        Dim fuenteItalica As Font = New Font("Arial", 11, FontStyle.Italic, GraphicsUnit.Point)
        Dim fuenteletraNormal As Font = New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim fuenteTextoDestacado As Font = New Font("Arial", 11, FontStyle.Bold)
        Dim fuenteAutor As Font = New Font("Arial", 10, FontStyle.Bold)


        '//////////// Definimos el idioma del libro
        If libro.IDIO IsNot Nothing Then
            Dim dalIdioma As New DALIDIOMAS
            idioma = dalIdioma.listar_nombre(libro.IDIO)
        End If

        '///////////Definimos la editorial o productora
        If libro.PUBL IsNot Nothing Then
            Dim dalEditorial As New DALCALIFICACION
            editorial = dalEditorial.listar_Nomb(libro.PUBL)
        End If
        '////////////Definimos el genero del libro, comun a todos 
        If libro.GENE IsNot Nothing Then
            Dim dalGenero As New DALGENECINE
            formatoTipos = dalGenero.listar_NOMB(libro.GENE)
        End If
        '////////////Definimos las calidades del material grafico
        If libro.IDCAL IsNot Nothing Then
            Dim dalCalidad As New DALCALIDADMATERIAL
            calidad = dalCalidad.listar_nombre(libro.IDCAL)
        End If
        '////////////Definimos el formato y los tipos del formato del formato del libro
        Try
            Dim estado As Integer = Nothing
            ' For TIPO 0, formato takes the name of FORM. The next block overwrites formato with
            ' the name of FORM1 when TIPO is 2 or 3. For other types formato stays empty.
            If libro.FORM <> 0 Then
                Dim dalFormato As New DALFORM
                estado = 0
                If libro.TIPO = estado Then
                    'Dos tipos de formatos los libros y las revistas
                    formato = dalFormato.listar_NOMB(libro.FORM)
                End If
            End If
        Catch ex As Exception

        End Try
        '////////// Definimos las opciones del soporte del libro
        'cod  Nombre
        ' 0 LP
        ' 1 DVD
        ' 2 CD
        ' 3 Casete
        Try
            Dim estado As Integer = Nothing
            If libro.FORM1 <> 0 Then
                Dim dalFormatos As New DALFORMATOS
                estado = 2
                If libro.TIPO = estado Or libro.TIPO = 3 Then
                    formato = dalFormatos.listar_NOMB(libro.FORM1)  'soporte
                End If
            End If
        Catch ex As Exception

        End Try

        Try

            '/////////////Carga comun a todos 
            If Len(libro.VALO) > 0 Then
                valoracion = buscarValoracion(libro.VALO)
                RaterValoracion.CurrentRating = libro.VALO
                RaterValoracion.Visible = True

            Else
                RaterValoracion.Visible = False
            End If
        Catch ex As Exception

        End Try

        '////////////Coloco la imagen que representa el tipo de documento 
        colocarImagenTipo(picTipo, libro.TIPO, libro.FORM)


        '  0    LIBRO
        '  1    CD-ROM
        '  2    CINE
        '  3    MUSICA
        '  4    AUDIO
        '  5    VIDEO
        '  6    VIDEO+DVD
        '  7    CD-DVD
        '  8    AUDIO+LIBRO
        '  9    SUDILIBRO
        '  10   ESTUCHE
        '  11   MATERIALES
        '  12   PERIODICOS
        '  13   REVISTAS VARIAS 
        '  14   CARTELES
        '  15   CARTELES PERIODICOS
        '  16   MAPAS
        '  17   JUEGO DE SOCIEDAD
        '  18   DVD
        '  19   DIAPOSITIVAS
        '  20   PRENSA
        '  21   VHS 
        '  23   DVD PERIODICOS 
        '///////////////Elijo la presentacion para libros y revistas
        RichTextBox1.Clear()
        ' Book layout: the bold title, then TORI in italics followed by a blank line, the author
        ' in bold, and the detail paragraph. Empty fields disappear from the paragraph. For
        ' example, CIUD "Madrid", an empty EDIT and ANOP "1999" give "Madrid. 1999. ".
        If (libro.TIPO = 0) Then

            detalleLibro = concatenar("", "", libro.CIUD, ". ", Nothing)
            detalleLibro = concatenar(detalleLibro, "", libro.EDIT, ". ", Nothing)
            detalleLibro = concatenar(detalleLibro, "", libro.ANOP, ". ", Nothing)
            detalleLibro = concatenar(detalleLibro, "", libro.EDIC, ". ", Nothing)
            detalleLibro = concatenar(detalleLibro, "", libro.VOLU, ". ", Nothing)
            detalleLibro = concatenar(detalleLibro, "", libro.PAGI, ". ", Nothing)
            detalleLibro = concatenar(detalleLibro, "", libro.TAMA, ". ", Nothing)
            detalleLibro = concatenar(detalleLibro, "ISBN: ", libro.ISBN, ". ", Nothing)

            If libro.SOLI IsNot Nothing Then
                detalleLibro = concatenar(detalleLibro, "Disponible desde el: ", libro.SOLI, ". ", Nothing)
            End If
            detalleLibro = concatenar(detalleLibro, "Genero: ", formatoTipos, ". ", Nothing)
            detalleLibro = concatenar(detalleLibro, "Adecuado para: ", editorial, ". ", Nothing)
            ' The language entry has no suffix but always ends with a line break, even when the
            ' language is empty. The rating entry that follows therefore always starts a new line.
            detalleLibro = concatenar(detalleLibro, "Idioma: ", idioma, Nothing, vbNewLine)
            detalleLibro = concatenar(detalleLibro, "Valoracion: ", libro.VALO, "", vbNewLine)
            detalleLibro = concatenar(detalleLibro, Nothing, libro.COLE, Nothing, Nothing)

            RichTextBox1.Font = fuenteTextoDestacado
            RichTextBox1.Text = libro.TITU & vbNewLine
            concatenarRichText(RichTextBox1, libro.TORI, fuenteItalica, vbNewLine & vbNewLine)
            concatenarRichText(RichTextBox1, libro.AUTO, fuenteAutor, vbNewLine)
            concatenarRichText(RichTextBox1, detalleLibro, fuenteletraNormal, Nothing)


        End If
        '/////////////Elijo el formato para video
        If (libro.TIPO = 2) Then
            'Detalla toda la cabecera de los datos de video primero el truco tratamiento


            Dim difusion As String = ""
            difusion = concatenar("", "Director: ", libro.AUTO, Nothing, Nothing)
            difusion = concatenar(difusion, ". Reparto: ", libro.AUT1, Nothing, Nothing)
            detalleLibro = concatenar("", "Guion: ", libro.TRAD, ". ", Nothing)
            detalleLibro = concatenar(detalleLibro, "", libro.CIUD, ". ", Nothing)
            ' The ". " prefix is added before the year only when ANOP has text.
            detalleLibro = concatenar(detalleLibro, ". ", libro.ANOP, ". ", Nothing)
            detalleLibro = concatenar(detalleLibro, "Género: ", formatoTipos, ". ", Nothing)
            detalleLibro = concatenar(detalleLibro, "", calidad, ". ", Nothing)
            detalleLibro = concatenar(detalleLibro, "", libro.PAGI, ". ", Nothing)
            ' nombre es el campo de formado 
            detalleLibro = concatenar(detalleLibro, "", formato, ". ", Nothing)

            detalleLibro = concatenar(detalleLibro, "Adaptacion de la Obra: ", libro.TORI, ".", vbNewLine)

            detalleLibro = concatenar(detalleLibro, "Productor: ", libro.EDIT, ". ", Nothing)

            If libro.SOLI IsNot Nothing Then
                detalleLibro = concatenar(detalleLibro, "Disponible desde el: ", libro.SOLI, Nothing, vbNewLine)
            End If
            detalleLibro = concatenar(detalleLibro, "Adecuado para: ", editorial, ". ", Nothing)
            detalleLibro = concatenar(detalleLibro, "Idioma: ", idioma, ". ", Nothing)
            detalleLibro = concatenar(detalleLibro, "Contenidos especificos: ", libro.ISBN, ".", vbNewLine)
            detalleLibro = concatenar(detalleLibro, "Distribuidora: ", libro.COLE, "", vbNewLine)
            detalleLibro = concatenar(detalleLibro, "", libro.OBSE, "", vbNewLine)

            RichTextBox1.Font = fuenteTextoDestacado
            RichTextBox1.Text = libro.TITU & vbNewLine
            concatenarRichText(RichTextBox1, libro.TORI, fuenteItalica, vbNewLine & vbNewLine)
            concatenarRichText(RichTextBox1, difusion, fuenteAutor, vbNewLine)
            concatenarRichText(RichTextBox1, detalleLibro, fuenteletraNormal, Nothing)


        End If
        '/////////////Elijo el formato para la musica 
        'fichero de audios: Editado copiado("fechacopiado") de : "editado" : Casete [ soporte ]. ” La interpretación musical del autor " De:"tratamiento" [ solista ] duración:"paginacion" " formato"
        If (libro.TIPO = 3) Then
            Dim auditor As String = String.Empty

            auditor = concatenar(libro.AUTO, ". Director: ", libro.AUT1, Nothing, Nothing)
            auditor = concatenar(auditor, ". Solista: ", libro.TORI, Nothing, vbNewLine)
            detalleLibro = concatenar("", Nothing, libro.CIUD, ". ", Nothing)
            detalleLibro = concatenar(detalleLibro, "", libro.ANOP, ". ", Nothing)
            detalleLibro = concatenar(detalleLibro, "Género: ", formatoTipos, ". ", Nothing)
            detalleLibro = concatenar(detalleLibro, "Sonido: ", calidad, ". ", Nothing)
            detalleLibro = concatenar(detalleLibro, "", libro.PAGI, ". ", Nothing)
            detalleLibro = concatenar(detalleLibro, "", formato, ". ", Nothing)
            detalleLibro = concatenar(detalleLibro, "", libro.VOLU, ". ", Nothing)
            detalleLibro = concatenar(detalleLibro, "Sello discografico: ", libro.EDIT, ". ", Nothing)

            If libro.SOLI IsNot Nothing Then
                detalleLibro = concatenar(detalleLibro, "Disponible desde el: ", libro.SOLI, ". ", Nothing)
            End If
            detalleLibro = concatenar(detalleLibro, "Adecuado para: ", editorial, ".", vbNewLine)
            detalleLibro = concatenar(detalleLibro, "Idioma: ", idioma, Nothing, vbNewLine)
            detalleLibro = concatenar(detalleLibro, "Valoracion: ", libro.VALO, "", vbNewLine)

            RichTextBox1.Font = fuenteTextoDestacado
            RichTextBox1.Text = libro.TITU & vbNewLine
            concatenarRichText(RichTextBox1, libro.TIT1, fuenteItalica, vbNewLine)
            concatenarRichText(RichTextBox1, auditor, fuenteAutor, vbNewLine)
            concatenarRichText(RichTextBox1, detalleLibro, fuenteletraNormal, Nothing)

        End If


        ' fichero de diapositivas [ 4 ]  

        If (libro.TIPO = 4) Then

            detalleLibro = concatenar("", "", libro.CIUD, ". ", Nothing)
            detalleLibro = concatenar(detalleLibro, "", libro.ANOP, ". ", Nothing)
            detalleLibro = concatenar(detalleLibro, "", libro.VOLU, ". ", Nothing)
            detalleLibro = concatenar(detalleLibro, "", libro.PAGI, " Diapositivas. ", Nothing)
            detalleLibro = concatenar(detalleLibro, "Edita: ", libro.EDIT, ". ", Nothing)

            If libro.SOLI IsNot Nothing Then
                detalleLibro = concatenar(detalleLibro, "Disponible desde el: ", libro.SOLI, ". ", Nothing)
            End If

            detalleLibro = concatenar(detalleLibro, "Adecuado para: ", editorial, ". ", Nothing)
            detalleLibro = concatenar(detalleLibro, "Idioma: ", idioma, ". ", vbNewLine)
            detalleLibro = concatenar(detalleLibro, "Valoracion: ", libro.VALO, "", vbNewLine)

            detalleLibro = concatenar(detalleLibro, Nothing, libro.OBSE, Nothing, Nothing)


            RichTextBox1.Font = fuenteTextoDestacado
            RichTextBox1.Text = libro.TITU & vbNewLine
            If Len(libro.TORI) > 0 Then
                concatenarRichText(RichTextBox1, libro.TORI, fuenteItalica, vbNewLine & vbNewLine)
            End If

            concatenarRichText(RichTextBox1, libro.AUTO, fuenteAutor, vbNewLine)
            concatenarRichText(RichTextBox1, detalleLibro, fuenteletraNormal, Nothing)

        End If
        'Elijo el formato para los CDs de Audios
        '"fichero de audios: Grabado en:"ciudad"."fechagrafiado" de : "editado":"fecha edición" .Duracion:paginacion ."volumen"discos [ soporte-obra escrita]." género".
        If (libro.TIPO = 5) Then
            detalleLibro = concatenar("", "", libro.CIUD, ". ", Nothing)
            detalleLibro = concatenar(detalleLibro, "", libro.EDIT, ". ", Nothing)
            detalleLibro = concatenar(detalleLibro, "", libro.ANOP, ". ", Nothing)
            detalleLibro = concatenar(detalleLibro, "", libro.EDIC, ". ", Nothing)
            detalleLibro = concatenar(detalleLibro, "", libro.VOLU, ". ", Nothing)
            detalleLibro = concatenar(detalleLibro, "", libro.PAGI, ". ", Nothing)
            detalleLibro = concatenar(detalleLibro, "", libro.TAMA, ". ", Nothing)
            detalleLibro = concatenar(detalleLibro, "ISBN: ", libro.ISBN, ". ", Nothing)

            If libro.SOLI IsNot Nothing Then
                detalleLibro = concatenar(detalleLibro, "Disponible desde el: ", libro.SOLI, ". ", Nothing)
            End If
            detalleLibro = concatenar(detalleLibro, "Adecuado para: ", editorial, ". ", Nothing)
            detalleLibro = concatenar(detalleLibro, "Idioma: ", idioma, Nothing, vbNewLine)
            detalleLibro = concatenar(detalleLibro, "Valoracion: ", libro.VALO, "", vbNewLine)
            detalleLibro = concatenar(detalleLibro, Nothing, libro.COLE, Nothing, Nothing)

            RichTextBox1.Font = fuenteTextoDestacado
            RichTextBox1.Text = libro.TITU & vbNewLine
            If Len(libro.TORI) > 0 Then
                concatenarRichText(RichTextBox1, libro.TORI, fuenteItalica, vbNewLine & vbNewLine)
            End If

            concatenarRichText(RichTextBox1, libro.AUTO, fuenteAutor, vbNewLine)
            concatenarRichText(RichTextBox1, detalleLibro, fuenteletraNormal, Nothing)

        End If


        Return detalleLibro
    End Function

    ''' <summary>
    ''' Sets picTipo from ImageList2 according to the type and the form code. For example, tipo 3
    ''' with form 5 selects image 6, and tipo 2 selects image 1 whatever form is. A combination not
    ''' listed, such as tipo 0 with form 4, or a Nothing value, matches no branch and leaves the
    ''' previous image in place.
    ''' </summary>
    Private Sub colocarImagenTipo(ByVal imagenTipo As PictureBox, ByVal tipo As Integer?, ByVal form As Integer?)
        If tipo = 0 And form = 1 Then
            imagenTipo.Image = ImageList2.Images(0) ' Lite
        End If
        If tipo = 0 And form = 2 Then
            imagenTipo.Image = ImageList2.Images(5) 'perio
        End If
        If tipo = 0 And form = 3 Then
            imagenTipo.Image = ImageList2.Images(7) ' otros
        End If
        If tipo = 2 Then
            imagenTipo.Image = ImageList2.Images(1) 'CINE
        End If
        If tipo = 3 And form = 4 Then
            imagenTipo.Image = ImageList2.Images(2) ' classica
        End If
        If tipo = 3 And form = 5 Then
            imagenTipo.Image = ImageList2.Images(6) 'POP
        End If
        If tipo = 4 Then
            imagenTipo.Image = ImageList2.Images(3) ' DIAPO 
        End If
        If tipo = 5 Then
            imagenTipo.Image = ImageList2.Images(4) 'multi
        End If
    End Sub


    ''' <summary>
    ''' Appends the text and its separator, when given, to the end of the box. It then selects
    ''' exactly the appended range, starting at the old text length, and applies the font, so each
    ''' segment keeps its own font. Every call here passes RichTextBox1, which is also the box being
    ''' written to.
    ''' </summary>
    Private Sub concatenarRichText(ByVal rich As RichTextBox, ByVal textoNuevo As String, ByVal fuente As Font, ByVal caracterSeparador As String)
        Dim textoDefinitivo As String = ""
        If caracterSeparador IsNot Nothing Then
            textoDefinitivo = textoNuevo & caracterSeparador
        Else
            textoDefinitivo = textoNuevo
        End If

        Dim longitud As Integer = Len(rich.Text)
        Dim longitud2 As Integer = Len(textoDefinitivo)
        RichTextBox1.AppendText(textoDefinitivo)
        ' Selection of text.
        RichTextBox1.[Select](longitud, longitud2)
        ' Change the font.
        RichTextBox1.SelectionFont = fuente

    End Sub

    ''' <summary>
    ''' Returns one plus sign per rating point in brackets, for example 3 becomes "( +++ )". Zero or
    ''' a negative value returns an empty string.
    ''' </summary>
    Private Function buscarValoracion(ByVal valoracion As Integer) As String
        Dim nuevaValoracion As String = String.Empty
        If valoracion > 0 Then
            nuevaValoracion = "( " & StrDup(valoracion, "+") & " )"
        End If
        Return nuevaValoracion
    End Function
    ''' <summary>
    ''' Appends prefijo, textonuevo and sufijo to textoOriginal only when textonuevo has text, and
    ''' appends caracterseparador whenever it is not Nothing. For example, ("A. ", "Idioma: ", "",
    ''' Nothing, vbNewLine) returns "A. " followed by a line break.
    ''' </summary>
    Private Function concatenar(ByVal textoOriginal As String, ByVal prefijo As String, ByVal textonuevo As String, ByVal sufijo As String, ByVal caracterseparador As String) As String
        Dim cadena As String = ""
        If prefijo IsNot Nothing AndAlso textonuevo IsNot Nothing AndAlso textonuevo.Length > 0 Then
            cadena = textoOriginal & prefijo
        Else
            cadena = textoOriginal
        End If

        If textonuevo IsNot Nothing AndAlso textonuevo.Length > 0 Then
            cadena = cadena & textonuevo
        End If
        If sufijo IsNot Nothing AndAlso sufijo.Length > 0 AndAlso textonuevo IsNot Nothing AndAlso textonuevo.Length > 0 Then
            cadena = cadena & sufijo
        End If

        If caracterseparador IsNot Nothing Then
            cadena = cadena & caracterseparador
        End If
        Return cadena
    End Function
    ''' <summary>
    ''' Six-argument variant: when textonuevo has text it appends sufijo, then textonuevo, then
    ''' caracterseparador if given. Otherwise it returns textoOriginal unchanged. prefijo and
    ''' separadortexto do not affect the result.
    ''' </summary>
    Private Function concatenar(ByVal textoOriginal As String, ByVal prefijo As String, ByVal textonuevo As String, ByVal sufijo As String, ByVal caracterseparador As String, ByVal separadortexto As String) As String
        Dim cadena As String = ""

        If textonuevo IsNot Nothing AndAlso textonuevo.Length > 0 Then
            cadena = textoOriginal & sufijo & textonuevo
            If caracterseparador IsNot Nothing Then
                cadena = cadena & caracterseparador
            End If

        Else
            cadena = textoOriginal
        End If
        Return cadena
    End Function

    ''' <summary>
    ''' Binds the references grid to the DALVLIBROREFERENC result for the document. cargarDatos then
    ''' hides the nuli and NURE columns of that result.
    ''' </summary>
    Private Sub traerReferencias(ByVal nuliLibro As Double)
        Dim dalReferencias As New DALVLIBROREFERENC
        If Len(nuliLibro) > 0 Then
            DataGridView1.DataSource = dalReferencias.listar(nuliLibro)
        End If
    End Sub
    ''' <summary>
    ''' Moves one item forward and reloads the card. At the last item MoveNext leaves the position
    ''' unchanged, and exceptions are ignored, as in btnPrevio_Click.
    ''' </summary>
    Private Sub btnProximo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnProximo.Click
        Try
            If bsLibros Is Nothing Then Return
            If bsLibros.Count = 0 Then Return
            bsLibros.MoveNext()
            Dim item As splistalibrosprestados_Result = CType(bsLibros.Current, splistalibrosprestados_Result)
            Nuli = item.NULI
            If Len(Nuli) = 0 Then Exit Sub
            cargarDatos(Nuli)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnPrestar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrestar.Click
        ' realizar el prestamo
        ' comprobar que el libro no esta prestado
        Dim condicionlibro As String
        ' This check runs before a member is chosen, and only for a loan: a document on loan is
        ' reserved instead.
        condicionlibro = rutinasComunes.condicionLibro(Nuli)
        ' The document's condition blocks only a loan. In reservation mode the same condition is
        ' exactly why the document is reserved instead.
        If Len(condicionlibro) > 0 AndAlso condicion = condiciondocumento.libre Then
            MessageBox.Show(condicionlibro, "Mensaje", MessageBoxButtons.OK)
            Exit Sub
        End If
        Dim formulario As New FormaBuscarSocios
        formulario.NULI = Nuli
        ' Nothing happens unless a member is chosen with OK. A member condition opens
        ' FormaCondicionSocio, and only a No answer there cancels. Any other answer continues with
        ' the loan or reservation.
        If formulario.ShowDialog() = DialogResult.OK Then
            ' comprobar la condicion del socio que no este sancionado ni con retrasos
            Dim condicionsocio As String
            condicionsocio = rutinasComunes.condicionSocio(formulario.NUSO)
            If Len(condicionsocio) > 0 Then
                Dim formulariocondicion As New FormaCondicionSocio
                formulariocondicion.CondicionSocio = condicionsocio
                formulariocondicion.NUSO = formulario.NUSO
                If formulariocondicion.ShowDialog() = DialogResult.No Then
                    Exit Sub
                End If

            End If
            ' When claveprestamo is "S", the parameter password dialog must return OK. When it is
            ' "N", no password is asked. Any other value neither lends nor reserves. The form is
            ' rebuilt only when prestarDocumento or reservarDocumento returns True.
            If condicion = condiciondocumento.libre Then
                '  realizar el prestamo
                If (rutinasComunes.claveprestamo = "S" AndAlso FormaClaveParametros.ShowDialog() = DialogResult.OK) Or (rutinasComunes.claveprestamo = "N") Then
                    '  realizar el prestamo
                    If rutinasComunes.prestarDocumento(Nuli, formulario.NUSO, "") Then
                        reloadForm(sender, e)
                    End If
                End If

            Else
                'reservo el libro
                'controlar si se hace mediante clave 
                If (rutinasComunes.claveprestamo = "S" AndAlso FormaClaveParametros.ShowDialog() = DialogResult.OK) Or (rutinasComunes.claveprestamo = "N") Then
                    If rutinasComunes.reservarDocumento(Nuli, formulario.NUSO, "") Then
                        reloadForm(sender, e)
                    End If
                End If

            End If

        End If


    End Sub

    ''' <summary>
    ''' Removes all controls, recreates them with InitializeComponent, and runs the load handler
    ''' again. The fresh controls then show the new condition of the current Nuli. The load handler
    ''' uses neither argument, so the arguments passed do not matter.
    ''' </summary>
    Private Sub reloadForm(ByVal sender As Object, ByVal e As EventArgs)
        Me.Controls.Clear()
        Me.InitializeComponent()
        Call FormaConsultarFichas_Load(e, e)

    End Sub


    ''' <summary>
    ''' Moves the title panel Panel3 onto the selected tab page so it is visible on every tab.
    ''' Adding a control to another page's collection detaches it from its current parent, so the
    ''' panel moves even when the Remove call targets a page that does not hold it.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        ' mover el panel de titulo segun el tabpanel que lo representa
        If TabControl1.SelectedIndex = 0 Then
            TabPage2.Controls.Remove(Panel3)
            TabPage1.Controls.Add(Panel3)
        End If
        If TabControl1.SelectedIndex = 1 Then
            TabPage1.Controls.Remove(Panel3)
            TabPage2.Controls.Add(Panel3)
        End If
        If TabControl1.SelectedIndex = 2 Then
            TabPage2.Controls.Remove(Panel3)
            TabPage3.Controls.Add(Panel3)
        End If
    End Sub

    ''' <summary>
    ''' This button is only enabled in reservation mode, because cargarDatos disables it when the
    ''' condition text is empty.
    ''' </summary>
    Private Sub btnComprobar_Click(sender As Object, e As EventArgs) Handles btnComprobar.Click
        Dim forma As FormaComprobar = New FormaComprobar
        forma.NULI = Nuli
        forma.ShowDialog()

    End Sub

    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        imprimirResumen(Nuli)

    End Sub
    ''' <summary>
    ''' Builds a DataSet with a LIBROS table and a CONTENIDO table for the document and feeds it to
    ''' the RESUMEN.rpt report. The report header formula "cabecera" receives the centre name as a
    ''' quoted string literal. With no VLibros row it shows a message and returns without opening
    ''' the viewer. Any error is shown in a message box.
    ''' </summary>
    Private Sub imprimirResumen(ByVal nuliLibro As Double)
        Try

            Dim contenido As List(Of VCONTENIDO)
            Dim libro As List(Of VLibros)


            Dim vreporte As CrystalDecisions.CrystalReports.Engine.ReportDocument = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim formaVisor As FormaReporte

            vreporte.FileName = rutinasComunes.directorioReportes & "RESUMEN.rpt"

            Dim dtContenido As DataTable
            Dim dtlibros As DataTable

            dtContenido = New DataTable

            dtlibros = New DataTable

            Dim dalLibros As DALVlIBROS
            Dim dalContenido As DALCONTENIDO
            dalLibros = New DALVlIBROS
            dalContenido = New DALCONTENIDO

            libro = dalLibros.listar_uno(nuliLibro).ToList
            contenido = dalContenido.listar_uno(nuliLibro).ToList

            If libro.Count <> 0 Then
                Dim ds As DataSet = New DataSet
                dtlibros = rutinasComunes.ConvertToDataTable(Of VLibros)(libro)
                ' The table names must match the tables the report was designed with for
                ' SetDataSource to bind them.
                dtlibros.TableName = "LIBROS"
                dtContenido = rutinasComunes.ConvertToDataTable(Of VCONTENIDO)(contenido)
                dtContenido.TableName = "CONTENIDO"

                ds.Tables.Add(dtlibros)
                ds.Tables.Add(dtContenido)
                ' The report file is loaded from the path stored in FileName above, so FileName
                ' must be set before this call.
                vreporte.Load(vreporte.FileName)
                vreporte.SetDataSource(ds)
                vreporte.DataDefinition.FormulaFields("cabecera").Text = """" & rutinasComunes.centro & """"
            Else
                MessageBox.Show("No existen datos para generar Informe", "Mensaje", MessageBoxButtons.OK)
                Exit Sub
            End If

            formaVisor = New FormaReporte(vreporte)
            formaVisor.ShowDialog()
        Catch ex As Exception

            MessageBox.Show(ex.Message)
        End Try

    End Sub

End Class
