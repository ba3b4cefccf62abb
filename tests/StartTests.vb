<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Show raises Load, which can open modal dialogs, so each reply is queued before Show.
''' </summary>
Public Class StartTests
    Inherits FormTest

    <Fact>
    Sub FreshFolderGetsAccountsAndAnEmptyCurrent()
        NewAppData()
        Dim form As New Form1()
        form.Show()
        Assert.True(Directory.Exists(Under("AccountSwitcher", "Accounts")))
        Assert.Equal("", Current())
        Assert.Empty(form.ListBox1.Items)
        ' A fresh folder with no Settings opens no dialog.
        Assert.Empty(Shown)
    End Sub

    <Fact>
    Sub NewSettingsIsNamedAndListedAsLoggedIn()
        NewAppData(settings:="1")
        Dim form As New Form1()
        ' Settings without Current makes the form ask for a nickname.
        Answer("Bob")
        form.Show()
        Assert.Equal("Bob (Logged In)", form.ListBox1.Items(0))
        Assert.Equal("Bob", Current())
    End Sub

    <Fact>
    Sub MissingClientIsReportedAndTheFormCloses()
        NewAppData(client:=False)
        Dim form As New Form1()
        Answer("OK")
        form.Show()
        ' The missing client gives exactly one message; OK closes the form.
        Assert.StartsWith("GameRanger was not found", Shown.Single())
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Sub CancelledNicknameClosesTheForm()
        NewAppData(settings:="1")
        Dim form As New Form1()
        Answer("Cancel")
        form.Show()
        Assert.True(form.IsDisposed)
        ' Cancel leaves Current empty.
        Assert.Equal("", Current())
    End Sub

    <Fact>
    Sub RunningClientIsKeptOnNoAndEndedOnYes()
        NewAppData("1", "Bob")
        ' Nothing looks at the stand-in before it has become GameRanger: Mono keeps the name it
        ' first read for a process, and before the exec that is the shell's.
        Process.Start("sh", "-c ""'" & Under("GameRanger", "GameRanger.exe") & "' & sleep 1""").WaitForExit()
        Dim refused As New Form1()
        ' No keeps the client running and closes the form.
        Answer("No")
        refused.Show()
        Assert.True(refused.IsDisposed)
        Assert.True(Eventually(Function() Clients().Length > 0))
        Dim form As New Form1()
        ' Yes ends the client and the form stays open.
        Answer("Yes")
        form.Show()
        Assert.False(form.IsDisposed)
        Assert.True(Eventually(Function() Clients().Length = 0))
        ' Shown(0) is the refused start's prompt, so this start's is Shown(1).
        Assert.StartsWith("GameRanger needs to be closed", Shown(1))
    End Sub

    <Fact>
    Sub LoggedInIsListedFirstAndTheSelectionShowsLogOutOrLogIn()
        NewAppData("1", "Bob")
        File.WriteAllText(Under("AccountSwitcher", "Accounts", "Al"), "2")
        Dim form As New Form1()
        form.Show()
        Assert.Equal({"Bob (Logged In)", "Al"}, form.ListBox1.Items.Cast(Of String)())
        Assert.True(form.btnLogOut.Visible)
        Assert.False(form.btnLogIn.Visible)
        ' Selecting a saved account swaps Log Out for Log In.
        form.ListBox1.SelectedIndex = 1
        Assert.True(form.btnLogIn.Visible)
        Assert.False(form.btnLogOut.Visible)
    End Sub
End Class
