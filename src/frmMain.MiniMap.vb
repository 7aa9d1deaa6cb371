Option Strict Off
Option Explicit On

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    'Var

    'Sub för att sätta kartan enligt vad man sett
    Public Sub UpdateMiniMap()
        ' Covers an 11 by 11 window around the player.
        For y As Integer = gintY - 5 To gintY + 5
            For x As Integer = gintX - 5 To gintX + 5
                Try
                    ' Out-of-range cells throw and are skipped, so edges of the level need no
                    ' bounds checks.
                    gintMapSeen(x, y) = gintLevel(x, y)
                Catch ex As Exception

                End Try
            Next
        Next
    End Sub
End Class
