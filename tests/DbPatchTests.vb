Imports AMS

Public Class DbPatchTests
    Inherits TestApp

    ''' <summary>
    ''' A minimal version 1 database with one row in each table that the patches change.
    ''' </summary>
    Private Const V1 As String = "CREATE TABLE dbversion (dbid VARCHAR(10), ver INTEGER, rgster VARCHAR(50));" &
        "CREATE TABLE assets (code INTEGER PRIMARY KEY, assetname VARCHAR(100));" &
        "CREATE TABLE pda_regist (code INTEGER PRIMARY KEY, device_id VARCHAR(100));" &
        "CREATE TABLE stocktaking_m (code INTEGER PRIMARY KEY, regdate VARCHAR(10));" &
        "INSERT INTO assets VALUES (1, 'PC'); INSERT INTO pda_regist VALUES (1, 'PDA-1');" &
        "INSERT INTO stocktaking_m VALUES (1, '2026-12-01');"

    Public Sub New()
        ' False leaves the folder without a database, so each test builds its own.
        MyBase.New(False)
    End Sub

    Private Function Version() As Object
        ' Reads through the test's own connection, not gDB.
        Return Sql("SELECT MAX(ver) FROM dbversion WHERE dbid='main'")
    End Function

    <Fact>
    Public Sub Version1_AnsweredYes_EndsAtVersion6()
        Sql(V1 & "INSERT INTO dbversion VALUES ('main', 1, '');")
        ' Yes answers the prompt that asks whether to update the database.
        Answer(DialogResult.Yes)

        Assert.True(AppInit1())
        ' The app's connection is closed before the test reads the file through its own
        ' connection.
        gDB.DBClose(True)
        Assert.Single(Seen)
        ' Skip(2) passes over code and assetname from V1; the four user fields must come after
        ' them.
        Assert.Equal({"ufield5", "ufield6", "ufield7", "ufield8"}, Columns("assets").Skip(2))
        Assert.Equal(1L, Sql("SELECT reg_status FROM pda_regist WHERE count = 1"))
        ' 38 and 21 are the column counts that MakeVersion5 gives a version 5 database.
        Assert.Equal(38, Columns("assets_log").Count)
        Assert.Equal(21, Columns("stocktaking_log").Count)
        Assert.Equal({"pda_inout", "pda_outtime", "pda_intime"}, Columns("stocktaking_m").Skip(2))
        Assert.Equal(0L, Sql("SELECT COUNT(*) FROM pda_regist_history"))
        Assert.Equal(6L, Version())
        ' A 'main_1' row names a computer that is updating; after a finished update none is left.
        Assert.Equal(0L, Sql("SELECT COUNT(*) FROM dbversion WHERE dbid='main_1'"))
    End Sub

    ''' <summary>A version 5 database whose assets_log has this many columns, with one row in each log.</summary>
    Private Sub MakeVersion5(ByVal nAssetsLogColumns As Integer)
        ' cols(n) gives c2 through cn, which is n - 1 columns, so with code the table has n
        ' columns. For example, cols(38) gives c2..c38, 37 columns plus code, 38 in all.
        Dim cols = Function(n As Integer) String.Join(",", Enumerable.Range(2, n - 1).Select(Function(i) "c" & i & " DEFAULT 0"))
        Sql("CREATE TABLE dbversion (dbid VARCHAR(10), ver INTEGER, rgster VARCHAR(50));" &
            "INSERT INTO dbversion VALUES ('main', 5, '');" &
            "CREATE TABLE assets_log (code INTEGER PRIMARY KEY AUTOINCREMENT," & cols(nAssetsLogColumns) & ");" &
            "CREATE TABLE stocktaking_log (code INTEGER PRIMARY KEY AUTOINCREMENT," & cols(21) & ");" &
            "INSERT INTO assets_log (code, c3) VALUES (7, 'PC');" &
            "INSERT INTO stocktaking_log (code, c4) VALUES (9, '2026-12-01');")
        Answer(DialogResult.Yes)
    End Sub

    <Fact>
    Public Sub Version5_Rebuild_KeepsLogRows()
        ' With 38 columns the layout matches the rebuilt log, so the rebuild is expected to
        ' succeed.
        MakeVersion5(38)

        Assert.True(AppInit1())
        gDB.DBClose(True)
        ' The value placed in c3 is expected back as assetname, and the one in c4 as regdate.
        Assert.Equal("PC", Sql("SELECT assetname FROM assets_log WHERE code = 7"))
        Assert.Equal("2026-12-01", Sql("SELECT regdate FROM stocktaking_log WHERE code = 9"))
        Assert.Equal(6L, Version())
    End Sub

    <Fact>
    Public Sub NewerVersion_AnsweredNo_OrAnotherUpdater_LeaveTheDatabase()
        ' Version 7 is newer than this program's 6; OK dismisses the warning, and AppInit1 fails.
        Sql(V1 & "INSERT INTO dbversion VALUES ('main', 7, '');")
        Answer(DialogResult.OK)
        Assert.False(AppInit1())
        Assert.Contains("버전이 높아", Seen.Last())
        Assert.Equal(7L, Version())

        Sql("UPDATE dbversion SET ver = 1")
        ' No declines the update prompt, which also makes AppInit1 fail.
        Answer(DialogResult.No)
        Assert.False(AppInit1())

        ' A 'main_1' row registered by PC-2 marks an update in progress elsewhere. Yes to the
        ' prompt is followed by the box that names that computer.
        Sql("INSERT INTO dbversion VALUES ('main_1', 6, 'PC-2')")
        Answer(DialogResult.Yes, DialogResult.OK)
        Assert.False(AppInit1())
        Assert.Contains("[PC-2]컴퓨터에서 DB 업데이트를 진행중입니다.", Seen.Last())

        gDB.DBClose(True)
        ' There are four boxes: the newer-version warning, two update prompts and the in-progress
        ' message.
        Assert.Equal(4, Seen.Count)
        ' Still only the two V1 columns: none of the three refusals changed the schema.
        Assert.Equal(2, Columns("assets").Count)
        Assert.Equal(1L, Version())
    End Sub

    <Fact>
    Public Sub FailingStep_GivesFalseAndKeepsTheOldVersion()
        ' Renaming assets to other makes a patch step that alters assets fail partway through.
        Sql(V1.Replace("CREATE TABLE assets ", "CREATE TABLE other ").Replace("INSERT INTO assets ", "INSERT INTO other ") &
            "INSERT INTO dbversion VALUES ('main', 1, '');")
        Answer(DialogResult.Yes)

        Assert.False(AppInit1())
        gDB.DBClose(True)
        Assert.Equal(1L, Version())
        ' The failed update removes its own 'main_1' marker as well.
        Assert.Equal(0L, Sql("SELECT COUNT(*) FROM dbversion WHERE dbid='main_1'"))
    End Sub

    <Fact>
    Public Sub Version5_FailingCopy_KeepsTheOldLogTables()
        ' 37 columns, one fewer than expected, so the copy into the rebuilt table fails. The old
        ' tables and version 5 must survive.
        MakeVersion5(37)

        Assert.False(AppInit1())
        gDB.DBClose(True)
        Assert.Equal("PC", Sql("SELECT c3 FROM assets_log WHERE code = 7"))
        Assert.Equal("2026-12-01", Sql("SELECT c4 FROM stocktaking_log WHERE code = 9"))
        Assert.Equal(5L, Version())
    End Sub
End Class
