' Title menu: Quit ends the program, while New Game and Load Game overwrite Game.dat with the
' quoted word "New" or "Load" and then close this form.
Option Strict Off
Option Explicit On
Public Class Title
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' End halts the process at once, so form closing events do not run.
    ''' </summary>
    Private Sub btnQuit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQuit.Click
        End
    End Sub

    Private Sub btnLoadGame_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLoadGame.Click
        ' Output mode truncates any existing Game.dat, so the file only ever holds the latest
        ' choice.
        FileOpen(1, "Game.dat", OpenMode.Output)
        Write(1, "Load")
        FileClose(1)
        Me.Close()
    End Sub

    Private Sub btnNewGame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewGame.Click
        FileOpen(1, "Game.dat", OpenMode.Output)
        Write(1, "New")
        FileClose(1)
        Me.Close()
    End Sub
End Class
