' Stand-in for the maker's library mjDBLibBase: a small working replacement over
' System.Data.SQLite with only the members that AMS calls.
Imports System.Data.SQLite

Namespace mjDBLibBase

    Public Class mjDBBase
        Public Enum enmFieldType
            ftString
            ftInteger
        End Enum

        Private m_Conn As SQLiteConnection

        ''' <summary>
        ''' Opens the connection and reads the schema once, so a wrong key fails here.
        ''' </summary>
        Public Function DBOpen(ByVal sConnStr As String) As Boolean
            Try
                m_Conn = New SQLiteConnection(sConnStr)
                m_Conn.Open()
                Using cmd As New SQLiteCommand("SELECT COUNT(*) FROM sqlite_master", m_Conn)
                    cmd.ExecuteScalar()
                End Using
                Return True
            Catch ex As Exception
                Console.Error.WriteLine(ex.Message)
                DBClose(True)
                Return False
            End Try
        End Function

        Public Sub DBClose(ByVal bDispose As Boolean)
            If m_Conn Is Nothing Then Return
            m_Conn.Close()
            If bDispose Then
                m_Conn.Dispose()
                m_Conn = Nothing
            End If
            SQLiteConnection.ClearAllPools()
        End Sub

        Public Function CnvSQLData(ByVal sText As String) As String
            Return sText.Replace("'", "''")
        End Function

        Private Function NewCommand(ByVal sSql As String, ByVal values() As Object) As SQLiteCommand
            Dim cmd As New SQLiteCommand(sSql, m_Conn)
            For Each v As Object In values
                cmd.Parameters.Add(New SQLiteParameter With {.Value = v})
            Next
            Return cmd
        End Function

        Public Function ExecuteReader(ByVal sSql As String, ByRef reader As DbDataReader, ByVal ParamArray values() As Object) As Boolean
            Try
                reader = NewCommand(sSql, values).ExecuteReader()
                Return True
            Catch ex As Exception
                Console.Error.WriteLine(ex.Message)
                Return False
            End Try
        End Function

        Public Function ExecuteScalar(ByVal sSql As String) As Object
            Try
                Using cmd As SQLiteCommand = NewCommand(sSql, {})
                    Dim o As Object = cmd.ExecuteScalar()
                    If o Is DBNull.Value Then Return Nothing
                    Return o
                End Using
            Catch ex As Exception
                Console.Error.WriteLine(ex.Message)
                Return Nothing
            End Try
        End Function

        Public Function ExecuteNonQuery(ByVal sSql As String) As Integer
            Try
                Using cmd As SQLiteCommand = NewCommand(sSql, {})
                    Return cmd.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                Console.Error.WriteLine(ex.Message)
                Return -1
            End Try
        End Function

        ''' <summary>
        ''' SQLite has no named column constraints, so sConstraint is not used.
        ''' </summary>
        Public Function AddColumn(ByVal sTable As String, ByVal sColumn As String, ByVal fieldType As enmFieldType,
                                  ByVal iSize As Integer, ByVal sDefault As String, ByVal sConstraint As String) As Boolean
            Dim sType As String = If(fieldType = enmFieldType.ftString, "VARCHAR(" & iSize & ")", "INTEGER")
            Return ExecuteNonQuery("ALTER TABLE " & sTable & " ADD COLUMN " & sColumn & " " & sType & " NOT NULL DEFAULT " & sDefault) >= 0
        End Function
    End Class

End Namespace
