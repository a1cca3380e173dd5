' Stand-in for the maker's library mjCtlTextBox: a TextBox with only the members that AMS calls.
Namespace mjCtlTextBox

    Public Class mjTextBox
        Inherits TextBox

        Public Enum enAcceptType
            All
        End Enum

        Public Property AcceptType As enAcceptType = enAcceptType.All

        ''' <summary>
        ''' Enter moves to the next control, unless a KeyDown handler has already handled it.
        ''' </summary>
        Public Property TabEnterKey As Boolean = True

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If TabEnterKey AndAlso e.KeyCode = Keys.Enter AndAlso Not e.Handled Then
                e.SuppressKeyPress = True
                Me.FindForm().SelectNextControl(Me, True, True, True, True)
            End If
        End Sub
    End Class

End Namespace
