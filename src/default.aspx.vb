' Serves a page offering two encryption-key actions, export and rotation, each of which redirects
' to its own page. On first load it checks the session status, adds styling to the head, and sends
' anyone without the named security admin role to an error page. When the session flags a passive
' node, both buttons are disabled.
Partial Class admin_encryptionkeys_default
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Page.IsPostBack Then
            Passwordstate.Common.QuerySessionStatus(Page.Request.Url.AbsolutePath)

            litHead.Text = Environment.NewLine & Passwordstate.Common.ReturnCSSStyling()

            If Not Passwordstate.SecurityAdmin.QueryIfSecurityAdminRole("PS Encryption Keys") Then
                ' Passing True ends the response here, so the button setup below never runs for
                ' users without the role.
                Response.Redirect("/error/nonsecurityadmin.aspx", True)
            End If

            If Session("PassiveNode") = True Then
                ExportKeysButton.Enabled = False
                ' Clearing the client script means the disabled button runs nothing in the browser
                ' either.
                ExportKeysButton.OnClientClick = Nothing
                ExportKeysButton.CssClass = "stLink2_Disabled"

                KeyRotationButton.Enabled = False
                KeyRotationButton.OnClientClick = Nothing
                KeyRotationButton.CssClass = "stLink2_Disabled"
            End If
        End If
    End Sub

    Protected Sub ExportKeysButton_Click(sender As Object, e As EventArgs) Handles ExportKeysButton.Click
        Response.Redirect("exportkeys.aspx")
    End Sub

    Protected Sub KeyRotationButton_Click(sender As Object, e As EventArgs) Handles KeyRotationButton.Click
        Response.Redirect("keyrotation1.aspx")
    End Sub

End Class
