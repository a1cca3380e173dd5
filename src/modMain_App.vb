' Opens the main SQLite database, DBS\dbMain.db under g_sAppPath, through the shared gDB object.
' If the file is missing it shows a warning and returns False without trying to connect.
Imports System.Data.SQLite
Imports System.Windows.Forms

Imports mjDBLibBase

Module modMain_App

    Public Function MainDBOpen() As Boolean
        Dim rtn As Boolean = False

        Dim dbFile As String = g_sAppPath & "\DBS\dbMain.db"
        If System.IO.File.Exists(dbFile) = False Then
            MyWarning("DB를 찾을 수 없습니다." & ControlChars.CrLf & dbFile, "DB열기 실패")
            rtn = False
        Else
            ' Builds connection settings for that file: SQLite format version 3, with a password.
            Dim connstr As New SQLiteConnectionStringBuilder
            connstr("Data Source") = dbFile
            connstr("Version") = "3"
            connstr("Password") = "DB_PASSWORD"
            rtn = gDB.DBOpen(connstr.ConnectionString)

        End If

        Return rtn
    End Function

End Module
