Namespace Passwordstate

    Public Class SecurityAdmin

        ''' <summary>True when the session's user is a security administrator holding the role.</summary>
        Public Shared Function QueryIfSecurityAdminRole(ByVal role As String) As Boolean
            Return CInt(Common.ExecuteScalar("SELECT COUNT(*) FROM SecurityAdminRoles WHERE UserID = @p0 AND Role = @p1", HttpContext.Current.Session("UserID"), role)) > 0
        End Function

    End Class

End Namespace
