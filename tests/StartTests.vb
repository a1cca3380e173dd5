Imports AMS

Public Class StartTests
    Inherits TestApp

    <Fact>
    Public Sub AppInit1_OpensTheEncryptedDatabaseAndPassesTheVersionCheck()
        Assert.True(AppInit1())
        ' The shipped schema is already at version 6, so AppInit1 opens it with no prompt.
        Assert.Equal(6L, gDB.ExecuteScalar("SELECT MAX(ver) FROM dbversion WHERE dbid='main'"))
        Assert.Empty(Seen)
    End Sub

    <Fact>
    Public Sub AppInit1_WithoutDatabase_WarnsAndFails()
        ' Without the database file, AppInit1 must warn once and fail.
        File.Delete(DbFile)
        Answer(DialogResult.OK)

        Assert.False(AppInit1())
        Assert.Contains("DB를 찾을 수 없습니다.", Assert.Single(Seen))
    End Sub
End Class
