' Backs up and restores the application's main database file, dbMain.db under the DBS folder, by
' copying whole files to and from a chosen backup folder. On load, the form resolves that folder,
' creates it if needed and lists its .db files; choosing another folder saves the path and
' refreshes the list. Backup copies dbMain.db out. Restore first closes other forms and the
' database, keeps a safety copy, then copies the selected file back and reopens the database.
Imports System.IO

Public Class frmDataBackup

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub InitControls()
        ' An empty setting falls back to the DBS\DataBackup folder under the application path; the
        ' fallback is not saved, only a folder picked through the dialog is.
        Dim sBackupPath As String = GetLocalSetting("DataBackupPath", "")
        If sBackupPath = "" Then
            sBackupPath = g_sAppPath & "\DBS\DataBackup"
        End If
        Me.txtBackupPath.Text = sBackupPath

        ' The folder must exist before ShowFiles, because Directory.GetFiles throws on a missing
        ' directory.
        If Directory.Exists(sBackupPath) = False Then
            Directory.CreateDirectory(sBackupPath)
        End If
        Me.FolderBrowserDialog1.SelectedPath = Me.txtBackupPath.Text

        ShowFiles()
    End Sub

    Private Sub frmDataBackup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Forms.frmMain.Icon

        InitControls()
    End Sub

    Private Sub btnFolderFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolderFind.Click
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtBackupPath.Text = FolderBrowserDialog1.SelectedPath
            SetLocalSetting("DataBackupPath", txtBackupPath.Text)
            ShowFiles()
        End If
    End Sub

    Private Sub ShowFiles()
        Dim sFolder As String = Me.txtBackupPath.Text
        Me.lstFiles.Items.Clear()

        ' Only the top level of the folder is searched, and only files matching *.db.
        Dim arList() As String = Directory.GetFiles(sFolder, "*.db")
        Dim sFileName As String
        For i As Integer = 0 To arList.Length - 1

            ' Keeps the file name alone: C:\B\AMS-x.db shows as AMS-x.db, and so does B\DataBackup/AMS-x.db,
            ' as Mono gives it.
            sFileName = Path.GetFileName(arList(i))
            Me.lstFiles.Items.Add(sFileName)
        Next

    End Sub


    Private Sub btnBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackup.Click

        '소스파일
        Dim sSourcePath As String = g_sAppPath & "\DBS\dbMain.db"
        Dim sTargetPath As String
        Dim sTargetFile As String

        ' The name keeps only the hour (format yyyy-MM-dd_HH), so a second backup within the same
        ' hour overwrites the first, since Copy is called with overwrite True.
        sTargetFile = "AMS-" & Now.ToString("yyyy-MM-dd_HH") & ".db"
        sTargetPath = txtBackupPath.Text & "\" & sTargetFile


        Try
            File.Copy(sSourcePath, sTargetPath, True)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "백업오류")
            Return
        End Try

        MyMsg("백업이 완료되었습니다." & vbCrLf & vbCrLf & sTargetFile, "")

        ShowFiles()
    End Sub

    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        If Me.lstFiles.SelectedIndex < 0 Then
            MyMsg("먼저 복원할 파일을 선택하세요.", "")
            Return
        End If

        If MyYesNo("선택된 파일로 복원하시겠습니까?", "복원", False) = Windows.Forms.DialogResult.No Then
            Return
        End If

        ' Restore stops here if CloseAllForms returns False, before the database is touched.
        If CloseAllForms(Me.Name) = False Then Return

        ' The database is closed before its file is copied over; each exit path below calls
        ' MainDBOpen to reopen it.
        gDB.DBClose(True)

        '현재파일 백업후 복원(만일을 대비하여..)
        Dim sSourcePath As String = g_sAppPath & "\DBS\dbMain.db"
        Dim sTargetPath As String
        Dim sTargetFile As String
        ' Seconds are included so repeated restores keep separate safety copies.
        sTargetFile = "dbMain-" & Now.ToString("yyyy-MM-dd_HHmmss") & "-backup(before restore).db"
        sTargetPath = g_sAppPath & "\DBS\" & sTargetFile
        Try
            File.Copy(sSourcePath, sTargetPath, True)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "복원 오류")
            MainDBOpen()
            Return
        End Try

        ' lstFiles.Text is the selected file name, which is joined to the backup folder to form
        ' the source path.
        sTargetFile = Me.lstFiles.Text
        sSourcePath = txtBackupPath.Text & "\" & sTargetFile
        sTargetPath = g_sAppPath & "\DBS\dbMain.db"
        Try
            File.Copy(sSourcePath, sTargetPath, True)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "복원 오류")
            MainDBOpen()
            Return
        End Try

        MyMsg("복원이 완료되었습니다.", "")
        MainDBOpen()
    End Sub
End Class
