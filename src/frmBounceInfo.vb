' Declares a form with no members of its own, so all its behavior comes from the inherited Windows
' Forms Form class.
Option Strict Off
Option Explicit On
Friend Class frmBounceInfo
	Inherits System.Windows.Forms.Form
End Class
