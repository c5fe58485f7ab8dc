''' <summary>
''' The results document. Every Save Trial appends its results here (PasteAndSave); the File menu
''' opens, saves and closes it. Its title is the file name.
''' </summary>
Friend Class frmDocument
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' True while the text matches the file on disk; an edit clears it.
	''' </summary>
	Public SavedChanges As Boolean

	''' <summary>
	''' One plain font for the whole text, and tab stops wide enough that the tab-separated result
	''' tables line up.
	''' </summary>
	Public Sub FormatDocument()
		RichTextBox.SelectAll()
		RichTextBox.SelectionFont = New System.Drawing.Font("Courier New", 10)
		RichTextBox.SelectionTabs = New Integer() {120, 240, 360, 480, 600, 720, 840, 960}
		RichTextBox.Select(RichTextBox.TextLength, 0)
	End Sub

	Private Sub RichTextBox_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RichTextBox.TextChanged
		SavedChanges = False
	End Sub
End Class
