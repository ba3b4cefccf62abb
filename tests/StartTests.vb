<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests
    <Fact>
    Sub NewSettingsIsNamedAndListedAsLoggedIn()
        Dim gr As String = NewAppData(withSettings:=True)
        Dim form As New Form1()
        Answer("Bob")
        form.Show()
        Assert.Equal("Bob (Logged In)", form.ListBox1.Items(0))
        Assert.Equal("Bob", File.ReadAllText(Path.Combine(gr, "AccountSwitcher", "Current")))
        form.Close()
    End Sub
End Class
