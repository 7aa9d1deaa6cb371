''' <summary>
''' Asks for the name, sex and difficulty of a new hero. StartGame reads them back from Game.dat
''' after the dialog, so they are written whichever way it closes.
''' </summary>
Public Class frmNewGame

    ''' <summary>
    ''' Writes name, sex ("M" or "F") and difficulty (1 Easy to 4 Nightmare), in that order.
    ''' </summary>
    Private Sub frmNewGame_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Dim strSex As String = "F"
        If radMale.Checked Then strSex = "M"
        FileOpen(1, "Game.dat", OpenMode.Output)
        Write(1, txtName.Text, strSex, cboDifficulty.SelectedIndex + 1)
        FileClose(1)
    End Sub

End Class
