Option Strict Off
Option Explicit On
Partial Public Class frmInfopedia
	Inherits System.Windows.Forms.Form

	Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
		Dim iReturn As Integer
		Dim MyID As Integer
		' Option Strict Off converts this text to Integer implicitly; non-numeric text throws
		' InvalidCastException.
		MyID = (CStr(lblNumber.Text))
		iReturn = MyID - 1
		lblNumber.Text = CStr(iReturn)
	End Sub
	Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Dim iReturn As Integer
		Dim MyID As Integer
		
		MyID = (CStr(lblNumber.Text))
		iReturn = MyID + 1
		lblNumber.Text = CStr(iReturn)
	End Sub
End Class
