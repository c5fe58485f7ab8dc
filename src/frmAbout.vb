''' <summary>
''' Help > About: the program's title, version, copyright and description.
''' </summary>
Friend Class frmAbout
	Inherits System.Windows.Forms.Form

	Private Sub frmAbout_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Me.Text = "About " & My.Application.Info.Title
		lblTitle.Text = My.Application.Info.Title
		lblVersion.Text = "Version " & My.Application.Info.Version.ToString
		lblCopyright.Text = My.Application.Info.Copyright
		lblDescription.Text = My.Application.Info.Description
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Me.Close()
	End Sub
End Class
