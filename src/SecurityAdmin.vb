Namespace Passwordstate

    Public Class SecurityAdmin

        ' True when the session's user is a security administrator in App_Data/SecurityAdmins.xml who holds the role.
        Public Shared Function QueryIfSecurityAdminRole(roleName As String) As Boolean
            ' The admins file is loaded from disk on every call, so edits to it take effect at the
            ' next check without restarting the application.
            Dim context As HttpContext = HttpContext.Current
            Dim userID As String = CStr(context.Session("UserID"))
            Dim admins As New XmlDocument()
            admins.Load(context.Server.MapPath("~/App_Data/SecurityAdmins.xml"))
            For Each admin As XmlElement In admins.GetElementsByTagName("SecurityAdmin")
                If admin.GetAttribute("UserID") = userID Then
                    For Each role As XmlElement In admin.GetElementsByTagName("Role")
                        ' The first matching role returns at once; if the user appears in several
                        ' SecurityAdmin entries, the outer loop goes on to search each of them.
                        If role.InnerText = roleName Then Return True
                    Next
                End If
            Next
            ' Reached when no entry has this user, or none of the user's entries has the role.
            Return False
        End Function

    End Class

End Namespace
