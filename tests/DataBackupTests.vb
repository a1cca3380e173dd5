Imports AMS

Public Class DataBackupTests
    Inherits TestApp

    ''' <summary>
    ''' Each test starts from the shipped schema database, opened through AppInit1 as at startup.
    ''' </summary>
    Private Function ShowBackup() As frmDataBackup
        Assert.True(AppInit1())
        Dim f As New frmDataBackup
        f.Show()
        Return f
    End Function

    Private Function BeforeRestoreCopies() As String()
        ' Restore leaves a copy of the replaced database in DBS under this suffix.
        Return Directory.GetFiles(Path.Combine(AppDir, "DBS"), "*backup(before restore).db")
    End Function

    <Fact>
    Public Sub Backup_ThenRestore_PutsTheBackupInPlace()
        Dim f As frmDataBackup = ShowBackup()
        ' The name is built from the current date and hour before the click, so it matches a
        ' backup made within the same hour.
        Dim sName As String = "AMS-" & Now.ToString("yyyy-MM-dd_HH") & ".db"
        Answer(DialogResult.OK)
        f.btnBackup.PerformClick()

        Assert.True(File.Exists(Path.Combine(AppDir, "DBS", "DataBackup", sName)))
        Assert.Equal(sName, Assert.Single(f.lstFiles.Items.Cast(Of String)))

        ' This row goes in after the backup, so a real restore must remove it.
        gDB.ExecuteNonQuery("INSERT INTO codetree (code, cdname) VALUES ('D02', '영업부')")
        f.lstFiles.SelectedIndex = 0
        ' Yes confirms the restore, and OK dismisses its result message.
        Answer(DialogResult.Yes, DialogResult.OK)
        f.btnRestore.PerformClick()

        ' There are three boxes: the backup's message, the confirmation and the restore result.
        Assert.Equal(3, Seen.Count)
        Assert.Single(BeforeRestoreCopies())
        ' SQLite returns COUNT(*) as Int64, so the expected value is a Long.
        Assert.Equal(0L, gDB.ExecuteScalar("SELECT COUNT(*) FROM codetree WHERE code = 'D02'"))
    End Sub

    <Fact>
    Public Sub Restore_WithNothingSelected_SaysSoAndChangesNothing()
        Dim f As frmDataBackup = ShowBackup()
        ' A byte-for-byte copy proves the restore left the database file untouched.
        Dim before As Byte() = File.ReadAllBytes(DbFile)
        Answer(DialogResult.OK)
        f.btnRestore.PerformClick()

        Assert.Contains("먼저 복원할 파일을 선택하세요.", Assert.Single(Seen))
        Assert.Empty(BeforeRestoreCopies())
        Assert.Equal(before, File.ReadAllBytes(DbFile))
    End Sub

    <Fact>
    Public Sub Restore_OfAFileGoneMissing_ReopensTheDatabase()
        Dim f As frmDataBackup = ShowBackup()
        Answer(DialogResult.OK)
        f.btnBackup.PerformClick()
        ' The file is deleted but its entry stays in lstFiles, so the restore is attempted on a
        ' path that no longer exists.
        File.Delete(Path.Combine(AppDir, "DBS", "DataBackup", f.lstFiles.Items(0)))
        f.lstFiles.SelectedIndex = 0
        Answer(DialogResult.Yes, DialogResult.OK)
        f.btnRestore.PerformClick()

        ' Seen entries read "type|title|message", so this matches the title of the restore's error
        ' box.
        Assert.Contains("|복원 오류|", Seen.Last())
        ' The ADMIN row of the shipped database can still be queried, so gDB is open again after
        ' the failure.
        Assert.Equal(1L, gDB.ExecuteScalar("SELECT COUNT(*) FROM local_user WHERE loginid = 'ADMIN'"))
    End Sub
End Class
