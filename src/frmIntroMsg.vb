Public Class frmIntroMsg

    ' FrmLogin_Load shows this notice until Login_IntroMsgSkip is "True".
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        SetLocalSetting("Login_IntroMsgSkip", CStr(chkSkip.Checked))
        Me.Close()
    End Sub

End Class
