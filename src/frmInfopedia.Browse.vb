Option Strict Off
Option Explicit On
Partial Public Class frmInfopedia
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Steps one entry back with no lower bound check.
	''' </summary>
	Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
		' The next Timer_Tick wraps 0 to the last entry of the selected category.
		lblNumber.Text = CInt(lblNumber.Text) - 1
	End Sub
	Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
		' A number past the last entry is wrapped to 1 on the next tick.
		lblNumber.Text = CInt(lblNumber.Text) + 1
	End Sub
End Class
