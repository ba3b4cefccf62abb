''' <summary>
''' Tests the About dialog opened from the main form's About button: that it shows the version, and
''' that its uninstall path deletes the switcher's folder, keeps the client's Settings and disposes
''' the main form. Replies are queued before each click, because the dialogs are modal and the click
''' returns only once they are answered.
''' </summary>
Public Class AboutTests
    Inherits FormTest

    <Fact>
    Sub AboutShowsTheVersion()
        NewAppData()
        Dim form As New Form1()
        form.Show()
        ' Only one reply is queued, so Shown.Single() holds just the About title.
        Answer("Close")
        form.btnAbout.PerformClick()
        Assert.Equal("About The GameRanger Account Switcher", Shown.Single())
        Assert.Equal("Version 1.2", Global.AccountSwitcher.My.MyProject.Forms.About.txtVersion.Text)
    End Sub

    <Fact>
    Sub UninstallDeletesTheFolderAndClosesTheMainForm()
        NewAppData("1", "Bob")
        File.WriteAllText(Under("AccountSwitcher", "Accounts", "Al"), "2")
        ' About closes the default instance of Form1, so that is the one the test shows.
        Global.AccountSwitcher.My.MyProject.Forms.Form1 = Nothing
        Dim form As Form1 = Global.AccountSwitcher.My.MyProject.Forms.Form1
        form.Show()
        ' The acknowledgement, the confirmation and the closing message are answered in turn, so
        ' Shown(2) is the third dialog's text.
        Answer("I understand, go ahead and uninstall.", "Yes", "OK")
        form.btnAbout.PerformClick()
        ' Lets queued messages run before the checks.
        Application.DoEvents()
        Assert.StartsWith("Uninstall succsessful", Shown(2))
        Assert.False(Directory.Exists(Under("AccountSwitcher")))
        ' Only the switcher's folder goes, so Settings keeps "1".
        Assert.Equal("1", Settings())
        Assert.True(form.IsDisposed)
    End Sub
End Class
