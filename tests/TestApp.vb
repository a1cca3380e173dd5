Imports System.Data.SQLite
Imports System.Reflection
Imports AMS

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A temporary program folder (g_sAppPath) for each test, message boxes answered from a timer,
''' and the forms closed afterwards.
''' </summary>
Public MustInherit Class TestApp
    Implements IDisposable

    Protected ReadOnly AppDir As String = Path.Combine(Path.GetTempPath(), "ams-" & Guid.NewGuid().ToString("N"))
    Protected ReadOnly DbFile As String = Path.Combine(AppDir, "DBS", "dbMain.db")
    Protected ReadOnly SettingsFile As String = Path.Combine(AppDir, "LocalSetting.xml")
    Private WithEvents m_Timer As New Timer With {.Interval = 100}
    Private ReadOnly m_Answers As New Queue(Of Object)
    Private ReadOnly m_Answered As New List(Of Form)
    ''' <summary>Each answered box or dialog as "type|title|message".</summary>
    Protected ReadOnly Seen As New List(Of String)

    ''' <summary>
    ''' The folder holds settings that skip the intro notice and, unless bSchemaDb is False, a
    ''' database made from the shipped schema.
    ''' </summary>
    Protected Sub New(Optional ByVal bSchemaDb As Boolean = True)
        Directory.CreateDirectory(Path.GetDirectoryName(DbFile))
        g_sAppPath = AppDir
        g_LoginUser = Nothing
        Settings("Login_IntroMsgSkip", "True")
        m_Timer.Start()
        If bSchemaDb Then Sql(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "dbMain.sql")))
    End Sub

    Protected Sub Settings(ByVal ParamArray pairs() As String)
        Dim cfg As New mjXmlConfig.XmlConfig(SettingsFile)
        For i As Integer = 0 To pairs.Length - 1 Step 2
            cfg.SetValue(pairs(i), pairs(i + 1))
        Next
        cfg.Save()
    End Sub

    Protected Function Setting(ByVal sKey As String) As String
        Return New mjXmlConfig.XmlConfig(SettingsFile).GetValue(sKey, Nothing)
    End Function

    Private Function OpenDb() As SQLiteConnection
        Dim conn As New SQLiteConnection("Data Source=" & DbFile & ";Password=DB_PASSWORD")
        conn.Open()
        Return conn
    End Function

    ''' <summary>Runs SQL on the encrypted database file and gives the first value.</summary>
    Protected Function Sql(ByVal sSql As String) As Object
        Using conn As SQLiteConnection = OpenDb()
            Using cmd As New SQLiteCommand(sSql, conn)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    Protected Function Columns(ByVal sTable As String) As List(Of String)
        Dim cols As New List(Of String)
        Using conn As SQLiteConnection = OpenDb()
            Using cmd As New SQLiteCommand("PRAGMA table_info(" & sTable & ")", conn), dr = cmd.ExecuteReader()
                While dr.Read()
                    cols.Add(dr("name").ToString())
                End While
            End Using
        End Using
        Return cols
    End Function

    ''' <summary>
    ''' Answers the next message boxes and dialogs, in order, with these results; one that comes
    ''' unasked is seen and cancelled, so the test fails instead of waiting.
    ''' </summary>
    Protected Sub Answer(ByVal ParamArray results() As DialogResult)
        For Each r As DialogResult In results
            m_Answers.Enqueue(r)
        Next
    End Sub

    ''' <summary>
    ''' Answers the next dialog by running this on it after the timer's tick, so that the dialogs
    ''' it opens are answered in turn; it closes the dialog itself.
    ''' </summary>
    Protected Sub Answer(ByVal act As Action(Of Form))
        m_Answers.Enqueue(act)
    End Sub

    Private Sub m_Timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles m_Timer.Tick
        Dim f As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(o) o.Modal)
        If f Is Nothing OrElse m_Answered.Contains(f) Then Return
        Dim fi As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Seen.Add(f.GetType().Name & "|" & f.Text & "|" & If(fi Is Nothing, "", fi.GetValue(f)))
        m_Answered.Add(f)
        Dim a As Object = If(m_Answers.Count > 0, m_Answers.Dequeue(), DialogResult.Cancel)
        If TypeOf a Is Action(Of Form) Then f.BeginInvoke(a, f) Else f.DialogResult = a
    End Sub

    ''' <summary>Raises a control's protected On... event method, as a user's action would.</summary>
    Protected Shared Sub Raise(ByVal target As Object, ByVal sMethod As String, ByVal args As EventArgs)
        target.GetType().GetMethod(sMethod, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {args.GetType()}, Nothing).Invoke(target, {args})
    End Sub

    Protected Shared Sub CallPrivate(ByVal target As Object, ByVal sMethod As String)
        target.GetType().GetMethod(sMethod, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, Nothing)
    End Sub

    Protected Shared Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        m_Timer.Stop()
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Close()
            f.Dispose()
        Next
        If gDB IsNot Nothing Then gDB.DBClose(True)
        gDB = Nothing
        Directory.Delete(AppDir, True)
    End Sub
End Class
