''' <summary>
''' Scenarios that end the program with End, run by Ui.Child in a process of their own. Each
''' prints what it saw; only End leaves with exit code 0 before "not ended" is printed.
''' </summary>
Public Module Scenarios

    Public Sub Main(ByVal args() As String)
        Ui.Run(Sub()
                   Select Case args(0)
                       Case "quit"
                           Answer("Title", Sub(f) Click(f, "btnQuit"))
                           Dim main As New frmMain
                           main.Show()
                       Case "exit"
                           Click(NewGame(), "mnuFileExit")
                       Case "win"
                           Dim main As frmMain = NewGame()
                           OnlyMonster(main, "Dread Lord", 0, -1, 3, 1)
                           Unarmoured(main)
                           Answer("frmWin", Sub(f)
                                                Console.WriteLine("shown frmWin: " & Text(f, "lblText"))
                                                Click(f, "btnOK")
                                            End Sub)
                           Click(main, "mnuGameAttack")
                           Click(main, "btnUp")
                   End Select
               End Sub)
        Console.WriteLine("not ended")
        Environment.Exit(1)
    End Sub

End Module
