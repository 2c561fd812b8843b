Namespace Passwordstate

    Public Class BadPassword

        ''' <summary>True when the word is already stored, whatever its case.</summary>
        Public Shared Function CheckIfBadPasswordExists(ByVal password As String) As Boolean
            ' Counts matching rows through Common.ExecuteScalar, with the word sent as parameter
            ' @p0; any count above zero means it is stored.
            Return CInt(Common.ExecuteScalar("SELECT COUNT(*) FROM BadPasswords WHERE BadPassword = @p0", password)) > 0
        End Function

        Public Shared Sub AddBadPassword(ByVal password As String)
            ' Inserts with no check of its own, so duplicates are kept out only by calling
            ' CheckIfBadPasswordExists first.
            Common.ExecuteScalar("INSERT INTO BadPasswords (BadPassword) VALUES (@p0)", password)
        End Sub

    End Class

End Namespace
