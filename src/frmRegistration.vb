' A plain stand-in for the vendor's purchase and registration service: it tells how to buy the
' product and closes. It registers nothing and passes no check.
Public Class frmRegistration

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

End Class
