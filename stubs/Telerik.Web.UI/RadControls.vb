' Stand-in for the Telerik UI for ASP.NET AJAX controls that Add.aspx uses: full postbacks only.

''' <summary>The page's script manager: ASP.NET's own ScriptManager.</summary>
Public Class RadScriptManager
    Inherits ScriptManager
End Class

''' <summary>Shows alerts in the browser when the page comes back.</summary>
Public Class RadAjaxManager
    Inherits Control

    Public Property AsyncPostBackTimeout As Integer

    Public Sub Alert(ByVal message As String)
        Page.ClientScript.RegisterStartupScript(GetType(RadAjaxManager), "alert", "alert(" & HttpUtility.JavaScriptStringEncode(message, True) & ");", True)
    End Sub
End Class

''' <summary>A plain panel; its contents post back in full.</summary>
Public Class RadAjaxPanel
    Inherits System.Web.UI.WebControls.Panel
End Class
