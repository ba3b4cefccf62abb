Imports System.Reflection

''' <summary>
''' Base of the tests: a fresh application-data folder for each test, and answers to the program's
''' modal dialogs from a Timer, which ticks inside the dialog's own message loop.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    ''' <summary>The GameRanger folder under this test's application-data folder.</summary>
    Protected gr As String
    ''' <summary>The text of each dialog answered: a message box's message, else the form's title.</summary>
    Protected Shown As New List(Of String)
    Private timers As New List(Of Timer)

    ''' <summary>Makes the folder with the client stand-in, and Settings and Current when given.</summary>
    Protected Sub NewAppData(Optional settings As String = Nothing, Optional current As String = Nothing, Optional client As Boolean = True)
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        gr = Path.Combine(dir, "GameRanger")
        Directory.CreateDirectory(Path.Combine(gr, "GameRanger"))
        If client Then File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/GameRanger.exe"), Path.Combine(gr, "GameRanger", "GameRanger.exe"))
        If settings IsNot Nothing Then
            Directory.CreateDirectory(Path.Combine(gr, "GameRanger Prefs"))
            File.WriteAllText(Path.Combine(gr, "GameRanger Prefs", "Settings"), settings)
        End If
        If current IsNot Nothing Then
            Directory.CreateDirectory(Path.Combine(gr, "AccountSwitcher", "Accounts"))
            File.WriteAllText(Path.Combine(gr, "AccountSwitcher", "Current"), current)
        End If
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", dir)
    End Sub

    ''' <summary>The path of a file under the GameRanger folder.</summary>
    Protected Function Under(ParamArray parts() As String) As String
        Return Path.Combine({gr}.Concat(parts).ToArray())
    End Function

    ''' <summary>The text of a file under the GameRanger folder, or Nothing where it is missing.</summary>
    Protected Function Read(ParamArray parts() As String) As String
        Return If(File.Exists(Under(parts)), File.ReadAllText(Under(parts)), Nothing)
    End Function

    Protected Function Current() As String
        Return Read("AccountSwitcher", "Current")
    End Function

    Protected Function Settings() As String
        Return Read("GameRanger Prefs", "Settings")
    End Function

    ''' <summary>
    ''' Each reply answers the next dialog: the nickname typed into EditName and Ok ("Cancel" cancels
    ''' it), or the text of the button to click.
    ''' </summary>
    Protected Sub Answer(ParamArray replies() As String)
        Dim pending As New Queue(Of String)(replies)
        Dim answered As Form = Nothing
        Dim t As New Timer With {.Interval = 50}
        timers.Add(t)
        AddHandler t.Tick,
            Sub()
                If pending.Count = 0 Then t.Stop() : Return
                Dim top As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                If top Is Nothing OrElse top Is answered Then Return
                answered = top
                Dim message As FieldInfo = top.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Shown.Add(If(message Is Nothing, top.Text, CStr(message.GetValue(top))))
                Dim reply As String = pending.Dequeue()
                If TypeOf top Is EditName AndAlso reply <> "Cancel" Then
                    CType(top, EditName).Nickname = reply
                    reply = "Ok"
                End If
                Dim button As Button = FindButton(top, reply)
                Dim page As TabPage = TryCast(button.Parent, TabPage)
                If page IsNot Nothing Then CType(page.Parent, TabControl).SelectedTab = page
                ' The click is posted, so that a dialog it opens runs after this Tick has returned.
                top.BeginInvoke(New Action(AddressOf button.PerformClick))
            End Sub
        t.Start()
    End Sub

    Private Function FindButton(parent As Control, text As String) As Button
        For Each c As Control In parent.Controls
            If TypeOf c Is Button AndAlso c.Text.Replace("&", "") = text Then Return c
            Dim inner As Button = FindButton(c, text)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The client stand-ins that run. Mono names a process that this one started by its whole path.
    ''' </summary>
    Protected Function Clients() As Process()
        Dim found As New List(Of Process)
        For Each p As Process In Process.GetProcesses()
            Try
                If Path.GetFileName(p.ProcessName) = "GameRanger" Then found.Add(p)
            Catch ex As InvalidOperationException
                ' The process ended after it was listed.
            End Try
        Next
        Return found.ToArray()
    End Function

    ''' <summary>Whether the condition holds within a few seconds.</summary>
    Protected Function Eventually(condition As Func(Of Boolean)) As Boolean
        For i As Integer = 1 To 50
            If condition() Then Return True
            Threading.Thread.Sleep(100)
        Next
        Return False
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        timers.ForEach(Sub(t) t.Dispose())
        For Each p As Process In Clients()
            p.Kill()
        Next
        Eventually(Function() Clients().Length = 0)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Close()
        Next
    End Sub
End Class
