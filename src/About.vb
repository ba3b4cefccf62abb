Imports System.Windows.Forms

Public Class About

	Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		txtVersion.Text = "Version " & Form1.appVersion
	End Sub

	Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
		Me.Close()
	End Sub

	Private Sub lnkObmevioG_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkObmevioG.LinkClicked
		System.Diagnostics.Process.Start("http://author.example")
	End Sub

	Private Sub lnkGameRanger_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkGameRanger.LinkClicked
		System.Diagnostics.Process.Start("http://gameranger.com")
	End Sub

	Private Sub btnUninstall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUninstall.Click
		Dim msg As String = ""
		Dim result As DialogResult = MessageBox.Show("Are you sure that you wish to uninstall The GameRanger Account Switcher?", Form1.strMsgTitle, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
		If result = Windows.Forms.DialogResult.Yes Then
			Me.Cursor = Cursors.WaitCursor

			'Delete config files
			Try
				' The recursive delete removes the whole settings folder. A failure can stop it
				' part way, so the message is kept and reported rather than thrown.
				System.IO.Directory.Delete(Form1.dirAS1, True)
			Catch ex As Exception
				msg = ex.Message
			End Try

			Me.Cursor = Cursors.Default

			If msg <> "" Then
				MessageBox.Show("An error occured during the uninstall process:" & vbNewLine _
								& msg & vbNewLine & vbNewLine _
								& "Some file may have not been deleted. This program will now close.", Form1.strMsgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
			Else
				MessageBox.Show("Uninstall succsessful. The program will now close so that you can delete AccountSwitcher.exe", Form1.strMsgTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
			End If

			' The program closes whether or not the delete succeeded, as both messages tell the
			' user. The main form is closed once this dialog has ended, as no form closes while a
			' modal dialog is open.
			Form1.BeginInvoke(New MethodInvoker(AddressOf Form1.Close))
			Me.Close()
		End If
	End Sub

	''' <summary>
	''' KeyPreview is set on this form, so F1 and F2 reach it even while a child control has focus.
	''' </summary>
	Private Sub Help_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		If e.KeyCode = Keys.F1 Then
            System.Diagnostics.Process.Start("explorer.exe", """" & Form1.dirGR1 & """")
		End If
		If e.KeyCode = Keys.F2 Then
			' An empty fileINI leaves no current nickname, and the restart makes the program
			' load from it again.
			Form1.WriteOverFile(Form1.fileINI, "")
            MessageBox.Show("Current account nickname cleared. This application will now restart.", Form1.strMsgTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Application.Restart()
		End If
	End Sub

End Class
