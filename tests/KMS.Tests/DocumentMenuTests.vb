Imports KMS

Public Class DocumentMenuTests
    <Fact>
    Public Sub FileOpenLoadsTheChosenRtfFileAndCancelKeepsTheDocument()
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "kms-open-" & Guid.NewGuid.ToString("N") & ".rtf")
        ' A minimal RTF file whose plain text is the phrase checked below.
        IO.File.WriteAllText(file, "{\rtf1\ansi Results of an earlier day\par}")
        OnUi(Sub()
                 AnswerFileDialog(Forms.MainForm.OpenFileDialog, file)
                 Forms.MainForm.mnuFileOpen.PerformClick()
                 Assert.Contains("Results of an earlier day", Forms.frmDocument.RichTextBox.Text)
                 Assert.Equal(file, DocumentFileName)
                 Assert.Equal(file, Forms.frmDocument.Text)

                 ' Given no file, the dialog's answer must leave the loaded text and
                 ' DocumentFileName as they were.
                 AnswerFileDialog(Forms.MainForm.OpenFileDialog, Nothing)
                 Forms.MainForm.mnuFileOpen.PerformClick()
                 Assert.Contains("Results of an earlier day", Forms.frmDocument.RichTextBox.Text)
                 Assert.Equal(file, DocumentFileName)
             End Sub)
    End Sub

    <Fact>
    Public Sub NewSaveAsAndCloseActOnTheDocumentFile()
        Dim folder As String = IO.Path.GetTempPath() & "kms-doc-" & Guid.NewGuid.ToString("N")
        OnUi(Sub()
                 ' The name is given without an extension: New must add ".rtf", name the window
                 ' after the file and create it at once, as the next asserts show.
                 AnswerFileDialog(Forms.MainForm.SaveFileDialog, folder & "-new")
                 Forms.MainForm.mnuFileNew.PerformClick()
                 Assert.Equal(folder & "-new.rtf", DocumentFileName)
                 Assert.Equal(DocumentFileName, Forms.frmDocument.Text)
                 Assert.True(IO.File.Exists(DocumentFileName))

                 Forms.frmDocument.RichTextBox.Text = "trial results"
                 ' Here the name already ends in ".rtf", and Save As must keep it unchanged and
                 ' write the box's text into that file.
                 AnswerFileDialog(Forms.MainForm.SaveFileDialog, folder & "-copy.rtf")
                 Forms.MainForm.mnuFileSaveAs.PerformClick()
                 Assert.Equal(folder & "-copy.rtf", DocumentFileName)
                 Assert.Contains("trial results", IO.File.ReadAllText(DocumentFileName))

                 Forms.MainForm.mnuFileClose.PerformClick()
                 ' Close must take the document window out of the application's open forms.
                 Assert.False(Application.OpenForms.Cast(Of Form).Any(Function(f) TypeOf f Is frmDocument))
             End Sub)
    End Sub

    <Fact>
    Public Sub CancelInTheSaveDialogLeavesTheFileAndTheDocument()
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "kms-save-" & Guid.NewGuid.ToString("N") & ".rtf")
        ' The file gets known contents first, so any write by Save would show in the exact compare
        ' below.
        IO.File.WriteAllText(file, "{\rtf1\ansi saved earlier\par}")
        OnUi(Sub()
                 DocumentFileName = file
                 Forms.frmDocument.Show()
                 Forms.frmDocument.RichTextBox.Text = "not to be saved"
                 AnswerFileDialog(Forms.MainForm.SaveFileDialog, Nothing)
                 ' Save goes through the save dialog here; with no file given it must write
                 ' nothing and keep DocumentFileName.
                 Forms.MainForm.mnuFileSave.PerformClick()
                 Assert.Equal("{\rtf1\ansi saved earlier\par}", IO.File.ReadAllText(file))
                 Assert.Equal(file, DocumentFileName)
             End Sub)
    End Sub

    <Fact>
    Public Sub EditMenuCutsCopiesPastesAndSelectsInTheDocument()
        OnUi(Sub()
                 Dim document As RichTextBox = Forms.frmDocument.RichTextBox
                 Forms.frmDocument.Show()
                 document.Text = "alpha beta"
                 ' Characters 0 to 5 are "alpha " with its space, so the cut leaves "beta".
                 document.Select(0, 6)
                 Forms.MainForm.mnuEditCut.PerformClick()
                 Assert.Equal("beta", document.Text)
                 document.SelectionStart = 4
                 Forms.MainForm.mnuEditPaste.PerformClick()
                 ' Pasting at 4, the end of "beta", gives "betaalpha "; line feeds are dropped
                 ' from the compare so only the pasted characters count.
                 Assert.Equal("betaalpha ", document.Text.Replace(vbLf, ""))

                 Forms.MainForm.mnuEditSelectAll.PerformClick()
                 Assert.Equal(document.TextLength, document.SelectionLength)
                 Forms.MainForm.mnuEditCopy.PerformClick()
                 document.SelectionStart = 0
                 Forms.MainForm.mnuEditPaste.PerformClick()
                 ' Select All then Copy takes "betaalpha ", and pasting it at 0 doubles the text.
                 Assert.Equal("betaalpha betaalpha ", document.Text.Replace(vbLf, ""))
             End Sub)
    End Sub
End Class
