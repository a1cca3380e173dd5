''' <summary>
''' Makes pressing Enter in the date picker move focus to the next tab-stop control, like pressing
''' Tab.
''' </summary>
Public Class frmElvevanControls

    Private Sub dtpDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtpDate.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            ' The arguments move forward, only to tab stops, into nested containers, and wrap from
            ' the last control back to the first.
            Me.FindForm.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub


End Class
