Imports AMS

Public Class LoginTests
    Inherits TestApp

    ''' <summary>Loads the login window and begins behind its licence check.</summary>
    Private Function ShowLogin() As FrmLogin
        ' InputEnable is called directly, so the test starts at the input fields without waiting
        ' on the licence check.
        Dim f As New FrmLogin
        f.Show()
        CallPrivate(f, "InputEnable")
        Return f
    End Function

    <Fact>
    Public Sub Admin_WithEmptyPassword_LogsIn()
        Dim f As FrmLogin = ShowLogin()
        ' No box is expected with the ADMIN user and an empty password in the shipped database.
        f.btnOK.PerformClick()

        Assert.Empty(Seen)
        Assert.Equal("관리부", g_LoginUser.UserDeptName)
        ' A single quoted code, as GetItemCodeWhere builds it when D01 has no codes under it.
        Assert.Equal("'D01'", g_LoginUser.UserDeptCodeWhr)
        Assert.NotNull(OpenForm(Of frmMain)())
    End Sub

    <Fact>
    Public Sub WrongPasswordOrEmptyId_IsRefused()
        Dim f As FrmLogin = ShowLogin()
        f.txtPassword.Text = "wrong"
        ' One OK for each of the two refusal boxes.
        Answer(DialogResult.OK, DialogResult.OK)
        f.btnOK.PerformClick()
        ' A blank ID is treated as empty.
        f.txtUserID.Text = " "
        f.btnOK.PerformClick()

        Assert.Equal(2, Seen.Count)
        Assert.Contains("|로그인 실패|아이디와 암호가 일치하지 않습니다.", Seen(0))
        Assert.Contains("id를 입력해 주십시요.", Seen(1))
        Assert.Null(g_LoginUser.UserCode)
        Assert.Null(OpenForm(Of frmMain)())
    End Sub

    <Fact>
    Public Sub SavedPassword_IsStoredEncryptedAndComesBack()
        Sql("UPDATE local_user SET loginpwd='secret1' WHERE loginid='ADMIN'")
        Dim f As FrmLogin = ShowLogin()
        ' Raising OnClick ticks chkSavePwd as a user's click would.
        Raise(f.chkSavePwd, "OnClick", EventArgs.Empty)
        f.txtPassword.Text = "secret1"
        ' Marks the password as edited, as typing it would.
        f.txtPassword.Modified = True
        f.btnOK.PerformClick()

        Assert.Equal("000001", g_LoginUser.UserCode)
        ' The raw settings file must not hold the password in plain text.
        Assert.DoesNotContain("secret1", File.ReadAllText(SettingsFile))
        Assert.NotEmpty(Setting("Login_Passwd"))
        ' A new login window fills the saved password back in.
        Assert.Equal("secret1", ShowLogin().txtPassword.Text)
    End Sub

    <Fact>
    Public Sub OfflineCheck_WithoutValidCertificate_WarnsAndCloses()
        ' Covers the case with no certificate file first, then a file with text that is not a
        ' certificate.
        For Each sCert As String In {Nothing, "not a certificate"}
            If sCert IsNot Nothing Then File.WriteAllText(Path.Combine(AppDir, "mjce.dat"), sCert)
            ' Turns on the offline check, which runs while the window loads.
            Settings("Login_OffLine", "True")
            Seen.Clear()
            Answer(DialogResult.OK)
            Dim f As New FrmLogin
            f.Show()
            ' Pumps messages for up to 100 × 20 ms, about 2 seconds, until the window closes
            ' itself.
            For i As Integer = 1 To 100
                If f.IsDisposed Then Exit For
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Next

            Assert.Contains("[오프라인 인증]에 실패하였습니다.", Assert.Single(Seen))
            ' A failed check turns the offline setting back off.
            Assert.Equal("False", Setting("Login_OffLine"))
            Assert.False(f.Visible)
            Assert.False(f.pnlInput.Visible)
        Next
    End Sub

    <Fact>
    Public Sub PermanentOfflineCode_MissingOrNotDecrypting_IsRefused()
        ' Covers a missing code first, then a stored Base64 string that is not a valid code.
        For Each sCode As String In {Nothing, "bm90IGEgY29kZQ=="}
            If sCode IsNot Nothing Then Settings("Login_OffLinePermanent", sCode)
            Seen.Clear()
            Dim f As New FrmLogin
            f.Show()
            ' The right-button double click on the form comes before btnOffLinePermi is pressed.
            Raise(f, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Right, 2, 0, 0, 0))
            ' Cancel closes frmOffLinePermanent without a code.
            Answer(DialogResult.Cancel)
            f.btnOffLinePermi.PerformClick()

            Assert.StartsWith("frmOffLinePermanent|", Assert.Single(Seen))
            ' Without a valid code, the login window is closed and disposed.
            Assert.True(f.IsDisposed)
        Next
    End Sub
End Class
