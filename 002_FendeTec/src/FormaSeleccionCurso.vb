Imports Servicios

''' <summary>
''' Picks a course in ctrlSeleccionCurso and opens its claim letters in FormaCorrespondencia.
''' </summary>
Public Class FormaSeleccionCurso

    ''' <summary>
    ''' A new DALCURSOS is built on every load, and its listaCURSOS result goes straight into the
    ''' selection control before cargarDatos runs.
    ''' </summary>
    Private Sub FormaSeleccionCurso_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dal As New dataAccessHandler.DALCURSOS
        Me.CtrlSeleccionCurso1.DatosCurso = dal.listaCURSOS
        Me.CtrlSeleccionCurso1.cargarDatos()
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        Dim forma As New FormaCorrespondencia
        forma.NUSO = 0
        ' CURS and NOMB both receive the same curso value. ShowDialog is modal, so this handler
        ' waits until FormaCorrespondencia closes.
        forma.CURS = Me.CtrlSeleccionCurso1.curso
        forma.NOMB = Me.CtrlSeleccionCurso1.curso
        forma.tipodeReporte = "uncurso"
        forma.ShowDialog()
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub
End Class
