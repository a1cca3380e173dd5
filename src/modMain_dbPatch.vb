' Checks the main database's schema version against 6, the version this code works with, and
' upgrades older databases in place once the user agrees. ChkDBpatch reads the newest 'main' row
' of dbversion. An equal version passes, a higher one is refused, and a lower one leads to a
' guarded upgrade. The guard is a 'main_1' row that holds the computer name; it is written before
' patching, turned into a 'main' row on success, or deleted on failure. Patching then runs the
' Patch_vN steps in ascending order, each only for databases older than N, and every statement
' goes through gDB.
Imports System.Windows.Forms

Imports mjDBLibBase

Module modMain_dbPatch
    ''' <summary>
    ''' Returns True only when the database ends at version 6, either already there or upgraded now.
    ''' It returns False for a newer database, a declined upgrade, an upgrade another computer has
    ''' already marked, or any failed step.
    ''' </summary>
    Public Function ChkDBpatch() As Boolean
        Dim rtn As Boolean = False
        ' MAX picks the newest version when several 'main' rows exist, which happens because each
        ' finished upgrade leaves its own 'main' row behind.
        Dim sSql As String = "SELECT MAX(ver) FROM dbversion WHERE dbid='main'"
        Dim nCurVer As Integer = gDB.ExecuteScalar(sSql)
        If nCurVer = 6 Then
            rtn = True
        ElseIf nCurVer > 6 Then
            MyWarning("접속중인 데이터베이스의 버전이 높아 현재버전과 호환되지 않습니다." & ControlChars.CrLf & ControlChars.CrLf & _
                    "상위버전의 프로그램을 재설치하시기 바랍니다." & ControlChars.CrLf & ControlChars.CrLf & _
                    "▶설치 된 DB버전:" & nCurVer & ControlChars.CrLf & _
                    "▶사용가능 DB버전:" & 6 & ControlChars.CrLf & ControlChars.CrLf & _
                    "문의전화: 1500-0000 Example 고객지원실", "자산관리Pro v" & GetThisVersion())
            rtn = False
        Else
            ' Below version 6 the upgrade runs only after the user answers yes; answering No
            ' returns False and leaves the database untouched.
            If MyYesNo("▣▣▣ DB구조 업데이트 ▣▣▣" & ControlChars.CrLf & ControlChars.CrLf & _
                 "설치된 DB보다 높은 버전의 프로그램을 실행하였습니다." & ControlChars.CrLf & ControlChars.CrLf & _
                 "DB를 업데이트하거나, 호환되는 하위버전 프로그램을 재설치하셔야 합니다." & ControlChars.CrLf & ControlChars.CrLf & _
                 "▶설치 된 DB버전:" & nCurVer & ControlChars.CrLf & _
                 "▶업데이트 DB버전:" & 6 & ControlChars.CrLf & ControlChars.CrLf & _
                 "지금 DB를 업데이트하시겠습니까?", "자산관리Pro v" & GetThisVersion(), False) = DialogResult.No Then
                rtn = False
            Else
                ' A non-empty rgster on a 'main_1' row means an upgrade was started and has not
                ' been finished or cleaned up, so this start stops rather than patching alongside
                ' it.
                Dim sUpdater As String = gDB.ExecuteScalar("SELECT rgster FROM dbversion WHERE dbid='main_1'")
                If sUpdater <> "" Then
                    MyMsg("[" & sUpdater & "]컴퓨터에서 DB 업데이트를 진행중입니다. 잠시후 다시 시작바랍니다.", "")
                    rtn = False
                Else
                    Dim ComputerName As String = ""
                    ' MachineName can throw; the fallback name still lets the marker row be
                    ' written.
                    Try
                        ComputerName = System.Environment.MachineName
                    Catch ex As Exception
                        System.Windows.Forms.MessageBox.Show(ex.Message, "MachineName Error!")
                        ComputerName = "(UnKnown)"
                    End Try

                    ' Doubling single quotes keeps a name with an apostrophe from ending the SQL
                    ' literal early, so PC'1 is written as 'PC''1'.
                    sSql = "INSERT INTO dbversion (dbid,ver,rgster) VALUES ('main_1'," & 6 & ",'" & ComputerName.Replace("'", "''") & "')"
                    ' The marker must exist before any schema change, so zero or negative affected
                    ' rows stops here without patching.
                    If gDB.ExecuteNonQuery(sSql) <= 0 Then
                        MyWarning("DB업데이트 준비중 오류가 발생했습니다.", "")
                        rtn = False
                    Else
                        ' Passing the old version lets Patching run only the steps that version
                        ' lacks.
                        If Patching(nCurVer) = False Then
                            ' Removing the marker lets a later start try the upgrade again.
                            gDB.ExecuteNonQuery("DELETE FROM dbversion WHERE dbid = 'main_1'")
                            rtn = False
                        Else
                            ' Turning the marker into a 'main' row with ver 6 releases the guard
                            ' and makes the next MAX(ver) read 6, so the next start passes
                            ' straight through.
                            sSql = "UPDATE dbversion SET dbid = 'main' WHERE dbid = 'main_1' AND ver = " & 6
                            gDB.ExecuteNonQuery(sSql)

                            rtn = True
                        End If
                    End If
                End If
            End If
        End If
        Return rtn
    End Function

    ''' <summary>
    ''' Applies the steps in ascending order, each guarded by nCurVer &lt; N, and stops at the first
    ''' one that returns False. No step exists for 3, so versions 2 and 3 both start at Patch_v4.
    ''' For example, nCurVer 3 runs v4, v5 and v6, while nCurVer 1 runs all four. Steps that already
    ''' ran before a failure are not undone here.
    ''' </summary>
    Private Function Patching(ByVal nCurVer As Integer) As Boolean
        Dim rtn As Boolean = False

        '버전 2 변경사항 반영
        If nCurVer < 2 Then
            If Patch_v2() = False Then
                rtn = False
                Return rtn
            End If
        End If

        If nCurVer < 4 Then
            If Patch_v4() = False Then
                rtn = False
                Return rtn
            End If
        End If

        If nCurVer < 5 Then
            If Patch_v5() = False Then
                rtn = False
                Return rtn
            End If
        End If

        If nCurVer < 6 Then
            If Patch_v6() = False Then
                rtn = False
                Return rtn
            End If
        End If

        rtn = True
        Return rtn
    End Function
    ''' <summary>
    ''' Adds the string columns ufield5 to ufield8 to assets, each of length 100 with an
    ''' empty-string default. It returns False at the first AddColumn failure, so the columns after
    ''' it are not added.
    ''' </summary>
    Private Function Patch_v2() As Boolean
        Dim rtn As Boolean = False

        If gDB.AddColumn("assets", "ufield5", mjDBBase.enmFieldType.ftString, 100, "''", "DEF_UPDATE") = False Then
            rtn = False
            Return rtn
        End If

        If gDB.AddColumn("assets", "ufield6", mjDBBase.enmFieldType.ftString, 100, "''", "DEF_UPDATE") = False Then
            rtn = False
            Return rtn
        End If

        If gDB.AddColumn("assets", "ufield7", mjDBBase.enmFieldType.ftString, 100, "''", "DEF_UPDATE") = False Then
            rtn = False
            Return rtn
        End If

        If gDB.AddColumn("assets", "ufield8", mjDBBase.enmFieldType.ftString, 100, "''", "DEF_UPDATE") = False Then
            rtn = False
            Return rtn
        End If

        rtn = True
        Return rtn
    End Function

    ''' <summary>
    ''' Adds two integer columns to pda_regist, both defaulting to 1, and creates the
    ''' pda_regist_history table. Only the AddColumn calls can make it return False; the UPDATE and
    ''' CREATE TABLE results do not change the return value.
    ''' </summary>
    Private Function Patch_v4() As Boolean
        Dim rtn As Boolean = False

        If gDB.AddColumn("pda_regist", "reg_status", mjDBBase.enmFieldType.ftInteger, 0, "1", "") = False Then
            rtn = False
            Return rtn
        End If

        If gDB.AddColumn("pda_regist", "count", mjDBBase.enmFieldType.ftInteger, 0, "1", "") = False Then
            rtn = False
            Return rtn
        End If

        ' Sets reg_status to 1 on every existing row, whatever value the new column gave it.
        gDB.ExecuteNonQuery("UPDATE pda_regist SET reg_status = 1")

        ' PDA 인증정보 이력 테이블
        Dim sSql As String

        sSql = "CREATE TABLE pda_regist_history ( "

        sSql += " code INTEGER PRIMARY KEY AUTOINCREMENT, "
        sSql += " device_id VARCHAR(100) NOT NULL DEFAULT '', "
        sSql += " reg_status NOT NULL DEFAULT 1, "
        ' datetime('now','localtime') gives a 19-character 'YYYY-MM-DD HH:MM:SS' string, which is
        ' why registdate is VARCHAR(19).
        sSql += " registdate  VARCHAR(19)   NOT NULL DEFAULT (datetime('now', 'localtime')) )"

        gDB.ExecuteNonQuery(sSql)

        rtn = True
        Return rtn
    End Function

    ''' <summary>
    ''' Creates the assets_log and stocktaking_log change-log tables, then adds the PDA columns to
    ''' stocktaking_m. Only the AddColumn calls can make it return False.
    ''' </summary>
    Private Function Patch_v5() As Boolean
        Dim rtn As Boolean = False

        Dim sSql As String
        ' 자산정보 변경로그 테이블
        sSql = "CREATE TABLE `assets_log` ( "

        ' The column list includes ufield5 to ufield8, the columns Patch_v2 adds to assets,
        ' followed by del_ucode, del_uname and del_datetime.
        sSql += " `code` INTEGER PRIMARY KEY AUTOINCREMENT, "
        sSql += " `assets_code` INTEGER NOT NULL DEFAULT '0', "
        sSql += " `assetname` VARCHAR(100) NOT NULL, "
        sSql += " `modelname` VARCHAR(100) NOT NULL DEFAULT '', "
        sSql += " `serialno` VARCHAR(100) NOT NULL DEFAULT '', "
        sSql += " `spec` VARCHAR(100) NOT NULL DEFAULT '', "
        sSql += " `bcode` VARCHAR(30) NOT NULL DEFAULT '', "
        sSql += " `usestat` INTEGER NOT NULL DEFAULT '0', "
        sSql += " `buydate` VARCHAR(10) NOT NULL DEFAULT '', "
        sSql += " `buyamount` DOUBLE NOT NULL DEFAULT '0', "
        sSql += " `enddate` VARCHAR(10) NOT NULL DEFAULT '', "
        sSql += " `itemcode` VARCHAR(10) NOT NULL, "
        sSql += " `zonecode` VARCHAR(10) NOT NULL, "
        sSql += " `deptcode` VARCHAR(10) NOT NULL, "
        sSql += " `offrcode` VARCHAR(6) NOT NULL DEFAULT '', "
        sSql += " `usercode` VARCHAR(6) NOT NULL DEFAULT '', "
        sSql += " `custcode` VARCHAR(6) NOT NULL DEFAULT '', "
        sSql += " `bigo` VARCHAR(100) NOT NULL DEFAULT '', "
        sSql += " `hidden` INTEGER NOT NULL DEFAULT '0', "
        sSql += " `ufield1` VARCHAR(100) NOT NULL DEFAULT '', "
        sSql += " `ufield2` VARCHAR(100) NOT NULL DEFAULT '', "
        sSql += " `ufield3` VARCHAR(100) NOT NULL DEFAULT '', "
        sSql += " `ufield4` VARCHAR(100) NOT NULL DEFAULT '', "
        sSql += " `reg_ucode` VARCHAR(6) NOT NULL DEFAULT '', "
        sSql += " `frstdttm` VARCHAR(50) NOT NULL DEFAULT '', "
        sSql += " `dep_skip` INTEGER NOT NULL DEFAULT '0', "
        sSql += " `dep_code` INTEGER NOT NULL DEFAULT '0', "
        sSql += " `dep_years` INTEGER NULL DEFAULT NULL, "
        sSql += " `dep_last` DOUBLE NOT NULL DEFAULT '0', "
        sSql += " `dep_rate` DOUBLE NOT NULL DEFAULT '0', "
        sSql += " `dep_amt` DOUBLE NOT NULL DEFAULT '0', "
        sSql += " `ufield5` VARCHAR(100) NOT NULL DEFAULT '', "
        sSql += " `ufield6` VARCHAR(100) NOT NULL DEFAULT '', "
        sSql += " `ufield7` VARCHAR(100) NOT NULL DEFAULT '', "
        sSql += " `ufield8` VARCHAR(100) NOT NULL DEFAULT '', "
        sSql += " `del_ucode` VARCHAR(6) NOT NULL DEFAULT '', "
        sSql += " `del_uname` VARCHAR(10) NOT NULL DEFAULT '', "
        sSql += " `del_datetime` VARCHAR(50) NOT NULL DEFAULT ''"
        sSql += ") "
        gDB.ExecuteNonQuery(sSql)

        ' 실사(재물) 정보 변경로그 테이블
        sSql = "CREATE TABLE `stocktaking_log` ( "

        sSql += " `code` INTEGER PRIMARY KEY AUTOINCREMENT, "
        sSql += " `stock_code` INTEGER NOT NULL DEFAULT '0', "
        sSql += " `asetcode` INTEGER NOT NULL, "
        sSql += " `regdate` VARCHAR(10) NOT NULL, "
        sSql += " `resultm` INTEGER NOT NULL DEFAULT '0', "
        sSql += " `itemcode` VARCHAR(10) NULL DEFAULT NULL, "
        sSql += " `zonecode` VARCHAR(10) NULL DEFAULT NULL, "
        sSql += " `deptcode` VARCHAR(10) NULL DEFAULT NULL, "
        sSql += " `offrcode` VARCHAR(6) NOT NULL DEFAULT '', "
        sSql += " `bigo` VARCHAR(100) NOT NULL DEFAULT '', "
        sSql += " `reg_ucode` VARCHAR(6) NOT NULL DEFAULT '', "
        sSql += " `frstdttm` VARCHAR(50) NOT NULL DEFAULT '', "
        ' 2015.02.18 PDA연동 관련 추가 >>
        sSql += " `pda_inout` INTEGER NOT NULL DEFAULT '0', "
        sSql += " `pda_outtime` VARCHAR(50) NOT NULL DEFAULT '', "
        sSql += " `pda_intime` VARCHAR(50) NOT NULL DEFAULT '', "
        ' <<
        ' 2015.02.20 실사세부자료 관련 추가 >>
        sSql += " `resultd` INTEGER NOT NULL DEFAULT '0', "
        sSql += " `detail_bigo` VARCHAR(100) NOT NULL DEFAULT '', "
        ' <<
        ' 2015.02.27 실사 로그이력 관련 추가 >>
        sSql += " `log_style` VARCHAR(50) NOT NULL DEFAULT '', "
        sSql += " `log_ucode` VARCHAR(6) NOT NULL DEFAULT '', "
        sSql += " `log_uname` VARCHAR(10) NOT NULL DEFAULT '', "
        sSql += " `log_datetime` VARCHAR(50) NOT NULL DEFAULT ''"
        ' <<
        sSql += ") "
        gDB.ExecuteNonQuery(sSql)

        ' The three columns added here have the same names, types and defaults as pda_inout,
        ' pda_outtime and pda_intime in stocktaking_log.
        If gDB.AddColumn("stocktaking_m", "pda_inout", mjDBBase.enmFieldType.ftInteger, 0, "0", "") = False Then
            rtn = False
            Return rtn
        End If
        If gDB.AddColumn("stocktaking_m", "pda_outtime", mjDBBase.enmFieldType.ftString, 50, "''", "") = False Then
            rtn = False
            Return rtn
        End If
        If gDB.AddColumn("stocktaking_m", "pda_intime", mjDBBase.enmFieldType.ftString, 50, "''", "") = False Then
            rtn = False
            Return rtn
        End If

        rtn = True
        Return rtn
    End Function

    ''' <summary>
    ''' Rebuilds both log tables: it creates *_log2 copies, copies the rows, drops the originals and
    ''' renames the copies back. The new definitions keep every column in the same position but give
    ''' a default to columns that had none in Patch_v5. In assets_log these are assetname, itemcode,
    ''' zonecode and deptcode; in stocktaking_log they are asetcode and regdate.
    ''' </summary>
    Private Function Patch_v6() As Boolean
        Dim rtn As Boolean = False

        '--- 자동증가 필드 변경

        Dim sSql As String

        sSql = "CREATE TABLE `assets_log2` ( "
        sSql += " `code` INTEGER PRIMARY KEY AUTOINCREMENT, "
        sSql += " `assets_code` INTEGER NOT NULL DEFAULT '0', "
        sSql += " `assetname` VARCHAR(100) NOT NULL DEFAULT '', "
        sSql += " `modelname` VARCHAR(100) NOT NULL DEFAULT '', "
        sSql += " `serialno` VARCHAR(100) NOT NULL DEFAULT '', "
        sSql += " `spec` VARCHAR(100) NOT NULL DEFAULT '', "
        sSql += " `bcode` VARCHAR(30) NOT NULL DEFAULT '', "
        sSql += " `usestat` INTEGER NOT NULL DEFAULT '0', "
        sSql += " `buydate` VARCHAR(10) NOT NULL DEFAULT '', "
        sSql += " `buyamount` DOUBLE NOT NULL DEFAULT '0', "
        sSql += " `enddate` VARCHAR(10) NOT NULL DEFAULT '', "
        sSql += " `itemcode` VARCHAR(10) NOT NULL DEFAULT '', "
        sSql += " `zonecode` VARCHAR(10) NOT NULL DEFAULT '', "
        sSql += " `deptcode` VARCHAR(10) NOT NULL DEFAULT '', "
        sSql += " `offrcode` VARCHAR(6) NOT NULL DEFAULT '', "
        sSql += " `usercode` VARCHAR(6) NOT NULL DEFAULT '', "
        sSql += " `custcode` VARCHAR(6) NOT NULL DEFAULT '', "
        sSql += " `bigo` VARCHAR(100) NOT NULL DEFAULT '', "
        sSql += " `hidden` INTEGER NOT NULL DEFAULT '0', "
        sSql += " `ufield1` VARCHAR(100) NOT NULL DEFAULT '', "
        sSql += " `ufield2` VARCHAR(100) NOT NULL DEFAULT '', "
        sSql += " `ufield3` VARCHAR(100) NOT NULL DEFAULT '', "
        sSql += " `ufield4` VARCHAR(100) NOT NULL DEFAULT '', "
        sSql += " `reg_ucode` VARCHAR(6) NOT NULL DEFAULT '', "
        sSql += " `frstdttm` VARCHAR(50) NOT NULL DEFAULT '', "
        sSql += " `dep_skip` INTEGER NOT NULL DEFAULT '0', "
        sSql += " `dep_code` INTEGER NOT NULL DEFAULT '0', "
        sSql += " `dep_years` INTEGER NULL DEFAULT NULL, "
        sSql += " `dep_last` DOUBLE NOT NULL DEFAULT '0', "
        sSql += " `dep_rate` DOUBLE NOT NULL DEFAULT '0', "
        sSql += " `dep_amt` DOUBLE NOT NULL DEFAULT '0', "
        sSql += " `ufield5` VARCHAR(100) NOT NULL DEFAULT '', "
        sSql += " `ufield6` VARCHAR(100) NOT NULL DEFAULT '', "
        sSql += " `ufield7` VARCHAR(100) NOT NULL DEFAULT '', "
        sSql += " `ufield8` VARCHAR(100) NOT NULL DEFAULT '', "
        sSql += " `del_ucode` VARCHAR(6) NOT NULL DEFAULT '', "
        sSql += " `del_uname` VARCHAR(10) NOT NULL DEFAULT '', "
        sSql += " `del_datetime` VARCHAR(50) NOT NULL DEFAULT ''"
        sSql += ") "
        gDB.ExecuteNonQuery(sSql)

        ' 실사(재물) 정보 변경로그 테이블
        sSql = "CREATE TABLE `stocktaking_log2` ( "

        sSql += " `code` INTEGER PRIMARY KEY AUTOINCREMENT, "
        sSql += " `stock_code` INTEGER NOT NULL DEFAULT '0', "
        sSql += " `asetcode` INTEGER NOT NULL DEFAULT '0', "
        sSql += " `regdate` VARCHAR(10) NOT NULL DEFAULT '', "
        sSql += " `resultm` INTEGER NOT NULL DEFAULT '0', "
        sSql += " `itemcode` VARCHAR(10) NULL DEFAULT NULL, "
        sSql += " `zonecode` VARCHAR(10) NULL DEFAULT NULL, "
        sSql += " `deptcode` VARCHAR(10) NULL DEFAULT NULL, "
        sSql += " `offrcode` VARCHAR(6) NOT NULL DEFAULT '', "
        sSql += " `bigo` VARCHAR(100) NOT NULL DEFAULT '', "
        sSql += " `reg_ucode` VARCHAR(6) NOT NULL DEFAULT '', "
        sSql += " `frstdttm` VARCHAR(50) NOT NULL DEFAULT '', "
        ' 2015.02.18 PDA연동 관련 추가 >>
        sSql += " `pda_inout` INTEGER NOT NULL DEFAULT '0', "
        sSql += " `pda_outtime` VARCHAR(50) NOT NULL DEFAULT '', "
        sSql += " `pda_intime` VARCHAR(50) NOT NULL DEFAULT '', "
        ' <<
        ' 2015.02.20 실사세부자료 관련 추가 >>
        sSql += " `resultd` INTEGER NOT NULL DEFAULT '0', "
        sSql += " `detail_bigo` VARCHAR(100) NOT NULL DEFAULT '', "
        ' <<
        ' 2015.02.27 실사 로그이력 관련 추가 >>
        sSql += " `log_style` VARCHAR(50) NOT NULL DEFAULT '', "
        sSql += " `log_ucode` VARCHAR(6) NOT NULL DEFAULT '', "
        sSql += " `log_uname` VARCHAR(10) NOT NULL DEFAULT '', "
        sSql += " `log_datetime` VARCHAR(50) NOT NULL DEFAULT ''"
        ' <<
        sSql += ") "
        gDB.ExecuteNonQuery(sSql)

        ' INSERT ... SELECT * matches columns by position, so each _log2 table must keep the same
        ' column count and order as its Patch_v5 table. The code column is copied as well, so
        ' existing codes keep their values.
        sSql = "INSERT INTO `assets_log2` SELECT * FROM assets_log"
        ' The copies run before any DROP, so a failed copy returns False while the original tables
        ' still hold their rows.
        If gDB.ExecuteNonQuery(sSql) < 0 Then
            rtn = False
            Return rtn
        End If

        sSql = "INSERT INTO `stocktaking_log2` SELECT * FROM stocktaking_log"
        If gDB.ExecuteNonQuery(sSql) < 0 Then
            rtn = False
            Return rtn
        End If

        sSql = "DROP TABLE assets_log"
        gDB.ExecuteNonQuery(sSql)

        sSql = "DROP TABLE stocktaking_log"
        gDB.ExecuteNonQuery(sSql)

        ' Renaming has to come after the drops, because the original names must be free first.
        sSql = "ALTER TABLE assets_log2 RENAME TO assets_log"
        gDB.ExecuteNonQuery(sSql)

        sSql = "ALTER TABLE stocktaking_log2 RENAME TO stocktaking_log"
        gDB.ExecuteNonQuery(sSql)

        rtn = True
        Return rtn
    End Function

End Module
