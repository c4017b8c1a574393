' Stand-in for Telerik's commercial UI controls: only what the Encryption Keys page uses.
' The managers render nothing; the AJAX panel renders as a plain Panel, so its links post back as usual.

Public Class RadStyleSheetManager
    Inherits Control
End Class

Public Class RadScriptManager
    Inherits Control

    Public Property AsyncPostBackTimeout As Integer
End Class

Public Class RadAjaxManager
    Inherits Control

    Public Property AsyncPostBackTimeout As Integer
End Class

Public Class RadAjaxPanel
    Inherits Panel
End Class
