' Adds an entry to the bad-password list: on load it checks the session and requires the "PS Bad
' Passwords" security-admin role, and on save it rejects duplicates or adds the entry and returns
' to the list.
Partial Class admin_badpasswords_add
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Passwordstate.Common.QuerySessionStatus(Page.Request.Url.AbsolutePath)

        ' Check they have access to this page or not
        If Passwordstate.SecurityAdmin.QueryIfSecurityAdminRole("PS Bad Passwords") = False Then
            ' Passing True ends the response here, so no further page code runs for users without
            ' the role.
            Response.Redirect("/error/nonsecurityadmin.aspx", True)
        End If

        ' Styling and focus are set only on the first request.
        If Page.IsPostBack = False Then
            litHead.Text = Environment.NewLine & Passwordstate.Common.ReturnCSSStyling()

            BadPassword.Focus()
        End If
    End Sub

    Protected Sub CancelButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Response.Redirect("default.aspx")
    End Sub

    Protected Sub SaveButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        If Passwordstate.BadPassword.CheckIfBadPasswordExists(BadPassword.Text) Then
            ' On a duplicate, the page stays open with the entered text so it can be edited.
            RadAjaxManager1.Alert("This Bad Password already exists in the database.")
        Else
            Passwordstate.BadPassword.AddBadPassword(BadPassword.Text)
            Response.Redirect("default.aspx")
        End If
    End Sub

End Class
