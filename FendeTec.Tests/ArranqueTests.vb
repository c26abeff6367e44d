Imports System.Reflection
Imports System.Threading

Public Class ArranqueTests

    Private ReadOnly vistas As New List(Of String)
    Private fallo As Exception

    ' The program's start, as FendeTec.exe runs it: the evaluation notice, then the login. A
    ' cancelled login ends the program before the main window is made.
    <Fact>
    Public Sub ElInicioMuestraAvisoYLoginYTerminaSiSeCancelaElLogin()
        ' The program runs on its own thread so the test can put a limit on how long it waits. The
        ' thread is STA because Windows Forms needs that apartment.
        Dim hilo As New Thread(AddressOf arrancar)
        hilo.SetApartmentState(ApartmentState.STA)
        hilo.Start()
        Assert.True(hilo.Join(60000), "el programa no terminó al cancelar el login")
        Assert.Null(fallo)
        Assert.Equal(New String() {"FormaInicio", "FormaLogin"}, vistas.ToArray())
    End Sub

    Private Sub arrancar()
        Dim tipo As Type = GetType(FendeTec.FormaInicio).Assembly.GetType("FendeTec.My.MyApplication")
        ' True lets Activator use a non-public constructor of MyApplication.
        Dim app As Object = Activator.CreateInstance(tipo, True)
        ' The timer is created on this thread before Run, so its ticks come through the message
        ' loop that Run starts.
        Dim vigia As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler vigia.Tick, AddressOf cerrarLoQueSeAbre
        vigia.Start()
        Try
            ' Run returns when the program ends. An exception is stored in fallo, because one
            ' raised on this thread would not reach the test.
            tipo.GetMethod("Run", BindingFlags.Public Or BindingFlags.Instance).Invoke(app, New Object() {New String() {}})
        Catch ex As Exception
            fallo = ex
        End Try
    End Sub

    Private Sub cerrarLoQueSeAbre(sender As Object, e As EventArgs)
        For Each f As System.Windows.Forms.Form In Application.OpenForms.Cast(Of System.Windows.Forms.Form)().ToArray()
            ' Each form type is recorded and cancelled only the first time it is seen visible.
            ' vistas therefore lists the forms in the order they appeared.
            If f.Visible AndAlso Not vistas.Contains(f.GetType().Name) Then
                vistas.Add(f.GetType().Name)
                f.DialogResult = DialogResult.Cancel
            End If
        Next
    End Sub

End Class
