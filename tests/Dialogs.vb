''' <summary>
''' Answers the program's modal dialogs from a Timer, which ticks inside the dialog's own message
''' loop. Each reply answers the next dialog: the nickname typed into EditName (Nothing cancels
''' it), or the text of the message box button to click.
''' </summary>
Module Dialogs
    Function Answer(ParamArray replies() As String) As Timer
        Dim pending As New Queue(Of String)(replies)
        Dim answered As Form = Nothing
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick,
            Sub()
                If pending.Count = 0 Then t.Stop() : Return
                Dim top As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                If top Is answered OrElse Not top.Modal Then Return
                answered = top
                Dim reply As String = pending.Dequeue()
                Dim editName As EditName = TryCast(top, EditName)
                If editName Is Nothing Then
                    top.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = reply).PerformClick()
                ElseIf reply Is Nothing Then
                    editName.btnCancel.PerformClick()
                Else
                    editName.Nickname = reply
                    editName.btnOk.PerformClick()
                End If
            End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>A fresh application-data folder holding the client, and Settings when asked.</summary>
    Function NewAppData(Optional withSettings As Boolean = False) As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Path.Combine(dir, "GameRanger", "GameRanger"))
        File.WriteAllText(Path.Combine(dir, "GameRanger", "GameRanger", "GameRanger.exe"), "")
        If withSettings Then
            Directory.CreateDirectory(Path.Combine(dir, "GameRanger", "GameRanger Prefs"))
            File.WriteAllText(Path.Combine(dir, "GameRanger", "GameRanger Prefs", "Settings"), "1")
        End If
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", dir)
        Return Path.Combine(dir, "GameRanger")
    End Function
End Module
