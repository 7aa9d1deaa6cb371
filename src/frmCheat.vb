''' <summary>
''' Asks for a cheat code. mnuCheatEnable_Click reads the code back from Game.dat after the dialog,
''' so it is written whichever way the dialog closes.
''' </summary>
Public Class frmCheat

    Private Sub frmCheat_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        FileOpen(1, "Game.dat", OpenMode.Output)
        Write(1, txtCode.Text)
        FileClose(1)
    End Sub

End Class
