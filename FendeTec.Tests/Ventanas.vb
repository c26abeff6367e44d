Imports System.Reflection
Imports System.Threading

' What the tests share to drive the program's forms: their private members, and a thread of
' their own on which the message boxes and print dialogs that they open are answered.
Module Ventanas

    Public Const privado As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.Static

    Function miembro(objeto As Object, nombre As String) As Object
        Return objeto.GetType().GetProperty(nombre, privado).GetValue(objeto)
    End Function

    ' Runs a (private) method of the object; an exception it throws comes out as it is.
    Function llamar(objeto As Object, metodo As String, ParamArray argumentos As Object()) As Object
        Try
            Return objeto.GetType().GetMethods(privado).First(Function(m) m.Name = metodo And m.GetParameters().Length = argumentos.Length).Invoke(objeto, argumentos)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    ' The control of that name anywhere on the form or control.
    Function control(f As Control, nombre As String) As Control
        Return f.Controls.Find(nombre, True).First()
    End Function

    ' A double click on the text of a grid's cell, as Windows Forms raises it: CellContentDoubleClick
    ' and CellDoubleClick both.
    Sub dobleClicEnElTexto(grid As Control, columna As Integer, fila As Integer)
        llamar(grid, "OnCellContentDoubleClick", New DataGridViewCellEventArgs(columna, fila))
        llamar(grid, "OnCellDoubleClick", New DataGridViewCellEventArgs(columna, fila))
    End Sub

    ' Runs the body on an STA thread; each message box it opens is answered with respuesta and its
    ' text added to mensajes; a print dialog gets OK.
    Sub enHilo(cuerpo As Action, mensajes As List(Of String), Optional respuesta As DialogResult = DialogResult.OK)
        Dim fallo As Exception = Nothing
        Dim hilo As New Thread(Sub()
                                   Dim vigia As New System.Windows.Forms.Timer With {.Interval = 200}
                                   AddHandler vigia.Tick, Sub(s, e) responder(mensajes, respuesta)
                                   vigia.Start()
                                   Try
                                       cuerpo()
                                   Catch ex As Exception
                                       fallo = ex
                                   End Try
                                   vigia.Dispose()
                               End Sub)
        hilo.SetApartmentState(ApartmentState.STA)
        hilo.Start()
        Assert.True(hilo.Join(120000), "la prueba quedó esperando")
        If fallo IsNot Nothing Then Throw New Exception(fallo.ToString())
    End Sub

    Private Sub responder(mensajes As List(Of String), respuesta As DialogResult)
        For Each f As System.Windows.Forms.Form In Application.OpenForms.Cast(Of System.Windows.Forms.Form)().ToArray()
            If f.DialogResult <> DialogResult.None Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                mensajes.Add(CStr(f.GetType().GetField("msgbox_text", privado).GetValue(f)))
                f.DialogResult = respuesta
            ElseIf f.GetType().Name = "DialogForm" Then
                For Each b As Button In f.Controls.OfType(Of Button)()
                    If b.Text = "OK" Then b.PerformClick()
                Next
            End If
        Next
    End Sub

End Module
