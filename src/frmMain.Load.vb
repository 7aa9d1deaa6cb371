' Runs the main form's startup. It first fills the 121-cell grid of picture boxes and seeds the
' random generator. It then imports data and shows the title screen as a modal dialog. After that
' dialog closes, it reads a token from Game.dat and either starts a new game or runs the load-menu
' handler. The grid must be filled before either branch runs, because both follow the title
' screen.
Option Strict Off
Option Explicit On
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Runs once, when the form is first loading and before it is shown, so every step below
	''' finishes before the main window appears.
	''' </summary>
	Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Dim frmTitle As New Title()
		
		' The first index is the number before the "x" in the control name and the second is the
		' number after it, so pic3x7 ends up at picPictures(3, 7). Only indexes 1 to 11 are
		' filled, so the array's bounds must reach at least 11 in both dimensions.
		picPictures(1, 1) = pic1x1
		picPictures(2, 1) = pic2x1
		picPictures(3, 1) = pic3x1
		picPictures(4, 1) = pic4x1
		picPictures(5, 1) = pic5x1
		picPictures(6, 1) = pic6x1
		picPictures(7, 1) = pic7x1
		picPictures(8, 1) = pic8x1
		picPictures(9, 1) = pic9x1
		picPictures(10, 1) = pic10x1
		picPictures(11, 1) = pic11x1
		
		picPictures(1, 2) = pic1x2
		picPictures(2, 2) = pic2x2
		picPictures(3, 2) = pic3x2
		picPictures(4, 2) = pic4x2
		picPictures(5, 2) = pic5x2
		picPictures(6, 2) = pic6x2
		picPictures(7, 2) = pic7x2
		picPictures(8, 2) = pic8x2
		picPictures(9, 2) = pic9x2
		picPictures(10, 2) = pic10x2
		picPictures(11, 2) = pic11x2
		
		picPictures(1, 3) = pic1x3
		picPictures(2, 3) = pic2x3
		picPictures(3, 3) = pic3x3
		picPictures(4, 3) = pic4x3
		picPictures(5, 3) = pic5x3
		picPictures(6, 3) = pic6x3
		picPictures(7, 3) = pic7x3
		picPictures(8, 3) = pic8x3
		picPictures(9, 3) = pic9x3
		picPictures(10, 3) = pic10x3
		picPictures(11, 3) = pic11x3
		
		picPictures(1, 4) = pic1x4
		picPictures(2, 4) = pic2x4
		picPictures(3, 4) = pic3x4
		picPictures(4, 4) = pic4x4
		picPictures(5, 4) = pic5x4
		picPictures(6, 4) = pic6x4
		picPictures(7, 4) = pic7x4
		picPictures(8, 4) = pic8x4
		picPictures(9, 4) = pic9x4
		picPictures(10, 4) = pic10x4
		picPictures(11, 4) = pic11x4
		
		picPictures(1, 5) = pic1x5
		picPictures(2, 5) = pic2x5
		picPictures(3, 5) = pic3x5
		picPictures(4, 5) = pic4x5
		picPictures(5, 5) = pic5x5
		picPictures(6, 5) = pic6x5
		picPictures(7, 5) = pic7x5
		picPictures(8, 5) = pic8x5
		picPictures(9, 5) = pic9x5
		picPictures(10, 5) = pic10x5
		picPictures(11, 5) = pic11x5
		
		picPictures(1, 6) = pic1x6
		picPictures(2, 6) = pic2x6
		picPictures(3, 6) = pic3x6
		picPictures(4, 6) = pic4x6
		picPictures(5, 6) = pic5x6
		picPictures(6, 6) = pic6x6
		picPictures(7, 6) = pic7x6
		picPictures(8, 6) = pic8x6
		picPictures(9, 6) = pic9x6
		picPictures(10, 6) = pic10x6
		picPictures(11, 6) = pic11x6
		
		picPictures(1, 7) = pic1x7
		picPictures(2, 7) = pic2x7
		picPictures(3, 7) = pic3x7
		picPictures(4, 7) = pic4x7
		picPictures(5, 7) = pic5x7
		picPictures(6, 7) = pic6x7
		picPictures(7, 7) = pic7x7
		picPictures(8, 7) = pic8x7
		picPictures(9, 7) = pic9x7
		picPictures(10, 7) = pic10x7
		picPictures(11, 7) = pic11x7
		
		picPictures(1, 8) = pic1x8
		picPictures(2, 8) = pic2x8
		picPictures(3, 8) = pic3x8
		picPictures(4, 8) = pic4x8
		picPictures(5, 8) = pic5x8
		picPictures(6, 8) = pic6x8
		picPictures(7, 8) = pic7x8
		picPictures(8, 8) = pic8x8
		picPictures(9, 8) = pic9x8
		picPictures(10, 8) = pic10x8
		picPictures(11, 8) = pic11x8
		
		picPictures(1, 9) = pic1x9
		picPictures(2, 9) = pic2x9
		picPictures(3, 9) = pic3x9
		picPictures(4, 9) = pic4x9
		picPictures(5, 9) = pic5x9
		picPictures(6, 9) = pic6x9
		picPictures(7, 9) = pic7x9
		picPictures(8, 9) = pic8x9
		picPictures(9, 9) = pic9x9
		picPictures(10, 9) = pic10x9
		picPictures(11, 9) = pic11x9
		
		picPictures(1, 10) = pic1x10
		picPictures(2, 10) = pic2x10
		picPictures(3, 10) = pic3x10
		picPictures(4, 10) = pic4x10
		picPictures(5, 10) = pic5x10
		picPictures(6, 10) = pic6x10
		picPictures(7, 10) = pic7x10
		picPictures(8, 10) = pic8x10
		picPictures(9, 10) = pic9x10
		picPictures(10, 10) = pic10x10
		picPictures(11, 10) = pic11x10
		
		picPictures(1, 11) = pic1x11
		picPictures(2, 11) = pic2x11
		picPictures(3, 11) = pic3x11
		picPictures(4, 11) = pic4x11
		picPictures(5, 11) = pic5x11
		picPictures(6, 11) = pic6x11
		picPictures(7, 11) = pic7x11
		picPictures(8, 11) = pic8x11
		picPictures(9, 11) = pic9x11
		picPictures(10, 11) = pic10x11
		picPictures(11, 11) = pic11x11
		
		' Randomize seeds Rnd from the system timer, so random sequences differ from one run to
		' the next.
		Randomize()
		
		ImportData()
		
		' ShowDialog blocks until the title form closes, so Game.dat is read only after the user
		' leaves the title screen.
		frmTitle.ShowDialog()
		
		Dim Token As String
		' Input reads the file's first value into Token. FileClose frees file number 1 for later
		' FileOpen calls. A missing Game.dat makes FileOpen throw.
		FileOpen(1, "Game.dat", OpenMode.Input)
		Input(1, Token)
		FileClose(1)
		
		' If Token is neither "New" nor "Load", neither branch runs.
		If Token = "New" Then
			Call StartGame()
		End If
		
		If Token = "Load" Then
			' The load event's own sender and e are passed straight to the menu handler, so
			' loading at startup reuses the same path as the File menu.
			Call mnuFileLoad_Click(sender, e)
		End If
		
	End Sub
	
End Class
