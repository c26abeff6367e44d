' Handles the command buttons of the book form: closing, clearing every tab, entering and leaving
' edit mode, saving and printing one record's card. State passes between the handlers through
' modificando, anterior, bsLibros and Nuli. Modificar must run first: it takes a snapshot of the
' record keyed by Nuli into anterior, enables the fields and switches the buttons. Aceptar saves
' through grabarRegistro and then clears; Cancelar only switches back. Limpiar empties the
' controls, the binding source and the snapshot.
Imports Servicios.dataAccessHandler
Imports System.Data.OleDb

Partial Public Class FormaLibros
    Inherits System.Windows.Forms.Form

    Public WithEvents btnRemoveRef As System.Windows.Forms.Button
    Public WithEvents btnAddRef As System.Windows.Forms.Button

    Public WithEvents TableLayoutPanel2 As TableLayoutPanel
    Public WithEvents btnModificar As Button
    Public WithEvents btnSalir As Button
    Public WithEvents btnCancelar As Button
    Public WithEvents btnEliminar As Button
    Public WithEvents btnImprimir As Button
    Public WithEvents btnAceptar As Button
    Public WithEvents btnLimpiar As Button
    Public WithEvents btnBuscar As Button
    Public WithEvents btnDuplicar As Button
    Public WithEvents btnAnt As Button
    Public WithEvents btnProx As Button
    Public WithEvents btnLast As Button
    Public WithEvents btnFirst As Button
    Public WithEvents Button4 As Button
    Public WithEvents btnOtro As Button
    Public WithEvents btnAceptar1 As Button
    Public WithEvents Button6 As Button
    ''' <summary>
    ''' Key of the record currently shown, passed to listar_libro when editing starts and to
    ''' listar_uno when printing, so it must be set before either button is used.
    ''' </summary>
    Public Property Nuli As Double
    Public Property tipo As Integer
    Public Property catalogar As Boolean = False

    Public Sub New()
        InitializeComponent()
        ' InitializeComponent runs first, so a binding source it assigns is kept and a new one is
        ' made only when none was set.
        If bsLibros Is Nothing Then
            bsLibros = New BindingSource
        End If
    End Sub

    Public Property bsLibros As BindingSource
    ''' <summary>
    ''' True only from a completed modificar until a successful Aceptar or a Cancelar.
    ''' </summary>
    Public Property modificando As Boolean = False


    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    Private Sub btnLimpiar_Click(sender As Object, e As EventArgs) Handles btnLimpiar.Click
        Me.limpiar()
        ' Dropping the snapshot means no earlier record's values outlive the clearing.
        anterior = Nothing
    End Sub
    ''' <summary>
    ''' Walks only the controls placed directly on each tab page of tabLibros, so controls inside
    ''' nested containers keep their contents; afterwards the bound list is emptied and Aceptar is
    ''' enabled.
    ''' </summary>
    Private Sub limpiar()
        For Each t As TabPage In tabLibros.Controls
            For Each c As Control In t.Controls

                If TypeOf c Is TextBox Then
                    With CType(c, TextBox)
                        .Enabled = True
                        .Text = ""
                    End With
                End If

                If TypeOf c Is DataGridView Then
                    With CType(c, DataGridView)
                        .Enabled = True
                        .DataSource = Nothing
                        .Refresh()
                    End With
                End If

                If TypeOf c Is Label Then
                    ' With late binding a Tag of Nothing equals "", so only labels given a Tag are
                    ' blanked and fixed captions keep their text.
                    If c.Tag <> "" Then
                        With CType(c, Label)
                            .Text = String.Empty
                        End With
                    End If
                End If

                If TypeOf c Is ComboBox Then
                    With CType(c, ComboBox)
                        .Enabled = True
                        .Text = String.Empty
                    End With
                End If

                If TypeOf c Is DateTimePicker Then
                    With CType(c, DateTimePicker)
                        .Enabled = True
                        .Text = String.Empty
                    End With
                End If

                ' The value is left as it was; the control is only re-enabled.
                If TypeOf c Is NumericUpDown Then
                    With CType(c, NumericUpDown)
                        .Enabled = True

                    End With
                End If

            Next
        Next
        bsLibros.Clear()
        Me.btnAceptar.Enabled = True
    End Sub

    Public Overridable Sub btnModificar_Click(sender As Object, e As EventArgs) Handles btnModificar.Click
        ' If modificar throws after the snapshot, the buttons already switched stay switched and
        ' modificando stays False.
        Try
            modificar()
        Catch ex As Exception
            MessageBox.Show("Error:" & ex.Message)
        End Try
    End Sub
    Private Sub modificar()
        Dim d As New DALlIBROS
        ' The snapshot is read from the data layer before any button changes, so a failed read
        ' leaves the form as it was.
        anterior = d.listar_libro(Me.Nuli)
        Me.btnAceptar.Enabled = True
        Me.btnCancelar.Enabled = True
        Me.btnModificar.Enabled = False
        Me.btnDuplicar.Enabled = False
        Me.btnAddRef.Enabled = True
        Me.btnRemoveRef.Enabled = True
        Me.btnDuplicar.Enabled = False
        habilitarTextos(True)
        modificando = True
    End Sub
    Public Overridable Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        ' Edited text stays in the fields and anterior is not restored or cleared; the fields are
        ' only disabled again.
        Me.btnAceptar.Enabled = False
        Me.btnCancelar.Enabled = False
        Me.btnModificar.Enabled = True
        Me.btnDuplicar.Enabled = True
        modificando = False
        Me.habilitarTextos(False)
    End Sub


    Public Overridable Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        ' Buttons switch back before saving. If grabarRegistro or limpiarTextos throws, Exit Sub
        ' leaves the fields enabled, modificando True and anterior kept, with Aceptar and
        ' Cancelar enabled again.
        Me.btnAceptar.Enabled = False
        Me.btnCancelar.Enabled = False
        Me.btnModificar.Enabled = True
        Me.btnDuplicar.Enabled = True
        Try
            grabarRegistro()
            limpiarTextos()
            anterior = Nothing

        Catch ex As Exception
            MessageBox.Show("Error:" & ex.Message)
            Me.btnAceptar.Enabled = True
            Me.btnCancelar.Enabled = True
            Me.btnModificar.Enabled = False
            Me.btnDuplicar.Enabled = False
            Exit Sub
        End Try
        ' Reached only after a successful save and clear, so edit mode ends just when the record
        ' was written.
        Me.habilitarTextos(False)
        modificando = False
    End Sub

    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        ' The card of the document shown, through the report of Imprimir Fichas.
        reporteDeLibros(directorioReportes & "AUTORI.rpt", (New DALVlIBROS).listar_uno(Nuli).ToList, FormaImprimirFichas.formulasFicha, Nothing)
    End Sub


End Class
