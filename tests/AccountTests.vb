''' <summary>The buttons of the main form, on Bob logged in (Settings "1") and Al saved (file "2").</summary>
Public Class AccountTests
    Inherits FormTest

    Private form As Form1

    ''' <summary>
    ''' xUnit makes a new instance for each test, so every test starts from this folder and an
    ''' already shown form.
    ''' </summary>
    Public Sub New()
        NewAppData("1", "Bob")
        File.WriteAllText(Under("AccountSwitcher", "Accounts", "Al"), "2")
        form = New Form1()
        form.Show()
    End Sub

    ''' <summary>
    ''' Nothing means the account's file is gone.
    ''' </summary>
    Private Function Saved(name As String) As String
        Return Read("AccountSwitcher", "Accounts", name)
    End Function

    <Fact>
    Sub LogInSavesTheCurrentAccountAndSwapsInTheChosenOne()
        ' Index 0 is the logged-in Bob, so index 1 selects Al.
        form.ListBox1.SelectedIndex = 1
        form.btnLogIn.PerformClick()
        ' Logging in copies Bob's Settings "1" to his account file, then moves Al's "2" into
        ' Settings and deletes Al's file.
        Assert.Equal("1", Saved("Bob"))
        Assert.Equal("2", Settings())
        Assert.Null(Saved("Al"))
        Assert.Equal("Al", Current())
        ' The newly logged-in account moves to the top.
        Assert.Equal({"Al (Logged In)", "Bob"}, form.ListBox1.Items.Cast(Of String)())
    End Sub

    <Fact>
    Sub LogOutSavesSettingsUnderTheNickname()
        form.btnLogOut.PerformClick()
        Assert.Equal("1", Saved("Bob"))
        ' Settings is deleted, but Current is emptied rather than deleted.
        Assert.Null(Settings())
        Assert.Equal("", Current())
        Assert.Equal(2, form.ListBox1.Items.Count)
    End Sub

    <Fact>
    Sub EditNameRefusesABadNameThenRenamesASavedAccount()
        form.ListBox1.SelectedIndex = 1
        ' "my name" is refused for its space, OK dismisses the error, and the reopened dialog
        ' takes "my-name_2".
        Answer("my name", "OK", "my-name_2")
        form.btnChangeName.PerformClick()
        Assert.StartsWith("Nicknames can only contain", Shown(1))
        Assert.Null(Saved("Al"))
        ' Renaming moves the file and keeps its text "2".
        Assert.Equal("2", Saved("my-name_2"))
    End Sub

    <Fact>
    Sub EditNameRewritesTheLoggedInName()
        ' With no selection change the logged-in Bob is renamed, so only Current changes and
        ' Settings keeps "1".
        Answer("Dan")
        form.btnChangeName.PerformClick()
        Assert.Equal("Dan", Current())
        Assert.Equal("1", Settings())
        Assert.Equal("Dan (Logged In)", form.ListBox1.Items(0))
    End Sub

    <Fact>
    Sub EditNameRefusesANameInUseAndCancelChangesNothing()
        form.ListBox1.SelectedIndex = 1
        Answer("Bob", "OK", "Cancel")
        form.btnChangeName.PerformClick()
        Assert.Equal("There is already an account with this nickname.", Shown(1))
        ' Three dialogs: the nickname prompt, the in-use error, and the reopened prompt that
        ' Cancel closes.
        Assert.Equal(3, Shown.Count)
        Assert.Equal("2", Saved("Al"))
        Assert.Equal("Bob", Current())
    End Sub

    <Fact>
    Sub DeleteRemovesASavedAccountAfterYes()
        form.ListBox1.SelectedIndex = 1
        Answer("Yes")
        form.btnDelete.PerformClick()
        Assert.Equal("Are you sure you wish to delete Al?", Shown.Single())
        Assert.Null(Saved("Al"))
        Assert.Equal({"Bob (Logged In)"}, form.ListBox1.Items.Cast(Of String)())
    End Sub

    <Fact>
    Sub DeleteOfTheLoggedInAccountRemovesSettingsAndEmptiesCurrent()
        ' The logged-in Bob is selected by default.
        Answer("Yes")
        form.btnDelete.PerformClick()
        Assert.Equal("Are you sure you wish to delete Bob?", Shown.Single())
        Assert.Null(Settings())
        Assert.Equal("", Current())
        ' Al stays, without the logged-in marker.
        Assert.Equal({"Al"}, form.ListBox1.Items.Cast(Of String)())
    End Sub

    <Fact>
    Sub DeleteKeepsTheAccountOnNo()
        Answer("No")
        form.btnDelete.PerformClick()
        Assert.Equal("1", Settings())
        Assert.Equal("Bob", Current())
    End Sub

    <Fact>
    Sub AddAccountSavesTheCurrentOneAndStartsTheClientWhichMakesItsSettings()
        ' "Eve" is typed as the new account's nickname; Current names her before any Settings
        ' exists.
        Answer("Eve")
        form.btnNewAcct.PerformClick()
        Assert.Equal("1", Saved("Bob"))
        Assert.Equal("Eve", Current())
        Assert.True(form.IsDisposed)
        ' Polls, since the client starts in its own process.
        Assert.True(Eventually(Function() Clients().Length > 0))
        Dim nextStart As New Form1()
        ' The client is still running, so the next start asks to close it; Yes ends it, and the
        ' Settings it wrote is listed under Eve, whom Current already names.
        Answer("Yes")
        nextStart.Show()
        Assert.Equal("Eve (Logged In)", nextStart.ListBox1.Items(0))
    End Sub

    <Fact>
    Sub LaunchStartsTheClientAndCloses()
        form.btnLaunch.PerformClick()
        Assert.True(Eventually(Function() Clients().Length > 0))
        Assert.True(form.IsDisposed)
    End Sub
End Class
