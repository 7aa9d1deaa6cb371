' Shows a scaled-down view of the saved level. On load it reads a 100 by 100 grid of cell codes,
' then the player's x and y, from Game.dat. On each paint it fills a small square per cell in a
' colour chosen by its code, marks the level exit, and draws the player on top. The file is read
' only at load, so the map shows the file as it was then.
Option Strict Off
Option Explicit On

Public Class frmMiniMap

#Region "Game Variables"

    ''' <summary>
    ''' Indexed 1 to 100 in both dimensions; row and column 0 are declared but never filled or
    ''' drawn.
    ''' </summary>
    Dim gintLevel(100, 100) As Integer
    ''' <summary>
    ''' Player position in grid cells, read after the whole grid.
    ''' </summary>
    Dim gintX As Integer
    Dim gintY As Integer

#End Region

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub MiniMap_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strFileLocation As String
        Dim x As Integer, y As Integer

        ' A relative path, so it is resolved against the process's current directory.
        strFileLocation = "Game.dat"

        'Read the level layout into an array (gintLevel)
        FileOpen(1, strFileLocation, OpenMode.Input)
        ' y in the outer loop means the file is read row by row: all 100 x values of row 1, then
        ' row 2, and so on. The file must hold 10000 cell values in that order, followed by the
        ' two coordinates.
        For y = 1 To 100
            For x = 1 To 100
                Input(1, gintLevel(x, y))
            Next
        Next
        Input(1, gintX)
        Input(1, gintY)
        FileClose(1)
    End Sub

    Private Sub frmMiniMap_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim x As Integer, y As Integer

        'Players
        Dim brush As New System.Drawing.SolidBrush(Color.LightGray)

        'Monster
        Dim brush2 As New System.Drawing.SolidBrush(Color.Gray)

        'HealthPotion
        Dim brush3 As New System.Drawing.SolidBrush(Color.Orange)

        'Tree
        Dim brush4 As New System.Drawing.SolidBrush(Color.Brown)

        'Wall
        Dim brush5 As New System.Drawing.SolidBrush(Color.Black)

        'Health Item
        Dim brush6 As New System.Drawing.SolidBrush(Color.Red)

        'Mana Item
        Dim brush7 As New System.Drawing.SolidBrush(Color.Yellow)

        'Level Entrance
        Dim brush8 As New System.Drawing.SolidBrush(Color.Green)

        'Player
        Dim brush10 As New System.Drawing.SolidBrush(Color.White)
        Dim intToLevelX As Integer 'Location of level entrance
        Dim intToLevelY As Integer 'Location of level entrance

        intToLevelY = -1 'Sets level entrance to location unknown
        intToLevelX = -1 'Sets level entrance to location unknown

        ' Each cell becomes a 2 by 2 pixel square at (x * 2, y * 2), so cell (1,1) lands at pixel
        ' (2,2) and the grid spans pixels 2 to 201. Codes with no matching line leave the form
        ' background visible.
        For y = 1 To 100
            For x = 1 To 100
                'Display terrain and items    
                If gintLevel(x, y) = -1 Then e.Graphics.FillRectangle(brush5, x * 2, y * 2, 2, 2) 'Wall
                If gintLevel(x, y) = 0 Then e.Graphics.FillRectangle(brush2, x * 2, y * 2, 2, 2) 'Monster
                If gintLevel(x, y) = 1 Then e.Graphics.FillRectangle(brush, x * 2, y * 2, 2, 2) 'Player
                If gintLevel(x, y) = 2 Then e.Graphics.FillRectangle(brush, x * 2, y * 2, 2, 2) 'Cleric
                If gintLevel(x, y) = 3 Then e.Graphics.FillRectangle(brush, x * 2, y * 2, 2, 2) 'Wizard
                If gintLevel(x, y) = 4 Then e.Graphics.FillRectangle(brush5, x * 2, y * 2, 2, 2) 'Wall
                If gintLevel(x, y) = 5 Then e.Graphics.FillRectangle(brush2, x * 2, y * 2, 2, 2) 'Зомби Дракон
                If gintLevel(x, y) = 6 Then e.Graphics.FillRectangle(brush2, x * 2, y * 2, 2, 2) 'Блиг
                If gintLevel(x, y) = 7 Then e.Graphics.FillRectangle(brush2, x * 2, y * 2, 2, 2) 'Skeleton
                If gintLevel(x, y) = 8 Then e.Graphics.FillRectangle(brush4, x * 2, y * 2, 2, 2) 'Tree
                If gintLevel(x, y) = 9 Then e.Graphics.FillRectangle(brush3, x * 2, y * 2, 2, 2) 'StaminaGain
                If gintLevel(x, y) = 10 Then e.Graphics.FillRectangle(brush3, x * 2, y * 2, 2, 2) 'StaminaGain
                If gintLevel(x, y) = 11 Then e.Graphics.FillRectangle(brush4, x * 2, y * 2, 2, 2) 'Tree
                If gintLevel(x, y) = 12 Then e.Graphics.FillRectangle(brush6, x * 2, y * 2, 2, 2)
                If gintLevel(x, y) = 13 Then e.Graphics.FillRectangle(brush4, x * 2, y * 2, 2, 2) 'Tree
                If gintLevel(x, y) = 14 Then e.Graphics.FillRectangle(brush4, x * 2, y * 2, 2, 2) 'Tree
                If gintLevel(x, y) = 15 Then e.Graphics.FillRectangle(brush6, x * 2, y * 2, 2, 2)
                ' Exit cells draw a larger 10 by 10 square and record their position; with several
                ' exits, the last one in row-by-row scan order is kept.
                If gintLevel(x, y) = 16 Then e.Graphics.FillRectangle(brush8, x * 2, y * 2, 10, 10) : intToLevelY = y : intToLevelX = x  'Level Exit
            Next x
        Next y

        'Draw level entrance
        If intToLevelY > -1 Then e.Graphics.FillRectangle(brush8, intToLevelX * 2, intToLevelY * 2, 5, 5)
        ' Drawn last, so the 5 by 5 player marker sits above any terrain square at that spot.
        e.Graphics.FillRectangle(brush10, gintX * 2, gintY * 2, 5, 5)

    End Sub

End Class
