Imports System.IO
Imports System.Environment

Public Class Form1
    'ALL GLOBAL VARIABLES
    Public appVersion As String = "1.2"
    Public dirAppData As String = System.Environment.GetFolderPath(SpecialFolder.ApplicationData)
    Public dirGR1 As String = dirAppData + "\GameRanger"
    Public dirGR2 As String = dirGR1 + "\GameRanger"
    Public dirGR3 As String = dirGR1 + "\GameRanger Prefs"
    Public dirAS1 As String = dirGR1 + "\AccountSwitcher"
    Public dirAS2 As String = dirAS1 + "\Accounts"
    ''' <summary>
    ''' fileINI holds one line: the nickname of the account whose settings are in fileCUR, or
    ''' nothing.
    ''' </summary>
    Public fileINI As String = dirAS1 + "\Current"
    ''' <summary>
    ''' fileCUR is the client's active settings. A saved account is this same file moved into dirAS2
    ''' and named by its nickname.
    ''' </summary>
    Public fileCUR As String = dirGR3 + "\Settings"
    Public fileGRE As String = dirGR2 + "\GameRanger.exe"
    Public strMsgTitle As String = "GameRanger Account Switcher"
    Public strLoggedIn As String = " (Logged In)"

    'these are the actions that are executed when the form is loaded
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Me.Close returns normally, so each step after a check that may close the form runs only
        ' while the form is not disposed.
        CheckForSelf()
        If Not IsDisposed Then CheckForGR()
        ' The client is closed before any file work, since the steps that follow may move its
        ' settings file.
        If Not IsDisposed Then KillRunningGR()
        ' This must come before PopulateList, because DirectoryInfo.GetFiles throws when dirAS2
        ' does not exist.
        If Not IsDisposed Then CreateFiles()
        If Not IsDisposed Then CheckForNewAcct()
        If Not IsDisposed Then PopulateList()
    End Sub

    'code executed when the log out button is clicked
    Private Sub btnLogOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogOut.Click
        Me.Cursor = Cursors.WaitCursor
        LogOutCurAcct()
        PopulateList()
        Me.Cursor = Cursors.Default
    End Sub

    'code executed when the log in button is clicked
    Private Sub btnLogIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogIn.Click
        Me.Cursor = Cursors.WaitCursor
        ' The current settings file is moved out first because File.Move fails when fileCUR
        ' already exists. The list is not refreshed until later, so ListBox1.Text still holds the
        ' item selected before logging out.
        LogOutCurAcct()
        If ListBox1.SelectedItems.Count > 0 AndAlso Not SelAcctLoggedIn(ListBox1.Text) Then
            Dim theFile As String = dirAS2 + "\" + ListBox1.Text
            Try
                ' The nickname is written only after the move succeeds, so a failed move leaves
                ' fileINI unchanged.
                File.Move(theFile, fileCUR)
                WriteOverFile(fileINI, ListBox1.Text)
            Catch ex As Exception
                ErrorMsg("log your account in", ex.Message)
            End Try
            PopulateList()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    'code executed when the edit name button is clicked
    Private Sub btnChangeName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeName.Click
        If ListBox1.SelectedItems.Count > 0 Then
            If SelAcctLoggedIn(ListBox1.Text) Then
                ' The logged-in account has no file of its own in dirAS2; its name lives only in
                ' fileINI, so renaming it only rewrites that file.
                Dim oldName As String = ReadSingleLineFile(fileINI)
                Dim newName As String = EditNameDialog("", oldName)
                If Not newName = "" Then
                    Me.Cursor = Cursors.WaitCursor
                    WriteOverFile(fileINI, newName)
                    PopulateList()
                    Me.Cursor = Cursors.Default
                End If
            Else
                Dim oldName As String = ListBox1.Text
                Dim newName As String = EditNameDialog("", oldName)
                If Not newName = "" Then
                    Me.Cursor = Cursors.WaitCursor
                    Try
                        ' A saved account's name is its file name in dirAS2, so renaming is a
                        ' move. EditNameDialog has already turned away names in use.
                        File.Move(dirAS2 + "\" + ListBox1.Text, dirAS2 + "\" + newName)
                    Catch ex As Exception
                        ErrorMsg("change your account nickname", ex.Message)
                    End Try
                    PopulateList()
                    Me.Cursor = Cursors.Default
                End If
            End If
        End If
    End Sub

    'code executed when the delete account button is clicked
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If ListBox1.SelectedItems.Count > 0 Then
            Dim selName As String = ListBox1.Text
            If SelAcctLoggedIn(selName) Then
                ' Strips the display suffix. For example, "Bob (Logged In)" has 15 characters and
                ' the suffix has 12, so Remove(3, 12) leaves "Bob".
                selName = selName.Remove(selName.Length - strLoggedIn.Length, strLoggedIn.Length)
            End If
            If MessageBox.Show("Are you sure you wish to delete " + selName + "?", strMsgTitle, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Me.Cursor = Cursors.WaitCursor
                ' This tests ListBox1.Text rather than selName, because selName has already lost
                ' its suffix.
                If SelAcctLoggedIn(ListBox1.Text) Then
                    Try
                        File.Delete(fileCUR)
                        WriteOverFile(fileINI, "")
                    Catch ex As Exception
                        ErrorMsg("delete your account", ex.Message)
                    End Try
                    PopulateList()
                Else
                    Try
                        File.Delete(dirAS2 + "\" + ListBox1.Text)
                    Catch ex As Exception
                        ErrorMsg("delete your account", ex.Message)
                    End Try
                    PopulateList()
                End If
                Me.Cursor = Cursors.Default
            End If
        End If
    End Sub

    'code executed when the new account button is clicked
    Private Sub btnNewAcct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewAcct.Click
        Dim newName As String = EditNameDialog("Please enter a nickname for your new account:", "")
        If Not newName = "" Then
            Me.Cursor = Cursors.WaitCursor
            LogOutCurAcct()
            ' A failed log-out leaves fileCUR and its nickname in place; writing the new name would
            ' give the old account's settings to the new one.
            If File.Exists(fileCUR) AndAlso Not ReadSingleLineFile(fileINI) = "" Then
                Me.Cursor = Cursors.Default
                Return
            End If
            ' The nickname is written while no settings file exists. If the client never creates
            ' fileCUR, CurAcctIsNew clears this name on the next start.
            WriteOverFile(fileINI, newName)
            Try
                Process.Start(fileGRE)
            Catch ex As Exception
                ErrorMsg("launch GameRanger", ex.Message)
            End Try
            ' The form closes whether or not the launch succeeded.
            Me.Close()
        End If
    End Sub

    'code executed when the about button is clicked
    Private Sub btnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbout.Click
        My.Forms.About.ShowDialog()
    End Sub

    'code executed when the launch gameranger button is clicked
    Private Sub btnLaunch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLaunch.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Process.Start(fileGRE)
        Catch ex As Exception
            ErrorMsg("launch GameRanger", ex.Message)
        End Try
        Me.Close()
    End Sub

    'code executed when another account is selected in the listbox
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If SelAcctLoggedIn(ListBox1.Text) Then
            ' Log In and Log Out sit at the same spot, so exactly one of them is visible.
            btnLogIn.Visible = False
            btnLogOut.Visible = True
        Else
            btnLogIn.Visible = True
            btnLogOut.Visible = False
        End If
    End Sub

    'function to check if user has a copy of GameRanger
    Private Function CheckForGR()
        If Not File.Exists(fileGRE) Then
            MessageBox.Show("GameRanger was not found on your system. It is needed to run this program. You can download GameRanger at http://gameranger.com" + vbCrLf + vbCrLf + "This program will now close.", strMsgTitle, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.Close()
        End If
        Return Nothing
    End Function

    'function to check for the proper files and folders and create them if they don't exist
    Private Function CreateFiles()
        If Not Directory.Exists(dirAS1) Then MkDir(dirAS1)
        If Not Directory.Exists(dirAS2) Then MkDir(dirAS2)
        ' An empty fileINI means no nickname, which is the state when no account is logged in.
        If Not File.Exists(fileINI) Then WriteOverFile(fileINI, "")

        Return Nothing
    End Function

    'function to prompt user to name their account if it's a new account
    Private Function CheckForNewAcct()
        If CurAcctIsNew() Then
            Dim newName As String = EditNameDialog("Please enter a nickname for the current account:", "")
            If Not newName = "" Then
                WriteOverFile(fileINI, newName)
            Else
                Me.Close()
            End If
        End If
        Return Nothing
    End Function

    'function to tell if the account currently logged into GameRanger is saved or not
    'this does NOT change the current account, as it should be called generally before logging out or logging in.
    Private Function CurAcctIsNew() As Boolean
        ' An account counts as new only when a settings file exists but fileINI gives no nickname
        ' for it.
        If File.Exists(fileCUR) Then
            If File.Exists(fileINI) Then
                Dim curAcctNick As String = ReadSingleLineFile(fileINI)
                If curAcctNick = "" Then
                    Return True       'the .ini file doesn't have a name
                Else
                    Return False      'the .ini file has a name
                End If
            Else
                Return True       'there is no .ini file
            End If
        Else
            If File.Exists(fileINI) Then
                Dim curAcctNick As String = ReadSingleLineFile(fileINI)
                If Not curAcctNick = "" Then
                    ' With no settings file, a leftover nickname is cleared so that fileINI and
                    ' fileCUR stay in step.
                    WriteOverFile(fileINI, "")  'clears the .ini file because it's pointless (nothing logged in, but .ini file has nickname in it)
                End If
            End If
            Return False      'there is no settings file, so no account is logged in
        End If
    End Function

    'function to list the current accounts in the program
    Private Function PopulateList()
        ListBox1.Items.Clear()
        Dim curAcctNick As String
        If File.Exists(fileCUR) AndAlso File.Exists(fileINI) Then     'if the logged in account exists AND the .ini file exists
            curAcctNick = ReadSingleLineFile(fileINI)
            If curAcctNick <> "" Then        'the account is logged in and has a nickname
                ' The logged-in account is always listed first and is marked by strLoggedIn; every
                ' other entry is a file name in dirAS2.
                ListBox1.Items.Add(curAcctNick + strLoggedIn)            'add current account nickname to the listbox
            End If
        End If
        Dim dirInfo As New DirectoryInfo(dirAS2)       'list the logged out accounts
        Dim dirFiles() As FileInfo = dirInfo.GetFiles("*")
        Dim dirFile As FileInfo
        For Each dirFile In dirFiles
            ListBox1.Items.Add(dirFile.Name)             'add logged out accounts to the listbox
        Next
        If ListBox1.Items.Count > 0 Then
            ' Selecting an item raises SelectedIndexChanged, which sets which of Log In or Log Out
            ' is shown.
            ListBox1.SelectedIndex = 0
        End If
        Return Nothing
    End Function

    'function to check if a process is running
    Private Function ProcessIsRunning(ByVal myProcessName As String) As Boolean
        Dim bolProcessExists As Boolean = False
        Dim p As Process
        For Each p In Process.GetProcesses()
            ' The comparison is exact and case-sensitive. ProcessName has no ".exe" extension.
            If p.ProcessName = myProcessName Then bolProcessExists = True
        Next
        Return bolProcessExists
    End Function

    'function to kill a process, given its name
    Private Function KillProcess(ByVal ProcessName As String) As String
        Dim processes As Process() = Process.GetProcessesByName(ProcessName)
        Dim strError As String = ""
        Dim p As Process
        For Each p In processes
            Try
                p.Kill()
            Catch ex As Exception
                strError = ex.Message
            End Try
        Next
        If strError = "" Then
            ' Success is reported as the string "True". On failure the result is the message from
            ' the last process that could not be killed.
            Return "True"
        Else
            Return strError
        End If
    End Function

    'function to detect if GameRanger is running then asks if you want to close it
    'if the user chooses to close GR, it runs the function above
    Private Function KillRunningGR()
        Dim myProcessName As String = "GameRanger"
        If ProcessIsRunning(myProcessName) Then
            If MessageBox.Show("GameRanger needs to be closed before the Account Switcher can be started." + vbCrLf + vbCrLf + "Would you like to close GameRanger now?", strMsgTitle, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
                'will kill GR and report any error
                Dim strTemp As String = KillProcess(myProcessName)
                If Not strTemp = "True" Then
                    ErrorMsg("close GameRanger", strTemp)
                    Me.Close()
                End If
            Else
                Me.Close()
            End If
        End If
        Return Nothing
    End Function

    'code to check if there's already another instance of Account Switcher open
    Private Function CheckForSelf()
        Dim myProcessName As String = "AccountSwitcher"
        Dim p() As Process = System.Diagnostics.Process.GetProcessesByName(myProcessName)
        ' This instance counts itself, so another copy exists only when there is more than one.
        If p.Length > 1 Then
            MessageBox.Show("The GameRanger Account Switcher is already running.", strMsgTitle, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.Close()
        End If
        Return Nothing
    End Function

    'code returns a boolean determining whether the selected account is logged in or not
    Private Function SelAcctLoggedIn(ByVal AcctName As String) As Boolean
        ' Logged-in state is read only from the display suffix, so any name ending in strLoggedIn
        ' counts as logged in.
        If AcctName.EndsWith(strLoggedIn) Then
            Return True
        Else
            Return False
        End If
    End Function

    'function to read a file and return a string
    'only reads the first line
    Private Function ReadSingleLineFile(ByVal theFile As String) As String
        Dim theText As String = ""
        Try
            Dim myReader As New StreamReader(theFile)
            ' ReadLine returns Nothing for an empty file. VB's = compares Nothing as equal to "".
            ' On a read error, "" is returned after the message.
            theText = myReader.ReadLine
            myReader.Close()
        Catch ex As Exception
            ErrorMsg("read a file", ex.Message)
        End Try
        Return theText
    End Function

    'function to write to a file
    'overwrites everything already in the file
    Public Function WriteOverFile(ByVal theFile As String, ByVal theText As String)
        Try
            ' This constructor creates the file or truncates it, so writing "" empties it.
            Dim myWriter As New StreamWriter(theFile)
            myWriter.Write(theText)
            myWriter.Close()
        Catch ex As Exception
            ErrorMsg("write to a file", ex.Message)
        End Try
        Return Nothing
    End Function

    'function to log out the current account
    Private Function LogOutCurAcct()
        If File.Exists(fileCUR) Then
            Dim curAcctNick As String = ReadSingleLineFile(fileINI)
            ' With no nickname there is no target name, so the settings file is left in place.
            If curAcctNick.Length > 0 Then
                Dim acctFile As String = dirAS2 + "\" + curAcctNick
                Try
                    ' fileINI is cleared only after the move succeeds, so a failed move keeps the
                    ' nickname.
                    File.Move(fileCUR, acctFile)
                    WriteOverFile(fileINI, "")
                Catch ex As Exception
                    ErrorMsg("log out", ex.Message)
                End Try
            End If
        End If
        Return Nothing
    End Function

    'function to open a dialog and name an account, can take as arguments what text to display and what the current account name is
    'it returns a nickname of an account if it is valid, or a nickname of "" if it is not valid
    Private Function EditNameDialog(Optional ByVal dialogText As String = "", Optional ByVal acctName As String = "") As String
        Dim newAcctForm As New EditName()
        newAcctForm.DialogText = dialogText
        newAcctForm.Nickname = acctName
        If newAcctForm.ShowDialog() = DialogResult.OK Then
            acctName = newAcctForm.Nickname
            If Not acctName = "" Then
                Dim dupeName As Boolean = False
                ' A name is a duplicate if it matches either the logged-in nickname or a saved
                ' account file.
                If ReadSingleLineFile(fileINI) = acctName Then
                    dupeName = True
                End If
                If File.Exists(dirAS2 + "\" + acctName) Then
                    dupeName = True
                End If
                If dupeName Then
                    MessageBox.Show("There is already an account with this nickname.", strMsgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' The dialog asks again, recursively, until the name is unique or the user
                    ' cancels.
                    acctName = EditNameDialog(dialogText, acctName)
                End If
            End If
        Else
            ' Cancel yields "", which every caller treats as "do nothing".
            acctName = ""
        End If
        Return acctName
    End Function

    'function shows an error message
    'to be used when a non-fatal error occurs
    Private Function ErrorMsg(Optional ByVal theAction As String = "perform an action", Optional ByVal theMsg As String = "Unknown Error")
        MessageBox.Show("An error occured while trying to " + theAction + ":" + vbCrLf + vbCrLf + theMsg, strMsgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Return Nothing
    End Function

End Class
