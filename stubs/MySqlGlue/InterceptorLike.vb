' Glue for two faults of the outside MySql.Data 6.9 driver (and its EF6 provider) against MariaDB
' 10.11; it is not part of the program. App.config registers this class as an EF interceptor.
' (1) The EF provider writes Contains/StartsWith/EndsWith of a variable as LIKE '%p__linq__0%',
'     a text with the parameter's name in it, so searches find nothing: each such pattern is
'     rewritten to LIKE CONCAT('%', @p__linq__0, '%') (or the StartsWith/EndsWith form).
' (2) The server names its 3-byte utf8 'utf8mb3', which the driver's character-set table does not
'     know: the shared constructor adds 'utf8mb3' there as another name of 'utf8' (see Utf8mb3).
Imports System.Data.Common
Imports System.Data.Entity.Infrastructure.Interception
Imports System.Text.RegularExpressions

Public Class InterceptorLike
    Implements IDbCommandInterceptor

    Shared Sub New()
        Utf8mb3.Registrar()
    End Sub

    Private Shared ReadOnly patron As New Regex("'(%?)(p__linq__\d+)(%?)'")

    Private Shared Sub reescribir(command As DbCommand)
        If command.CommandText.Contains("p__linq__") Then
            command.CommandText = patron.Replace(command.CommandText,
                Function(m) "CONCAT(" & If(m.Groups(1).Value = "%", "'%', ", "") & "@" & m.Groups(2).Value & If(m.Groups(3).Value = "%", ", '%'", "") & ")")
        End If
    End Sub

    Public Sub NonQueryExecuting(command As DbCommand, interceptionContext As DbCommandInterceptionContext(Of Integer)) Implements IDbCommandInterceptor.NonQueryExecuting
        reescribir(command)
    End Sub

    Public Sub NonQueryExecuted(command As DbCommand, interceptionContext As DbCommandInterceptionContext(Of Integer)) Implements IDbCommandInterceptor.NonQueryExecuted
    End Sub

    Public Sub ReaderExecuting(command As DbCommand, interceptionContext As DbCommandInterceptionContext(Of DbDataReader)) Implements IDbCommandInterceptor.ReaderExecuting
        reescribir(command)
    End Sub

    Public Sub ReaderExecuted(command As DbCommand, interceptionContext As DbCommandInterceptionContext(Of DbDataReader)) Implements IDbCommandInterceptor.ReaderExecuted
    End Sub

    Public Sub ScalarExecuting(command As DbCommand, interceptionContext As DbCommandInterceptionContext(Of Object)) Implements IDbCommandInterceptor.ScalarExecuting
        reescribir(command)
    End Sub

    Public Sub ScalarExecuted(command As DbCommand, interceptionContext As DbCommandInterceptionContext(Of Object)) Implements IDbCommandInterceptor.ScalarExecuted
    End Sub
End Class
