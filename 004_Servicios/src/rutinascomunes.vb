' Turns an Entity Framework validation failure into a chain of exceptions, one per validation
' error, and throws it rather than returning.
Imports System.Data.Entity.Validation

Module rutinascomunes

    Function controlDeErrores(ByVal dbEx As DbEntityValidationException) As Exception

        Dim ex As Exception = dbEx
        For Each validationErrors As DbEntityValidationResult In dbEx.EntityValidationErrors
            For Each validationError As DbValidationError In validationErrors.ValidationErrors
                Dim errorMessage = String.Format("{0}:{1}",
            validationErrors.Entry.Entity.ToString(),
            validationError.ErrorMessage)

                ' Each new exception wraps the previous one, so the last error is outermost and
                ' dbEx is innermost.
                ex = New InvalidOperationException(errorMessage, ex)
            Next
        Next
        ' With no validation errors, dbEx itself is rethrown.
        Throw ex


    End Function
End Module
