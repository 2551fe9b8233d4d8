' Temporary placeholder for the start/main-menu part not landed yet: to be removed when the part lands.
' Like the real menu it is the MDI container of the forms, with its status strip at the bottom.
Public Class MDIMenuPrinMileRo
    Inherits System.Windows.Forms.Form
    Friend WithEvents StatusStrip As New StatusStrip
    Public Sub New()
        IsMdiContainer = True
        Controls.Add(StatusStrip)
    End Sub
End Class
