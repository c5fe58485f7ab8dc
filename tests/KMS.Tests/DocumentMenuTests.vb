Imports KMS

Public Class DocumentMenuTests
    <Fact>
    Public Sub FileOpenLoadsTheChosenRtfFileAndCancelKeepsTheDocument()
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "kms-open-" & Guid.NewGuid.ToString("N") & ".rtf")
        IO.File.WriteAllText(file, "{\rtf1\ansi Results of an earlier day\par}")
        OnUi(Sub()
                 AnswerFileDialog(Forms.MainForm.OpenFileDialog, file)
                 Forms.MainForm.mnuFileOpen.PerformClick()
                 Assert.Contains("Results of an earlier day", Forms.frmDocument.RichTextBox.Text)
                 Assert.Equal(file, DocumentFileName)
                 Assert.Equal(file, Forms.frmDocument.Text)

                 AnswerFileDialog(Forms.MainForm.OpenFileDialog, Nothing)
                 Forms.MainForm.mnuFileOpen.PerformClick()
                 Assert.Contains("Results of an earlier day", Forms.frmDocument.RichTextBox.Text)
                 Assert.Equal(file, DocumentFileName)
             End Sub)
    End Sub

    <Fact>
    Public Sub EditMenuCutsCopiesPastesAndSelectsInTheDocument()
        OnUi(Sub()
                 Dim document As RichTextBox = Forms.frmDocument.RichTextBox
                 Forms.frmDocument.Show()
                 document.Text = "alpha beta"
                 document.Select(0, 6)
                 Forms.MainForm.mnuEditCut.PerformClick()
                 Assert.Equal("beta", document.Text)
                 document.SelectionStart = 4
                 Forms.MainForm.mnuEditPaste.PerformClick()
                 Assert.Equal("betaalpha ", document.Text.Replace(vbLf, ""))

                 Forms.MainForm.mnuEditSelectAll.PerformClick()
                 Assert.Equal(document.TextLength, document.SelectionLength)
                 Forms.MainForm.mnuEditCopy.PerformClick()
                 document.SelectionStart = 0
                 Forms.MainForm.mnuEditPaste.PerformClick()
                 Assert.Equal("betaalpha betaalpha ", document.Text.Replace(vbLf, ""))
             End Sub)
    End Sub
End Class
