Namespace Passwordstate

    Public Class Common

        ''' <summary>Keeps the signed-in user's name as Session("UserID"); a request with no signed-in user gets 401.</summary>
        Public Shared Sub QuerySessionStatus(ByVal path As String)
            Dim context As HttpContext = HttpContext.Current
            Dim userName As String = context.Request.ServerVariables("REMOTE_USER")
            If String.IsNullOrEmpty(userName) Then
                context.Response.StatusCode = 401
                context.Response.End()
            End If
            context.Session("UserID") = userName
        End Sub

        ''' <summary>The site's styling from the CSSStyling setting, as a style element for the page's head.</summary>
        Public Shared Function ReturnCSSStyling() As String
            Return "<style type=""text/css"">" & ConfigurationManager.AppSettings("CSSStyling") & "</style>"
        End Function

        ''' <summary>Runs one SQL statement with its values as @p0, @p1, ... and returns the first column of its first row.</summary>
        Friend Shared Function ExecuteScalar(ByVal sql As String, ByVal ParamArray values() As Object) As Object
            Dim settings As ConnectionStringSettings = ConfigurationManager.ConnectionStrings("PasswordstateConnectionString")
            Using connection As DbConnection = DbProviderFactories.GetFactory(settings.ProviderName).CreateConnection()
                connection.ConnectionString = settings.ConnectionString
                connection.Open()
                Using command As DbCommand = connection.CreateCommand()
                    command.CommandText = sql
                    For i As Integer = 0 To values.Length - 1
                        Dim parameter As DbParameter = command.CreateParameter()
                        parameter.ParameterName = "@p" & i
                        parameter.Value = values(i)
                        command.Parameters.Add(parameter)
                    Next
                    Return command.ExecuteScalar()
                End Using
            End Using
        End Function

    End Class

End Namespace
