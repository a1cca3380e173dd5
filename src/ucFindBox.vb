''' <summary>
''' An empty user control; everything it has comes from UserControl.
''' </summary>
Public Class ucFindBox
    Inherits System.Windows.Forms.UserControl

End Class
