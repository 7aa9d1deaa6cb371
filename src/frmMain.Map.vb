' Generates a random 100 by 100 level and draws an 11 by 11 window of it on the form. BuildMap
' fills gintLevel with tile numbers shifted by a per-floor-band base and stamps a random pattern
' into each 10 by 10 block. It then sets the edges, scatters variant tiles, picks a new position
' and one special cell, calls CreateMonsters and resets gintMapSeen. LoadMap reads the tiles
' around gintX, gintY into picPictures and sets the pic6x6 image and background for the band.
' LoadUnitsOnMap then draws units and tooltips over those same cells, so it has to run after
' LoadMap.
Option Strict Off
Option Explicit On 
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Builds the whole level in place, with x as the first index of gintLevel and y as the second.
	''' Every cell from 0 to 100 in both dimensions ends up holding a tile number.
	''' </summary>
	Private Sub BuildMap()
		Dim i As Integer
		Dim j As Integer
		Dim a As Integer
		Dim b As Integer
		Dim c As Integer
		Dim RoomX As Integer
		Dim RoomY As Integer
		
		Dim FloorPic As Integer
		
		' Each band of five floors shifts every tile number by a multiple of four, so tile values
		' 0 to 3 pick one of four tile sets. Floor 7, for example, gives FloorPic 4 and tiles 4 to
		' 7. A floor outside 1 to 20 matches no band and keeps FloorPic at 0.
		If gintFloor > 0 And gintFloor < 6 Then FloorPic = 0
		If gintFloor > 5 And gintFloor < 11 Then FloorPic = 4
		If gintFloor > 10 And gintFloor < 16 Then FloorPic = 8
		If gintFloor > 15 And gintFloor < 21 Then FloorPic = 12
		
		' Starts every cell at the base tile 1 + FloorPic. Later steps change only some cells to
		' 0, 2 or 3 plus FloorPic.
		For a = 1 To 100
			For b = 1 To 100
				gintLevel(b, a) = 1 + FloorPic
			Next 
		Next 
		
		' Visits the 100 block origins. a and b run 0, 10 … 90, so offsets 0 to 9 reach indices 0
		' to 99. Each block rolls c from 1 to 10 and stamps one of ten patterns of 0 + FloorPic
		' cells, each with a one in ten chance.
		For a = 0 To 90 Step 10
			For b = 0 To 90 Step 10
				c = Int(Rnd() * 10) + 1
				' Pattern 1 outlines the block along its four edges, leaving offsets 4 and 5 open
				' in the middle of each side.
				If c = 1 Then
					gintLevel(b, a) = 0 + FloorPic
					gintLevel(b + 1, a) = 0 + FloorPic
					gintLevel(b + 2, a) = 0 + FloorPic
					gintLevel(b + 3, a) = 0 + FloorPic
					gintLevel(b + 6, a) = 0 + FloorPic
					gintLevel(b + 7, a) = 0 + FloorPic
					gintLevel(b + 8, a) = 0 + FloorPic
					gintLevel(b + 9, a) = 0 + FloorPic
					
					gintLevel(b, a + 9) = 0 + FloorPic
					gintLevel(b + 1, a + 9) = 0 + FloorPic
					gintLevel(b + 2, a + 9) = 0 + FloorPic
					gintLevel(b + 3, a + 9) = 0 + FloorPic
					gintLevel(b + 6, a + 9) = 0 + FloorPic
					gintLevel(b + 7, a + 9) = 0 + FloorPic
					gintLevel(b + 8, a + 9) = 0 + FloorPic
					gintLevel(b + 9, a + 9) = 0 + FloorPic
					
					gintLevel(b, a + 1) = 0 + FloorPic
					gintLevel(b, a + 2) = 0 + FloorPic
					gintLevel(b, a + 3) = 0 + FloorPic
					gintLevel(b, a + 6) = 0 + FloorPic
					gintLevel(b, a + 7) = 0 + FloorPic
					gintLevel(b, a + 8) = 0 + FloorPic
					
					gintLevel(b + 9, a + 1) = 0 + FloorPic
					gintLevel(b + 9, a + 2) = 0 + FloorPic
					gintLevel(b + 9, a + 3) = 0 + FloorPic
					gintLevel(b + 9, a + 6) = 0 + FloorPic
					gintLevel(b + 9, a + 7) = 0 + FloorPic
					gintLevel(b + 9, a + 8) = 0 + FloorPic
				End If
				' Pattern 2 is a plus centred on offset (5, 5) with arms two cells long. The
				' centre is written twice.
				If c = 2 Then
					gintLevel(b + 5, a + 3) = 0 + FloorPic
					gintLevel(b + 5, a + 4) = 0 + FloorPic
					gintLevel(b + 5, a + 5) = 0 + FloorPic
					gintLevel(b + 5, a + 6) = 0 + FloorPic
					gintLevel(b + 5, a + 7) = 0 + FloorPic
					
					gintLevel(b + 3, a + 5) = 0 + FloorPic
					gintLevel(b + 4, a + 5) = 0 + FloorPic
					gintLevel(b + 5, a + 5) = 0 + FloorPic
					gintLevel(b + 6, a + 5) = 0 + FloorPic
					gintLevel(b + 7, a + 5) = 0 + FloorPic
				End If
				' Pattern 3 draws rows 3 and 6 and columns 3 and 6, each skipping offsets 4 and 5,
				' so all four lines break at the middle.
				If c = 3 Then
					gintLevel(b + 1, a + 3) = 0 + FloorPic
					gintLevel(b + 2, a + 3) = 0 + FloorPic
					gintLevel(b + 3, a + 3) = 0 + FloorPic
					gintLevel(b + 6, a + 3) = 0 + FloorPic
					gintLevel(b + 7, a + 3) = 0 + FloorPic
					gintLevel(b + 8, a + 3) = 0 + FloorPic
					
					gintLevel(b + 1, a + 6) = 0 + FloorPic
					gintLevel(b + 2, a + 6) = 0 + FloorPic
					gintLevel(b + 3, a + 6) = 0 + FloorPic
					gintLevel(b + 6, a + 6) = 0 + FloorPic
					gintLevel(b + 7, a + 6) = 0 + FloorPic
					gintLevel(b + 8, a + 6) = 0 + FloorPic
					
					gintLevel(b + 3, a + 1) = 0 + FloorPic
					gintLevel(b + 3, a + 2) = 0 + FloorPic
					gintLevel(b + 3, a + 3) = 0 + FloorPic
					gintLevel(b + 3, a + 6) = 0 + FloorPic
					gintLevel(b + 3, a + 7) = 0 + FloorPic
					gintLevel(b + 3, a + 8) = 0 + FloorPic
					
					gintLevel(b + 6, a + 1) = 0 + FloorPic
					gintLevel(b + 6, a + 2) = 0 + FloorPic
					gintLevel(b + 6, a + 3) = 0 + FloorPic
					gintLevel(b + 6, a + 6) = 0 + FloorPic
					gintLevel(b + 6, a + 7) = 0 + FloorPic
					gintLevel(b + 6, a + 8) = 0 + FloorPic
				End If
				' Pattern 4 draws four corner brackets inside the block, at offsets 2 to 3 and 6
				' to 7.
				If c = 4 Then
					gintLevel(b + 2, a + 2) = 0 + FloorPic
					gintLevel(b + 3, a + 2) = 0 + FloorPic
					gintLevel(b + 6, a + 2) = 0 + FloorPic
					gintLevel(b + 7, a + 2) = 0 + FloorPic
					
					gintLevel(b + 2, a + 7) = 0 + FloorPic
					gintLevel(b + 3, a + 7) = 0 + FloorPic
					gintLevel(b + 6, a + 7) = 0 + FloorPic
					gintLevel(b + 7, a + 7) = 0 + FloorPic
					
					gintLevel(b + 2, a + 3) = 0 + FloorPic
					gintLevel(b + 2, a + 6) = 0 + FloorPic
					gintLevel(b + 7, a + 3) = 0 + FloorPic
					gintLevel(b + 7, a + 6) = 0 + FloorPic
				End If
				' Pattern 5 scatters 1 to 20 cells at random offsets 0 to 9. Repeated picks can
				' land on the same cell, so fewer cells may change.
				If c = 5 Then
					j = Int(Rnd() * 20) + 1
					For i = 1 To j
						gintLevel(Int(Rnd() * 10) + b, Int(Rnd() * 10) + a) = 0 + FloorPic
					Next 
				End If
				' Pattern 6 draws two lines at columns 3 and 6, rows 1 to 8. Pattern 7 is the same
				' shape turned to rows.
				If c = 6 Then
					For j = 1 To 8
						gintLevel(b + 3, a + j) = 0 + FloorPic
						gintLevel(b + 6, a + j) = 0 + FloorPic
					Next 
				End If
				If c = 7 Then
					For j = 1 To 8
						gintLevel(b + j, a + 3) = 0 + FloorPic
						gintLevel(b + j, a + 6) = 0 + FloorPic
					Next 
				End If
				' Pattern 8 draws both diagonals from offset 1 to 8, then resets offset (1, 1) to
				' the base tile, leaving one end of the first diagonal open.
				If c = 8 Then
					For j = 1 To 8
						gintLevel(b + j, a + j) = 0 + FloorPic
						gintLevel(b + 9 - j, a + j) = 0 + FloorPic
					Next 
					gintLevel(b + 1, a + 1) = 1 + FloorPic
				End If
				' Pattern 9 fills the 3 by 3 square at offsets 4 to 6.
				If c = 9 Then
					gintLevel(b + 4, a + 4) = 0 + FloorPic
					gintLevel(b + 5, a + 4) = 0 + FloorPic
					gintLevel(b + 6, a + 4) = 0 + FloorPic
					
					gintLevel(b + 4, a + 5) = 0 + FloorPic
					gintLevel(b + 5, a + 5) = 0 + FloorPic
					gintLevel(b + 6, a + 5) = 0 + FloorPic
					
					gintLevel(b + 4, a + 6) = 0 + FloorPic
					gintLevel(b + 5, a + 6) = 0 + FloorPic
					gintLevel(b + 6, a + 6) = 0 + FloorPic
				End If
				' Pattern 10 draws a three-cell diagonal across each corner of the block.
				If c = 10 Then
					gintLevel(b + 1, a + 3) = 0 + FloorPic
					gintLevel(b + 2, a + 2) = 0 + FloorPic
					gintLevel(b + 3, a + 1) = 0 + FloorPic
					
					gintLevel(b + 6, a + 1) = 0 + FloorPic
					gintLevel(b + 7, a + 2) = 0 + FloorPic
					gintLevel(b + 8, a + 3) = 0 + FloorPic
					
					gintLevel(b + 1, a + 6) = 0 + FloorPic
					gintLevel(b + 2, a + 7) = 0 + FloorPic
					gintLevel(b + 3, a + 8) = 0 + FloorPic
					
					gintLevel(b + 6, a + 8) = 0 + FloorPic
					gintLevel(b + 7, a + 7) = 0 + FloorPic
					gintLevel(b + 8, a + 6) = 0 + FloorPic
				End If
			Next 
		Next 
		
		' Sets rows and columns 0 and 100 to 0 + FloorPic. This runs after the patterns, so no
		' block can undo an edge. It also covers row and column 100, which the blocks never reach.
		For a = 0 To 100
			gintLevel(a, 0) = 0 + FloorPic
			gintLevel(a, 100) = 0 + FloorPic
			gintLevel(0, a) = 0 + FloorPic
			gintLevel(100, a) = 0 + FloorPic
		Next 
		
		' On interior cells still holding the base tile, a roll of 1 to 100 swaps in variants: 4
		' gives 2 + FloorPic and 8 gives 3 + FloorPic, about 1% each. Bands with FloorPic 8 or 12
		' also accept 12, so 3 + FloorPic comes up about 2% of the time there.
		For a = 1 To 99
			For b = 1 To 99
				c = Int(Rnd() * 100) + 1
				If FloorPic = 0 Or FloorPic = 4 Then
					If c = 4 And gintLevel(b, a) = 1 + FloorPic Then gintLevel(b, a) = 2 + FloorPic
					If c = 8 And gintLevel(b, a) = 1 + FloorPic Then gintLevel(b, a) = 3 + FloorPic
				End If
				
				If FloorPic = 8 Or FloorPic = 12 Then
					If c = 4 And gintLevel(b, a) = 1 + FloorPic Then gintLevel(b, a) = 2 + FloorPic
					If c = 8 And gintLevel(b, a) = 1 + FloorPic Then gintLevel(b, a) = 3 + FloorPic
					If c = 12 And gintLevel(b, a) = 1 + FloorPic Then gintLevel(b, a) = 3 + FloorPic
				End If
			Next 
		Next 
		
		' Saves the old position in gintTX, gintTY before drawing a new one. Int(Rnd() * 97) + 2
		' gives 2 to 98, since Rnd stays below 1. The chosen cell is then forced to the base tile,
		' whatever the patterns put there.
		gintTX = gintX
		gintTY = gintY
		gintX = Int(Rnd() * 97) + 2
		gintY = Int(Rnd() * 97) + 2
		gintLevel(gintX, gintY) = 1 + FloorPic
		
		' Retries random cells in 2 to 98 until one holds the base tile. Because the cell at
		' gintX, gintY was just set to that tile, a match always exists and the loop ends.
		Do 
			RoomX = Int((Rnd() * 97) + 2)
			RoomY = Int((Rnd() * 97) + 2)
		Loop Until gintLevel(RoomX, RoomY) = 1 + FloorPic
		
		' Below floor 20 the found cell gets tile 16. This is a fixed number, not shifted by
		' FloorPic. Floor 20 keeps the base tile there.
		If gintFloor < 20 Then gintLevel(RoomX, RoomY) = 16
		
		' CreateMonsters runs only after the terrain and the position are final.
		Call CreateMonsters()
		
		' Sets gintMapSeen to -1 for cells 1 to 100 in both dimensions, so the seen state starts
		' fresh for this level.
		For a = 1 To 100
			For b = 1 To 100
				gintMapSeen(b, a) = -1
			Next 
		Next 
	End Sub
	
	''' <summary>
	''' Fills the 11 by 11 grid so that cell (6, 6) shows gintLevel at gintX, gintY and every other
	''' cell shows the tile at offsets -5 to +5. With gintX = 2, for example, column 1 asks for
	''' index -3.
	''' </summary>
	Private Sub LoadMap()
		Dim x As Integer
		Dim y As Integer
		
		For y = 1 To 11
			For x = 1 To 11
				' A lookup past the bounds of gintLevel or the image list throws. The Catch then
				' shows image 17 in that cell, so a window near the map border still draws
				' completely.
				Try 
					picPictures(x, y).Image = ImageList.Images(gintLevel(gintX + (x - 6), gintY + (y - 6)))
				Catch
					picPictures(x, y).Image = ImageList.Images(17)
				End Try
			Next 
		Next 
		
		' Picks the pic6x6 image and the background for the floor band, using the same five-floor
		' bands as BuildMap. Every If is evaluated, so a later match overrides an earlier one. If
		' nothing matches, pic6x6 keeps the image it already had.
		If gintFloor > 0 And gintFloor < 6 Then
			' Human images depend on sex and gintDefense in three ranges: below 15, 15 to 29, and
			' 30 or more. For sex M, a defense of 14 gives index 70 and 20 gives 71.
			If gstrSex = "M" And gstrRace = "Human" And gintDefense < 15 Then pic6x6.Image = Monsters.Images(70)
			If gstrSex = "M" And gstrRace = "Human" And gintDefense > 14 And gintDefense < 30 Then pic6x6.Image = Monsters.Images(71)
			If gstrSex = "M" And gstrRace = "Human" And gintDefense > 29 Then pic6x6.Image = Monsters.Images(72)
			If gstrSex = "F" And gstrRace = "Human" And gintDefense < 15 Then pic6x6.Image = Monsters.Images(67)
			If gstrSex = "F" And gstrRace = "Human" And gintDefense > 14 And gintDefense < 30 Then pic6x6.Image = Monsters.Images(68)
			If gstrSex = "F" And gstrRace = "Human" And gintDefense > 29 Then pic6x6.Image = Monsters.Images(69)
			
			' Every other race uses a fixed index. Vampire is the only one of these split by sex.
			If gstrRace = "Succubus" Then pic6x6.Image = Monsters.Images(74)
			If gstrRace = "Tormenter" Then pic6x6.Image = Monsters.Images(75)
			If gstrSex = "M" And gstrRace = "Vampire" Then pic6x6.Image = Monsters.Images(76)
			If gstrSex = "F" And gstrRace = "Vampire" Then pic6x6.Image = Monsters.Images(77)
			
			If gstrRace = "Bone Warrior" Then pic6x6.Image = Monsters.Images(6)
			If gstrRace = "Tormented Soul" Then pic6x6.Image = Monsters.Images(60)
			If gstrRace = "Mutant Corpse" Then pic6x6.Image = Monsters.Images(40)
			If gstrRace = "Werewolf" Then pic6x6.Image = Monsters.Images(29)
			
			Me.BackgroundImage = BackList.Images(0)
		End If
		
		' Makes the same choices as the first band, read from Monsters2, with background 1. The
		' next two bands follow the same pattern with Monsters3 and Monsters4.
		If gintFloor > 5 And gintFloor < 11 Then
			If gstrSex = "M" And gstrRace = "Human" And gintDefense < 15 Then pic6x6.Image = Monsters2.Images(70)
			If gstrSex = "M" And gstrRace = "Human" And gintDefense > 14 And gintDefense < 30 Then pic6x6.Image = Monsters2.Images(71)
			If gstrSex = "M" And gstrRace = "Human" And gintDefense > 29 Then pic6x6.Image = Monsters2.Images(72)
			If gstrSex = "F" And gstrRace = "Human" And gintDefense < 15 Then pic6x6.Image = Monsters2.Images(67)
			If gstrSex = "F" And gstrRace = "Human" And gintDefense > 14 And gintDefense < 30 Then pic6x6.Image = Monsters2.Images(68)
			If gstrSex = "F" And gstrRace = "Human" And gintDefense > 29 Then pic6x6.Image = Monsters2.Images(69)
			
			If gstrRace = "Succubus" Then pic6x6.Image = Monsters2.Images(74)
			If gstrRace = "Tormenter" Then pic6x6.Image = Monsters2.Images(75)
			If gstrSex = "M" And gstrRace = "Vampire" Then pic6x6.Image = Monsters2.Images(76)
			If gstrSex = "F" And gstrRace = "Vampire" Then pic6x6.Image = Monsters2.Images(77)
			
			If gstrRace = "Bone Warrior" Then pic6x6.Image = Monsters2.Images(6)
			If gstrRace = "Tormented Soul" Then pic6x6.Image = Monsters2.Images(60)
			If gstrRace = "Mutant Corpse" Then pic6x6.Image = Monsters2.Images(40)
			If gstrRace = "Werewolf" Then pic6x6.Image = Monsters2.Images(29)
			
			Me.BackgroundImage = BackList.Images(1)
		End If
		
		If gintFloor > 10 And gintFloor < 16 Then
			If gstrSex = "M" And gstrRace = "Human" And gintDefense < 15 Then pic6x6.Image = Monsters3.Images(70)
			If gstrSex = "M" And gstrRace = "Human" And gintDefense > 14 And gintDefense < 30 Then pic6x6.Image = Monsters3.Images(71)
			If gstrSex = "M" And gstrRace = "Human" And gintDefense > 29 Then pic6x6.Image = Monsters3.Images(72)
			If gstrSex = "F" And gstrRace = "Human" And gintDefense < 15 Then pic6x6.Image = Monsters3.Images(67)
			If gstrSex = "F" And gstrRace = "Human" And gintDefense > 14 And gintDefense < 30 Then pic6x6.Image = Monsters3.Images(68)
			If gstrSex = "F" And gstrRace = "Human" And gintDefense > 29 Then pic6x6.Image = Monsters3.Images(69)
			
			If gstrRace = "Succubus" Then pic6x6.Image = Monsters3.Images(74)
			If gstrRace = "Tormenter" Then pic6x6.Image = Monsters3.Images(75)
			If gstrSex = "M" And gstrRace = "Vampire" Then pic6x6.Image = Monsters3.Images(76)
			If gstrSex = "F" And gstrRace = "Vampire" Then pic6x6.Image = Monsters3.Images(77)
			
			If gstrRace = "Bone Warrior" Then pic6x6.Image = Monsters3.Images(6)
			If gstrRace = "Tormented Soul" Then pic6x6.Image = Monsters3.Images(60)
			If gstrRace = "Mutant Corpse" Then pic6x6.Image = Monsters3.Images(40)
			If gstrRace = "Werewolf" Then pic6x6.Image = Monsters3.Images(29)
			
			Me.BackgroundImage = BackList.Images(2)
		End If
		
		If gintFloor > 15 And gintFloor < 21 Then
			If gstrSex = "M" And gstrRace = "Human" And gintDefense < 15 Then pic6x6.Image = Monsters4.Images(70)
			If gstrSex = "M" And gstrRace = "Human" And gintDefense > 14 And gintDefense < 30 Then pic6x6.Image = Monsters4.Images(71)
			If gstrSex = "M" And gstrRace = "Human" And gintDefense > 29 Then pic6x6.Image = Monsters4.Images(72)
			If gstrSex = "F" And gstrRace = "Human" And gintDefense < 15 Then pic6x6.Image = Monsters4.Images(67)
			If gstrSex = "F" And gstrRace = "Human" And gintDefense > 14 And gintDefense < 30 Then pic6x6.Image = Monsters4.Images(68)
			If gstrSex = "F" And gstrRace = "Human" And gintDefense > 29 Then pic6x6.Image = Monsters4.Images(69)
			
			If gstrRace = "Succubus" Then pic6x6.Image = Monsters4.Images(74)
			If gstrRace = "Tormenter" Then pic6x6.Image = Monsters4.Images(75)
			If gstrSex = "M" And gstrRace = "Vampire" Then pic6x6.Image = Monsters4.Images(76)
			If gstrSex = "F" And gstrRace = "Vampire" Then pic6x6.Image = Monsters4.Images(77)
			
			If gstrRace = "Bone Warrior" Then pic6x6.Image = Monsters4.Images(6)
			If gstrRace = "Tormented Soul" Then pic6x6.Image = Monsters4.Images(60)
			If gstrRace = "Mutant Corpse" Then pic6x6.Image = Monsters4.Images(40)
			If gstrRace = "Werewolf" Then pic6x6.Image = Monsters4.Images(29)
			
			Me.BackgroundImage = BackList.Images(3)
		End If
		
		' What is drawn here has been seen, for the mini-map.
		UpdateMiniMap()
	End Sub

	
	''' <summary>
	''' Draws units over the terrain in the 11 by 11 grid. It must run after LoadMap, or the terrain
	''' images would cover the units.
	''' </summary>
	Private Sub LoadUnitsOnMap()
		Dim x As Integer
		Dim y As Integer
		
		' Clears every tooltip first, so cells without a unit show no tooltip.
		For x = 1 To 11
			For y = 1 To 11
				ToolTip.SetToolTip(picPictures(x, y), "")
			Next 
		Next 
		For y = 1 To 11
			For x = 1 To 11
				' gintUsed and gintUsedPic are indexed by grid cell, not by map position. A
				' positive gintUsed marks a unit. gintUsedPic is one-based, so picture 5 draws
				' image 4 of the band's list. On a floor outside 1 to 20, no list is chosen and
				' the terrain image stays.
				If gintUsed(x, y) > 0 Then
					If gintFloor > 0 And gintFloor < 6 Then picPictures(x, y).Image = Monsters.Images(gintUsedPic(x, y) - 1)
					If gintFloor > 5 And gintFloor < 11 Then picPictures(x, y).Image = Monsters2.Images(gintUsedPic(x, y) - 1)
					If gintFloor > 10 And gintFloor < 16 Then picPictures(x, y).Image = Monsters3.Images(gintUsedPic(x, y) - 1)
					If gintFloor > 15 And gintFloor < 21 Then picPictures(x, y).Image = Monsters4.Images(gintUsedPic(x, y) - 1)
					
					' gintUsed holds a monster index into the name and hostility arrays. Hostility
					' 1, 2 and 3 give Friendly, Unknown and Hostile. Any other value leaves the
					' tooltip empty. vbCrLf puts the status on a second line.
					If gintMonsterHostile(gintUsed(x, y)) = 1 Then ToolTip.SetToolTip(picPictures(x, y), gstrMonsterName(gintUsed(x, y)) & vbCrLf & "Friendly")
					If gintMonsterHostile(gintUsed(x, y)) = 2 Then ToolTip.SetToolTip(picPictures(x, y), gstrMonsterName(gintUsed(x, y)) & vbCrLf & "Unknown")
					If gintMonsterHostile(gintUsed(x, y)) = 3 Then ToolTip.SetToolTip(picPictures(x, y), gstrMonsterName(gintUsed(x, y)) & vbCrLf & "Hostile")
				End If
			Next 
		Next 
	End Sub
End Class
