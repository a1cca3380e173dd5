' Stand-ins for the maker's libraries mjCtlNumericBox and mjCtlDataGridView: plain controls of
' the types that AMS declares.
Namespace mjCtlNumericBox
    Public Class mjNumericBox
        Inherits TextBox
    End Class
End Namespace

Namespace mjCtlDataGridView
    Public Class mjDataGridView
        Inherits DataGridView
    End Class
End Namespace
