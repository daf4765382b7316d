Imports System.ComponentModel
Imports System.IO
Imports System.Reflection
Imports System.Xml.Serialization
Imports H0302KG

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test harness: starts the real main form on the test database H0302KG_TEST, drives its controls through their own
''' events and answers its dialogs (message boxes and the search and password forms).
''' </summary>
Public Class Ui
    Implements IDisposable

    ''' <summary>The test database: H0302KG_TEST, or the name in H0302KG_TEST_DB.</summary>
    Public Shared ReadOnly TestDb As String = If(Environment.GetEnvironmentVariable("H0302KG_TEST_DB"), "H0302KG_TEST")
    ''' <summary>Every message box text shown, in order.</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>Answers for the next message boxes; without one, OK or Yes.</summary>
    Public ReadOnly Answers As New Queue(Of DialogResult)
    ''' <summary>What to do when a form of a type (other than a message box) opens.</summary>
    Public ReadOnly Handlers As New Dictionary(Of Type, Action(Of Form))
    Public Form As frmH0302KG

    Private ReadOnly mtmr As New Timer With {.Interval = 30}
    Private ReadOnly mhandled As New HashSet(Of Form)

    ''' <summary>Reloads the test database, writes the settings file and opens the main form.</summary>
    Public Sub New(Optional ByVal setup As Action(Of clsCommDB.clsXml初期設定) = Nothing)
        ResetDb()
        Dim settings As New clsCommDB.clsXml初期設定 With {.XmlDB_NAME = TestDb, .Xml実行chk = "1", .XmlPassWord = "1234"}
        If setup IsNot Nothing Then setup(settings)
        Using sw As New StreamWriter(SettingsFile)
            Call New XmlSerializer(GetType(clsCommDB.clsXml初期設定)).Serialize(sw, settings)
        End Using
        gobjCommDB = Nothing
        gdtbTENPO = Nothing
        AddHandler mtmr.Tick, AddressOf Watch
        mtmr.Start()
        Form = New frmH0302KG
        Form.Show()
        Pump(Function() Form.IsDisposed OrElse (gdtbTENPO IsNot Nothing AndAlso C(Of Panel)("pnlKey").Enabled))
        Pump(300)
    End Sub

    Public Shared ReadOnly Property Folder As String = AppDomain.CurrentDomain.BaseDirectory
    Public Shared ReadOnly Property SettingsFile As String = Path.Combine(Folder, "INI", "COMMON.xml")

    Public Shared Sub ResetDb()
        Dim dir = New DirectoryInfo(Folder)
        Do Until File.Exists(Path.Combine(dir.FullName, "stubs", "db", "start-db.sh"))
            dir = dir.Parent
        Loop
        Dim p = Process.Start(New ProcessStartInfo("bash", $"""{Path.Combine(dir.FullName, "stubs", "db", "start-db.sh")}"" {TestDb} --fresh") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        If p.ExitCode <> 0 Then Throw New Exception("start-db.sh failed")
    End Sub

    ''' <summary>Runs an SQL query on the test database and returns its first column of the first row.</summary>
    Public Shared Function Scalar(ByVal sql As String) As Object
        Dim p = Process.Start(New ProcessStartInfo("mariadb", $"-N -B --default-character-set=utf8mb4 {TestDb}") With {
            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True,
            .StandardOutputEncoding = Text.Encoding.UTF8})
        p.StandardInput.WriteLine(sql)
        p.StandardInput.Close()
        Dim out = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return out.Split({vbLf}, StringSplitOptions.None)(0).Split(vbTab(0))(0)
    End Function

    ''' <summary>A control of the main form by name.</summary>
    Public Function C(Of T As Control)(ByVal name As String) As T
        Return CType(Form.Controls.Find(name, True)(0), T)
    End Function

    Public Function Fkey() As cntFkeyPanel.cntFkeyPanel
        Return C(Of cntFkeyPanel.cntFkeyPanel)("CntFP")
    End Function

    ''' <summary>Presses a function key as the keyboard does.</summary>
    Public Sub Press(ByVal intKey As Integer)
        Fkey().cntFkey_Down_Chk(intKey)
        Pump(100)
    End Sub

    ''' <summary>Raises a control's own protected On... event method.</summary>
    Public Shared Sub Raise(ByVal ctrl As Control, ByVal method As String, ByVal e As EventArgs)
        ctrl.GetType.GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public,
                               Nothing, {e.GetType}, Nothing).Invoke(ctrl, {e})
    End Sub

    ''' <summary>Types into a box and leaves it: Validating, then Validated.</summary>
    Public Sub Type(ByVal ctrl As Control, ByVal text As String)
        ctrl.Focus()
        ctrl.Text = text
        Dim ce As New CancelEventArgs
        Raise(ctrl, "OnValidating", ce)
        If Not ce.Cancel Then Raise(ctrl, "OnValidated", EventArgs.Empty)
        Pump(50)
    End Sub

    Public Sub Key(ByVal ctrl As Control, ByVal k As Keys)
        ctrl.Focus()
        Raise(ctrl, "OnKeyDown", New KeyEventArgs(k))
        Pump(50)
    End Sub

    Public Shared Sub Pump(ByVal ms As Integer)
        Dim t = Date.Now.AddMilliseconds(ms)
        Do While Date.Now < t
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop
    End Sub

    Public Shared Sub Pump(ByVal until As Func(Of Boolean), Optional ByVal ms As Integer = 20000)
        Dim t = Date.Now.AddMilliseconds(ms)
        Do Until until()
            If Date.Now > t Then Throw New TimeoutException()
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop
    End Sub

    Private Sub Watch(sender As Object, e As EventArgs)
        mhandled.RemoveWhere(Function(x) x.IsDisposed OrElse Not x.Visible)
        For Each f In Application.OpenForms.Cast(Of Form).ToList
            If Not f.Visible OrElse mhandled.Contains(f) Then Continue For
            If f.GetType.Name = "MessageBoxForm" Then
                mhandled.Add(f)
                Messages.Add(CStr(f.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)))
                Dim buttons = CType(f.GetType.GetField("msgbox_buttons", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f), MessageBoxButtons)
                f.DialogResult = If(Answers.Count > 0, Answers.Dequeue, If(buttons = MessageBoxButtons.YesNo, DialogResult.Yes, DialogResult.OK))
            ElseIf Handlers.ContainsKey(f.GetType) Then
                mhandled.Add(f)
                Handlers(f.GetType)(f)
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Form.IsDisposed Then
            mblnChk_Cancel = True
            Form.Close()
            Pump(100)
        End If
        mtmr.Stop()
    End Sub
End Class
