' Dialog that collects an account nickname: callers set the prompt and starting text through its
' two properties, then read Nickname back after OK, which is granted only for letters, digits,
' dashes and underscores.
Imports System.Windows.Forms

Public Class EditName

	Public Property DialogText() As String
		Get
			Return Label1.Text
		End Get
		Set(ByVal value As String)
			' An empty prompt falls back to the default question, so the label is never blank.
			If value.Length < 1 Then
				value = "Please enter a nickname for the account:"
			End If
			Me.Label1.Text = value
		End Set
	End Property

	Public Property Nickname() As String
		Get
			Return TextBox1.Text
		End Get
		Set(ByVal value As String)
			TextBox1.Text = value
		End Set
	End Property

	Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
		Dim HasBadChar As Boolean = False

		Me.Cursor = Cursors.WaitCursor

		' An empty nickname has no characters to check, so it passes.
		For Each c As Char In TextBox1.Text
			If Char.IsLetterOrDigit(c) = False Then
				Dim cs As String = CStr(c)
				' Only a dash or underscore escapes rejection; "my_nick-2" passes, "my nick" fails
				' on the space.
				If cs.IndexOfAny(New Char() {"-"c, "_"c}) = -1 Then
					HasBadChar = True
				End If
			End If
		Next

		If HasBadChar Then
			MessageBox.Show("Nicknames can only contain letters, numbers, dashes, and underscores.", "GameRanger Account Switcher", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Else
			' With ShowDialog, this closes the dialog and returns OK; a rejected name leaves it
			' open for another try.
			Me.DialogResult = Windows.Forms.DialogResult.OK
		End If

		Me.Cursor = Cursors.Default
	End Sub

	Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
		Me.Close()
	End Sub
End Class
