Imports mjLib

Public Class FrmLogin
    ''' <summary>
    ''' The PC ID currently being tried: a MAC address followed by the drive serial number, as
    ''' GetMyPcID builds it. The online and offline checks replace it as they step through this
    ''' machine's MAC list.
    ''' </summary>
    Private m_sMyPCID As String
    ''' <summary>
    ''' MAC list split on commas. It is filled on the first indexed call to GetMyPcID and reused
    ''' after that; until then it is Nothing.
    ''' </summary>
    Private m_sMyPcMacs() As String
    ''' <summary>
    ''' MAC part of the most recently built ID. After an online result of "2" it is saved as
    ''' "LastSuccMac", so the next start tries that MAC first.
    ''' </summary>
    Private m_sLastPcMac As String
    ''' <summary>
    ''' Is -1 while the first ID (the remembered or default MAC) is in use; otherwise it is the
    ''' index of the current MAC in m_sMyPcMacs.
    ''' </summary>
    Private m_iMyPcIndex As Integer
    Private m_sDriveSerialNumber As String
    ''' <summary>
    ''' The best "ret" value seen so far across the series of license requests, one per MAC, and the
    ''' page that returned it. Load resets both fields to empty.
    ''' </summary>
    Private m_sLastWebResult As String
    Private m_sLastWebDoc As String

    ' --------------------------------------------------------------------------------
    ' 사용자 인증
    ' --------------------------------------------------------------------------------
    Private Function isLoginOk() As Boolean
        ' Looks up a non-hidden local_user row whose loginid and loginpwd equal the two textboxes,
        ' joined to codetree for the department name. On a match it fills g_LoginUser from that
        ' row and returns True. If the query cannot run or no row comes back, it returns False and
        ' leaves g_LoginUser untouched.
        Dim sSQL As String
        Dim DR As System.Data.Common.DbDataReader = Nothing

        sSQL = "SELECT u.code, u.username, u.loginid, u.authcode, u.deptcode, c.cdname"
        sSQL &= " FROM local_user AS u"
        sSQL &= " INNER JOIN codetree AS c ON u.deptcode = c.code"
        sSQL &= " WHERE u.loginid='" & gDB.CnvSQLData(txtUserID.Text) & "'"
        sSQL &= " AND u.loginpwd='" & gDB.CnvSQLData(txtPassword.Text) & "'"
        sSQL &= " AND u.hidden=0"
        ' Returns before DR is touched when the query cannot run.
        If Not gDB.ExecuteReader(sSQL, DR) Then Return False
        ' Only the first matching row is read; any further rows with the same ID and password are
        ' ignored.
        If Not DR.Read Then
            DR.Close()
            Return False
        End If

        With g_LoginUser
            .UserCode = DR.Item("code").ToString
            .UserName = DR.Item("username").ToString
            .UserID = DR.Item("loginid").ToString
            .UserDeptCode = DR.Item("deptcode").ToString
            .UserDeptName = DR.Item("cdname").ToString
            .UserDeptCodeWhr = GetItemCodeWhere(DR.Item("deptcode").ToString, False)
            .UserAuthCode = DR.Item("authcode").ToString
        End With
        DR.Close()
        Return True
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The trimmed ID is written back to the textbox, so the query and the saved setting both
        ' use it. An empty ID stops here, before any database access.
        txtUserID.Text = txtUserID.Text.Trim
        If txtUserID.Text = "" Then
            MyMsg("id를 입력해 주십시요.", "")
            Exit Sub
        End If

        If Not isLoginOk() Then
            ' A first-time user's password is empty, so an empty box can still match through
            ' isLoginOk's equality test.
            MyMsg("아이디와 암호가 일치하지 않습니다." & ControlChars.CrLf & ControlChars.CrLf & "※최초 접속인 경우, 암호란을 비우고 엔터키를 치세요.", "로그인 실패")
            txtPassword.Select()
            Return
        End If

        ' 사용자설정 저장
        If txtUserID.Modified Then SetLocalSetting("Login_ID", txtUserID.Text)
        ' Settings are written only after a successful login. The ID is saved only if it was
        ' edited. The password is stored only when saving is on and the text was edited: it is
        ' encrypted with gCryptoKey, and an empty password clears the stored value instead.
        If chkSavePwd.Checked AndAlso txtPassword.Modified Then
            If txtPassword.Text = "" Then
                SetLocalSetting("Login_Passwd", "")
            Else
                SetLocalSetting("Login_Passwd", Crypto.EncryptDES(txtPassword.Text, gCryptoKey))
            End If
        End If

        ' FrmLogin_FormClosing tests for Yes to decide between showing frmMain and shutting
        ' everything down, so this must be set before Close.
        Me.DialogResult = DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' DialogResult is not Yes here, so FormClosing takes the shutdown branch.
        Me.Close()
    End Sub

    Private Sub FrmLogin_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Every close other than a successful login lands in the Else branch, including cancel,
        ' failed certification, demo expiry and the permanent-offline dialog.
        If Me.DialogResult = Windows.Forms.DialogResult.Yes Then
            frmMain.Show()
        Else
            ' The other forms are copied into a list first, because closing a form while looping
            ' over Application.OpenForms would change that collection mid-loop.
            Dim arrForms As New List(Of System.Windows.Forms.Form)
            For Each f As System.Windows.Forms.Form In Application.OpenForms
                If f IsNot Me Then
                    arrForms.Add(f)
                End If
            Next
            For Each f As System.Windows.Forms.Form In arrForms
                f.Close()
            Next

            If gDB IsNot Nothing Then
                gDB.DBClose(True)
            End If
        End If
    End Sub

    ' --------------------------------------------------------------------------------
    ' 컨트롤 값 치환
    ' --------------------------------------------------------------------------------
    Private Sub InitControls()
        ' Fills the title, the version and the remembered login values. The ID defaults to "ADMIN"
        ' and the save-password flag to False. A stored password is decrypted back into the box
        ' only when saving is on.
        Me.Text = "자산관리Pro 로그인"
        lblVer.Text = "Ver " & GetThisVersion()

        txtUserID.Text = GetLocalSetting("Login_ID", "ADMIN")
        ' chkSavePwd_Click writes this setting with CStr of a Boolean, so "True" and "False"
        ' round-trip through CBool.
        chkSavePwd.Checked = CBool(GetLocalSetting("Login_SavePwd", "False"))
        If chkSavePwd.Checked Then
            Dim sPasswd As String = GetLocalSetting("Login_Passwd", "")
            If sPasswd <> "" Then
                txtPassword.Text = Crypto.DecryptDES(sPasswd, gCryptoKey)
            End If
        End If
        ' The password hint stays visible only when the password box is empty and the ID is
        ' exactly "ADMIN"; Equals is case-sensitive.
        If txtPassword.Text <> "" OrElse Not txtUserID.Text.Equals("ADMIN") Then
            lblPwdHelp.Visible = False
        End If

        ' lblWait takes lblDemo's position; InputEnable hides lblWait once certification succeeds.
        lblWait.Top = lblDemo.Top
        If System.IO.File.Exists(g_sAppPath & "\image\logo.png") Then
            picLogo.Image = System.Drawing.Image.FromFile(g_sAppPath & "\image\logo.png")
        End If

    End Sub

    ' --------------------------------------------------------------------------------
    ' 폼 처리
    ' --------------------------------------------------------------------------------
    Private Sub FrmLogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' AppInit1 must succeed first; if it fails, the database is closed and the application
        ' exits before the form shows. After that the license state is reset and the first PC ID
        ' is built. The controls are filled and the intro dialog is shown modally unless skipped.
        ' Certification itself starts later, in FrmLogin_Shown.
        If Not AppInit1() Then
            If gDB IsNot Nothing Then gDB.DBClose(True)
            Application.Exit()
            Exit Sub
        End If

        m_sLastWebResult = String.Empty
        m_sLastWebDoc = String.Empty
        m_sLastPcMac = String.Empty
        m_iMyPcIndex = -1
        ' The -1 branch of GetMyPcID reads and caches the drive serial and never assigns
        ' m_iMyPcIndex, so the index stays -1.
        m_sMyPCID = GetMyPcID(-1)

        InitControls()

        ' Both settings are compared with literal strings. Any stored text other than "False"
        ' shows the intro, and only "True" turns on offline mode.
        If GetLocalSetting("Login_IntroMsgSkip", "False") = "False" Then
            Dim f As New frmIntroMsg
            f.ShowDialog()
        End If

        ' 오프라인인증 사용여부
        If GetLocalSetting("Login_OffLine", "False") = "True" Then
            chkOffLineCert.Checked = True
            chkOffLineCert.Visible = True
        End If

    End Sub

    Private Sub txtPassword_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyDown
        lblPwdHelp.Visible = False

        If e.KeyCode = Keys.Enter Then
            ' SuppressKeyPress keeps the Enter key from also reaching the textbox after OK has
            ' run.
            btnOK.PerformClick()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub chkSavePwd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSavePwd.Click
        ' The flag is saved on every click. Unchecking also wipes the stored password at once, not
        ' at the next login.
        SetLocalSetting("Login_SavePwd", CStr(chkSavePwd.Checked))
        If chkSavePwd.Checked = False Then SetLocalSetting("Login_Passwd", "")
    End Sub

    Private Sub lblPwdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPwdHelp.Click
        txtPassword.Select()
    End Sub

    Private Sub txtUserID_ModifiedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserID.ModifiedChanged
        lblPwdHelp.Visible = False
    End Sub

    Private Sub FrmLogin_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Picks the certification path. The offline path reads the saved file: on success it
        ' enables input; on failure it switches offline mode off in the settings and closes, which
        ' shuts down through FormClosing. The online path posts a request, and
        ' Web1_DocumentCompleted carries on from there.
        If chkOffLineCert.Checked Then
            If ReadFileCertification() Then ' XML로부터 PCID와 만료일 확인하여 입력 활성화
                InputEnable()
            Else
                MyWarning("[오프라인 인증]에 실패하였습니다." & ControlChars.CrLf & ControlChars.CrLf & _
                          "인터넷을 통한 실시간 인증방식으로 자동전환됩니다." & ControlChars.CrLf & ControlChars.CrLf & _
                          "인터넷 연결을 확인후 프로그램을 새로 시작해 주십시요.", "")
                SetLocalSetting("Login_OffLine", "False")
                Me.Close()
            End If
        Else
            WebNavigate() ' 실시간 인증함수 시작
        End If
    End Sub

    ' ================================================================================
    ' 인터넷을 통한 데모/정품등록 처리 및 검사
    ' ================================================================================
    Private Function GetMyPcID(ByVal idx As Integer) As String
        ' With idx -1 it returns the preferred MAC plus the drive serial; the preferred MAC is the
        ' saved LastSuccMac if this machine still has it, else pc.GetMacAddress(). With idx 0 or
        ' more it returns entry idx of the MAC list plus the serial and records both idx and the
        ' MAC. Past the end it returns an empty string and changes nothing: for the list "A,B",
        ' idx 1 gives "B" plus the serial, and idx 2 gives "".
        Dim pc As New MyPC

        ' The drive serial is read once and cached for all later calls and for
        ' OffLinePermanentCheck.
        If m_sDriveSerialNumber = String.Empty Then
            m_sDriveSerialNumber = pc.GetDriveSerialNumber("")
        End If

        If idx = -1 Then
            Dim sLastMac As String = GetLocalSetting("LastSuccMac", "")
            If sLastMac <> "" AndAlso pc.IsExistMacAddress(sLastMac) Then
                m_sLastPcMac = sLastMac
            End If
            If m_sLastPcMac = String.Empty Then
                m_sLastPcMac = pc.GetMacAddress()
            End If
            Return m_sLastPcMac & m_sDriveSerialNumber
        Else
            If m_sMyPcMacs Is Nothing Then
                Dim sMacList As String = pc.GetMacAddressList()
                ' Splitting an empty list string yields one empty entry, so index 0 would then
                ' return just the serial.
                m_sMyPcMacs = sMacList.Split(","c)
            End If
            If m_sMyPcMacs.Length <= idx Then
                Return String.Empty
            Else
                m_iMyPcIndex = idx
                m_sLastPcMac = m_sMyPcMacs(idx)
                Return m_sMyPcMacs(idx) & m_sDriveSerialNumber
            End If
        End If
    End Function

    Private Sub WebNavigate()
        Dim sHeader As String
        Dim bPostData() As Byte
        Dim sPostData As String = ""

        ' The string starts with "&"; Format(50, "000") gives "050". The reply is handled in
        ' Web1_DocumentCompleted.
        sPostData &= "&parm_user_mac=" & m_sMyPCID
        sPostData &= "&parm_app_code=" & Format(50, "000")
        sHeader = "Content-Type: application/x-www-form-urlencoded" & ControlChars.Lf & ControlChars.Cr
        ' Encoding.Default is the system's ANSI code page.
        bPostData = System.Text.Encoding.Default.GetBytes(sPostData)

        Dim sUrl As String = "http://license.example/html/ProgramRegist/loginProcess.php"
        Web1.Navigate(sUrl, Nothing, bPostData, sHeader)
    End Sub

    Private Function GetParmData(ByVal sParam As String, ByVal sKey As String) As String
        ' Reads the value of "key=" from semicolon-separated text, taking the first occurrence.
        ' Example: for "a=1;ret=2;x=3" and key "ret", iStart is 4, iEnd is 9, iPos is 8 and iLen
        ' is 1, which gives "2". A missing key gives "", and a value with no trailing ";" runs to
        ' the end of the text.
        Dim iStart As Integer = sParam.IndexOf(sKey & "=")
        If iStart = -1 Then Return ""

        Dim iEnd As Integer = sParam.IndexOf(";", iStart + 1)
        If iEnd = -1 Then iEnd = sParam.Length

        Dim iPos As Integer = iStart + sKey.Length + 1
        Dim iLen As Integer = iEnd - iPos
        Return sParam.Substring(iPos, iLen)
    End Function

    Private Function ReadFileCertification() As Boolean
        ' Checks the saved offline file in this order: marker and app code, then PCID against this
        ' PC's IDs, then OFFDATE and the licence end date. Any failure returns False before
        ' g_bDemoUse and g_bOfflineReg are set.
        If Not System.IO.File.Exists(g_sAppPath & "\mjce.dat") Then Return False

        Dim sr As System.IO.StreamReader = System.IO.File.OpenText(g_sAppPath & "\mjce.dat")
        ' The file's lines are rejoined with CrLf before decrypting.
        Dim sText As String = sr.ReadLine()
        While sr.Peek() <> -1
            sText = sText & ControlChars.CrLf & sr.ReadLine()
        End While
        sr.Close()

        Dim sData As String = Crypto.DecryptDES(sText, gCryptoKey)
        Dim sValue As String = GetParmData(sData, "elvevanCert")
        If sValue <> "8680" Then Return False

        sValue = GetParmData(sData, "APPID")
        If sValue <> Format(50, "000") Then Return False

        sValue = GetParmData(sData, "PCID")
        Dim bRetry As Boolean
        Dim sMyPcIDs As String = String.Empty
        ' An earlier search may have left the index past 0, so it restarts at entry 0 and the loop
        ' can walk the whole list; -1 and 0 are left as they are.
        If m_iMyPcIndex > 0 Then
            m_iMyPcIndex = 0
            m_sMyPCID = GetMyPcID(m_iMyPcIndex)
        End If
        ' Tries each candidate ID: from -1 it moves to index 0, then up to the last MAC. Each ID
        ' that failed is added to sMyPcIDs for the message. The loop gives up when the list runs
        ' out or GetMyPcID returns empty.
        Do While sValue <> m_sMyPCID
            sMyPcIDs = sMyPcIDs & m_sMyPCID & ControlChars.CrLf
            bRetry = False
            If m_iMyPcIndex = -1 OrElse (m_sMyPcMacs IsNot Nothing AndAlso m_iMyPcIndex < m_sMyPcMacs.Length - 1) Then
                m_sMyPCID = GetMyPcID(m_iMyPcIndex + 1)
                If m_sMyPCID <> String.Empty Then
                    bRetry = True
                End If
            End If
            If Not bRetry Then
                MessageBox.Show("하드웨어 정보가 일치하지 않습니다.(오프라인 인증)" & ControlChars.CrLf & "인증정보: " & sValue & ControlChars.CrLf & "내컴퓨터: " & sMyPcIDs)
                Return False
            End If
        Loop

        sValue = GetParmData(sData, "OFFDATE")
        If Not IsDate(sValue) Then Return False

        ' Dates are compared as "yyyy-MM-dd" text, which sorts in date order;
        ' WriteFileCertification writes OFFDATE in that form.
        If sValue < Now.ToString("yyyy-MM-dd") Then
            MessageBox.Show("[오프라인 인증] 만료일이 지났습니다." & ControlChars.CrLf & ControlChars.CrLf & "인증 만료일: " & sValue)
            Return False
        End If
        ' Fewer than 10 days left only raises a warning; the check still passes.
        If sValue < Now.AddDays(10).ToString("yyyy-MM-dd") Then
            MessageBox.Show("[오프라인 인증] 만료일이 얼마 남지 않았습니다." & ControlChars.CrLf & _
                            "인터넷이 연결된 상태에서 시작시 새 인증정보로 갱신됩니다." & ControlChars.CrLf & _
                            "※ 만료일이 지나면 프로그램 사용이 중단됩니다." & ControlChars.CrLf & ControlChars.CrLf & _
                            "인증 만료일: " & sValue)
        End If
        lblOffDate.Text = "기한: " & sValue
        lblOffDate.Visible = True

        sValue = GetParmData(sData, "edate")
        ' This is also a text comparison. An empty edate sorts before any date string, so it fails
        ' here.
        If sValue < Now.ToString("yyyy-MM-dd") Then
            MessageBox.Show("정품 사용기한이 만료되었습니다.(오프라인 인증)")
            Return False
        End If

        sValue = GetParmData(sData, "pdaL")
        ' pdaL is optional. An unparsable value shows error 10 and TryParse leaves g_iPDALicense
        ' at 0, but the check still succeeds.
        If sValue <> "" AndAlso Not Integer.TryParse(sValue, g_iPDALicense) Then
            MessageBox.Show("인증확인 오류-10")
        End If

        g_bDemoUse = False
        g_bOfflineReg = True
        Return True
    End Function

    ' 영구 오프라인 인증: the code from frmOffLinePermanent must carry this PC's ID (one of its MAC
    ' addresses and the drive serial number, as GetMyPcID makes it).
    Private Function OffLinePermanentCheck() As Boolean
        ' The first 12 characters of PCID are taken as the MAC and the rest must equal
        ' m_sDriveSerialNumber. That serial is filled only by GetMyPcID, which Load calls first.
        ' An empty or undecryptable setting fails at the marker check.
        Dim sData As String = Crypto.DecryptDES(GetLocalSetting("Login_OffLinePermanent", ""), gCryptoKey)
        If GetParmData(sData, "elvevanCert") <> "8680" Then Return False
        If GetParmData(sData, "APPID") <> Format(50, "000") Then Return False

        Dim sValue As String = GetParmData(sData, "PCID")
        Dim pc As New MyPC
        If sValue.Length <= 12 OrElse sValue.Substring(12) <> m_sDriveSerialNumber Then Return False
        Return pc.IsExistMacAddress(sValue.Substring(0, 12))
    End Function

    Private Sub WriteFileCertification(ByVal sData As String)
        Dim sEncData, sOffDate, sEDate As String

        ' The offline period is three months from today, cut back to edate when edate parses and
        ' is earlier.
        sOffDate = Now.AddMonths(3).ToString("yyyy-MM-dd")
        sEDate = GetParmData(sData, "edate")
        If IsDate(sEDate) AndAlso sOffDate > sEDate Then
            sOffDate = sEDate
        End If

        ' The header fields come before the server's document. GetParmData takes the first match,
        ' so these values win over any same-named keys inside sData. The file is overwritten.
        sEncData = Crypto.EncryptDES("elvevanCert=8680" & ";APPID=" & Format(50, "000") & ";PCID=" & m_sMyPCID & ";OFFDATE=" & sOffDate & ";" & sData, gCryptoKey)
        Dim sw As System.IO.StreamWriter = System.IO.File.CreateText(g_sAppPath & "\mjce.dat")
        sw.Write(sEncData)
        sw.Close()

        chkOffLineCert.Visible = True
    End Sub

    Private Sub Web1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles Web1.DocumentCompleted
        ' Events are ignored until the browser reports Complete.
        If Web1.ReadyState <> WebBrowserReadyState.Complete Then Exit Sub

        Dim sDoc As String = Web1.DocumentText
        Dim sRet As String = GetParmData(sDoc, "ret")
        ' A "2" ends the search at once. Otherwise the results are ranked: "1" always replaces the
        ' stored one, "0" replaces anything but "1", and any other value is kept only if nothing
        ' is stored yet. Then the next MAC is posted.
        If sRet = "2" Then
            m_sLastWebResult = sRet
            m_sLastWebDoc = sDoc
        Else
            If sRet = "1" Then
                m_sLastWebResult = sRet
                m_sLastWebDoc = sDoc
            ElseIf sRet = "0" AndAlso m_sLastWebResult <> "1" Then
                m_sLastWebResult = sRet
                m_sLastWebDoc = sDoc
            ElseIf m_sLastWebResult = String.Empty Then
                m_sLastWebResult = sRet
                m_sLastWebDoc = sDoc
            End If

            ' The index can leave -1 only through an indexed GetMyPcID call, which fills
            ' m_sMyPcMacs, so the list exists by the time it is read here.
            If m_iMyPcIndex = -1 OrElse m_iMyPcIndex < m_sMyPcMacs.Length - 1 Then
                m_sMyPCID = GetMyPcID(m_iMyPcIndex + 1)
                If m_sMyPCID <> String.Empty Then
                    WebNavigate()
                    Exit Sub
                End If
            End If
        End If

        ' A stored permanent offline code is checked whenever the online search ended without a
        ' "2".
        If m_sLastWebResult <> "2" AndAlso OffLinePermanentCheck() Then
            g_bDemoUse = False
            g_bOfflinePerReg = True
            InputEnable()
            Exit Sub
        End If

        Select Case m_sLastWebResult
            ' Whether or not the user opens the registration dialog, the form closes, and
            ' FormClosing shuts the program down.
            Case "0"
                If MyYesNo("데모버전 사용기간이 만료되었습니다!" & ControlChars.CrLf & ControlChars.CrLf & _
                           "정품등록을 하시겠습니까?" & ControlChars.CrLf & ControlChars.CrLf & _
                           "구매문의: 02-555-0100" & ControlChars.CrLf & _
                           "(PC ID: ****" & m_sMyPCID.Substring(16) & ")", "데모기간 만료", False) = DialogResult.Yes Then
                    Using f As New frmRegistration
                        f.ShowDialog()
                    End Using
                End If
                Me.Close()
                Exit Sub
            Case "1"
                ' A demo still in its period shows the end date from the stored page and enables
                ' login.
                lblDemo.Text = "데모버전 사용기한: " & GetParmData(m_sLastWebDoc, "edate")
                lblDemo.Visible = True
            Case "2"
                ' A licensed result writes a fresh offline file, so later offline starts work, and
                ' remembers the MAC that succeeded. A bad pdaL sets the licence count to 0.
                g_bDemoUse = False
                Dim sPdaL As String = GetParmData(m_sLastWebDoc, "pdaL")
                If sPdaL <> "" Then
                    Try
                        g_iPDALicense = CInt(sPdaL)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "인증확인 오류")
                        g_iPDALicense = 0
                    End Try
                End If
                WriteFileCertification(m_sLastWebDoc)
                SetLocalSetting("LastSuccMac", m_sLastPcMac)
            Case Else
                ' With no usable answer, the remembered MAC is cleared, the helper is started if
                ' present, and the saved offline file is tried. If that file also fails, the input
                ' panel stays hidden.
                SetLocalSetting("LastSuccMac", String.Empty)
                If System.IO.File.Exists(g_sAppPath & "\AppAssistNet.exe") Then
                    Process.Start(g_sAppPath & "\AppAssistNet.exe", "/inst;p=" & CStr(50) & ";e=" & System.IO.Path.GetFileName(Application.ExecutablePath))
                End If
                If Not ReadFileCertification() Then
                    MyWarning("인터넷을 통한 인증확인에 실패하였습니다." & ControlChars.CrLf & ControlChars.CrLf & _
                              "인터넷이 정상적인지 확인바랍니다." & ControlChars.CrLf & ControlChars.CrLf & _
                              "오류정보: " & m_sLastWebDoc.Substring(0, Math.Min(20, m_sLastWebDoc.Length)), "")
                    Exit Sub
                End If
        End Select

        ' Reached for "1", for "2", and for the fallback when the offline file passes.
        InputEnable()
    End Sub

    Private Sub InputEnable()
        ' Hides the wait label, shows the input panel and focuses the ID box when it is empty,
        ' otherwise the password box.
        lblWait.Visible = False
        pnlInput.Visible = True
        If txtUserID.Text = "" Then
            txtUserID.Select()
        Else
            txtPassword.Select()
        End If
    End Sub

    Private Sub btnReCert_Click(sender As System.Object, e As System.EventArgs) Handles btnReCert.Click
    End Sub

    Private Sub chkOffLineCert_Click(sender As Object, e As System.EventArgs) Handles chkOffLineCert.Click
        ' Load reads this setting and FrmLogin_Shown runs once, so the change takes effect at the
        ' next start.
        SetLocalSetting("Login_OffLine", CStr(chkOffLineCert.Checked))

        If chkOffLineCert.Checked = True Then
            MyMsg("오프라인 인증이란?" & ControlChars.CrLf & ControlChars.CrLf & _
                  "인터넷이 안 되는 환경에서 프로그램을 사용하기 위한 인증시스템입니다." & ControlChars.CrLf & ControlChars.CrLf & _
                  "최초 1회 인터넷을 통한 인증정보를 내컴퓨터에 저장하여 3개월간 인터넷없이 사용가능하며," & ControlChars.CrLf & ControlChars.CrLf & _
                  "만료되기 전에 다시 인터넷을 통한 실시간 인증을 하면 [오프라인 인증]기한이 연장됩니다." & ControlChars.CrLf & ControlChars.CrLf & _
                  "즉, 3개월마다 한번씩 인터넷을 연결하여 인증정보를 갱신하는 방식입니다.", "")
        End If
    End Sub

    Private Sub FrmLogin_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDoubleClick
        ' A right-button double-click on the form toggles the permanent-offline button.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If btnOffLinePermi.Visible Then btnOffLinePermi.Visible = False Else btnOffLinePermi.Visible = True
        End If
    End Sub
    Private Sub btnOffLinePermi_Click(sender As Object, e As System.EventArgs) Handles btnOffLinePermi.Click
        ' If a valid permanent code is already stored, nothing happens. Otherwise the dialog is
        ' shown and the form closes without setting Yes, so the program shuts down.
        If OffLinePermanentCheck() Then Exit Sub

        Dim f As New frmOffLinePermanent
        f.ShowDialog(Me)
        f.Dispose()

        Me.Close()
    End Sub

End Class
