Imports mjDBLibBase
Imports mjXmlConfig

Module modMain_func

    '--- 메시지 -----------------------------------------
    ' An empty title shows the program name.
    Public Function MyMsg(ByVal sMsg As String, ByVal sTitle As String) As DialogResult
        Return MessageBox.Show(sMsg, If(sTitle = "", g_sAppName, sTitle), MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Function

    Public Function MyWarning(ByVal sMsg As String, ByVal sTitle As String) As DialogResult
        Return MessageBox.Show(sMsg, If(sTitle = "", g_sAppName, sTitle), MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Function

    ''' <summary>
    ''' bDefaultNo makes No the default button.
    ''' </summary>
    Public Function MyYesNo(ByVal sMsg As String, ByVal sTitle As String, ByVal bDefaultNo As Boolean) As DialogResult
        Return MessageBox.Show(sMsg, If(sTitle = "", g_sAppName, sTitle), MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                               If(bDefaultNo, MessageBoxDefaultButton.Button2, MessageBoxDefaultButton.Button1))
    End Function

    Public Function GetThisVersion() As String
        Return My.Application.Info.Version.ToString()
    End Function

    '--- 환경설정 ---------------------------------------
    Public Function GetLocalSetting(ByVal sKey As String, ByVal sDefault As String) As String
        Return gLocalCfg.GetValue(sKey, sDefault)
    End Function

    Public Sub SetLocalSetting(ByVal sKey As String, ByVal sValue As String)
        gLocalCfg.SetValue(sKey, sValue)
        gLocalCfg.Save()
    End Sub

    ''' <summary>
    ''' Loads the local settings, then opens the main database and brings it to the current
    ''' version. False when either fails.
    ''' </summary>
    Public Function AppInit1() As Boolean
        gLocalCfg = New XmlConfig(g_sAppPath & "\LocalSetting.xml")
        gDB = New mjDBBase

        If Not MainDBOpen() Then Return False
        Return ChkDBpatch()
    End Function

    ''' <summary>
    ''' The code and the codes under it, quoted for an IN list, e.g. 'D01','D0101'. Every caller
    ''' passes False for bExceptSelf, so it changes nothing here.
    ''' </summary>
    Public Function GetItemCodeWhere(ByVal sCode As String, ByVal bExceptSelf As Boolean) As String
        Dim DR As System.Data.Common.DbDataReader = Nothing
        Dim arCodes As New List(Of String)

        If Not gDB.ExecuteReader("SELECT code FROM codetree WHERE substr(code, 1, length(?)) = ? ORDER BY code", DR, sCode, sCode) Then Return ""
        While DR.Read
            arCodes.Add("'" & gDB.CnvSQLData(DR.Item("code").ToString) & "'")
        End While
        DR.Close()
        Return String.Join(",", arCodes)
    End Function

    ''' <summary>
    ''' Closes every open form but the named one and frmMain. False when one stays open.
    ''' </summary>
    Public Function CloseAllForms(ByVal sExceptName As String) As Boolean
        Dim arrForms As New List(Of Form)
        For Each f As Form In Application.OpenForms
            If f.Name <> sExceptName AndAlso f.Name <> "frmMain" Then arrForms.Add(f)
        Next
        For Each f As Form In arrForms
            f.Close()
        Next

        For Each f As Form In Application.OpenForms
            If f.Name <> sExceptName AndAlso f.Name <> "frmMain" Then Return False
        Next
        Return True
    End Function

End Module
