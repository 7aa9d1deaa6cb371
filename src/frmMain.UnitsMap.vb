' Rebuilds the occupancy grids around the player at (gintX, gintY). UpdateUnitsMap clears the 11
' by 11 screen grid gintUsed and the 100 by 100 world grid gintMapUsed, then marks the player's
' world tile. It then walks all 50 monster slots. Each named monster with status(i, 3) = 0 that
' lies within five tiles of the player on both axes is placed in the 11 by 11 window. Its slot
' number goes into gintUsed at that screen cell, its world tile is marked in gintMapUsed, and a
' picture number chosen from its name goes into gintUsedPic at the same cell.
Option Strict Off
Option Explicit On

Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' The result depends only on gintX, gintY and the monster arrays at the time of the call.
	''' gintUsed and gintMapUsed are cleared on every call, but gintUsedPic is only written here,
	''' never reset.
	''' </summary>
	Private Sub UpdateUnitsMap()

		' X and Y serve as loop variables both for clearing and for the window scan. j and k count
		' the screen column and row during the scan.
		Dim X As Integer, Y As Integer, i As Integer, j As Integer, k As Integer
		' Each entry is indexed by monster slot. intScreenX holds the screen column (1 to 11) and
		' intScreenY holds the screen row (1 to 11).
		Dim intScreenX(50) As Integer, intScreenY(50) As Integer

		' Clears indices 1 to 11 on both axes; index 0 is not touched. The writes below use only 1
		' to 11.
		For Y = 1 To 11
			For X = 1 To 11
				gintUsed(Y, X) = 0
			Next
		Next
		' The clear uses (Y, X) order while the writes below use (X, Y). Both ranges run 1 to 100,
		' so the same square is cleared either way.
		For Y = 1 To 100
			For X = 1 To 100
				gintMapUsed(Y, X) = 0
			Next
		Next
		' The player's tile is marked before the monsters. A monster on the same tile would set it
		' to 1 again.
		gintMapUsed(gintX, gintY) = 1
		For i = 1 To 50

			' The strict bounds accept gintX - 5 through gintX + 5, the same span the scan below
			' walks. For example, with gintX = 50 the monster X values 45 to 55 pass, while 44 and
			' 56 fail. VB's And evaluates every operand, so all three arrays are read even for
			' slots with an empty name.
			If gstrMonsterName(i) <> "" And (gintMonsterX(i) > (gintX - 6) And gintMonsterX(i) < (gintX + 6) And gintMonsterY(i) > (gintY - 6) And gintMonsterY(i) < (gintY + 6)) And gintMonsterStatus(i, 3) = 0 Then
				' j restarts at 1 for each monster. k counts rows from the top of the window.
				j = 1
				k = 1
				' Worked example: a player at (50,50) and a monster at (52,48) give intScreenX = 8 and
				' intScreenY = 4. This is the same as X - gintX + 6 and Y - gintY + 6.
				For Y = (gintY - 5) To (gintY + 5)
					For X = (gintX - 5) To (gintX + 5)
						' Because the range test above matches the scanned window, exactly one (X,
						' Y) pair matches. This means intScreenX(i) and intScreenY(i) are always
						' set to 1 to 11 before they are used.
						If gintMonsterX(i) = X And gintMonsterY(i) = Y Then
							intScreenX(i) = j
							intScreenY(i) = k
						End If
						' Moves one column right. After the last column j reaches 12, but it is
						' reset before the next row.
						j = (j + 1)
					Next X
					' Starts the next row at column 1 and advances the row counter.
					j = 1
					k = (k + 1)
				Next Y
				' The outer If already requires status(i, 3) = 0, so this test holds for every
				' monster that reaches it.
				If gintMonsterStatus(i, 3) = 0 Then
					' The first index is the screen column and the second the row. If two slots
					' map to the same cell, the later slot overwrites the earlier one, so the
					' highest slot number wins; the picture below follows the same rule.
					gintUsed(intScreenX(i), intScreenY(i)) = i
					' World grid indexed as (X, Y), matching the player mark above.
					gintMapUsed(gintMonsterX(i), gintMonsterY(i)) = 1
				End If
				' Each test compares the whole name with =. Because all the listed names differ,
				' at most one of these lines writes for a given monster. A name missing from the
				' list leaves the gintUsedPic cell with whatever value it held before.
				If gstrMonsterName(i) = "Adventurer" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 1
				If gstrMonsterName(i) = "Assassin" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 2
				If gstrMonsterName(i) = "Black Dragon" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 3
				If gstrMonsterName(i) = "Black Mage" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 4
				If gstrMonsterName(i) = "Black Unicorn" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 5
				If gstrMonsterName(i) = "Black Wizard" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 6
				If gstrMonsterName(i) = "Bone Warrior" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 7
				If gstrMonsterName(i) = "Cloaked Figure" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 8
				If gstrMonsterName(i) = "Corrupt Cleric" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 9
				If gstrMonsterName(i) = "Corrupted One" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 10
				If gstrMonsterName(i) = "Dark Cleric" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 11
				If gstrMonsterName(i) = "Dark Lord" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 12
				If gstrMonsterName(i) = "Death Gremlin" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 13
				If gstrMonsterName(i) = "Death Knight" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 14
				If gstrMonsterName(i) = "Death Mage" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 15
				If gstrMonsterName(i) = "Death Reaper" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 16
				If gstrMonsterName(i) = "Dirt Dragon" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 17
				If gstrMonsterName(i) = "Dread Lord" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 18
				If gstrMonsterName(i) = "Energy Lord" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 19
				' Picture numbers run 1 to 67 in list order from Adventurer through Wraith.
				If gstrMonsterName(i) = "Fire Lord" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 20
				If gstrMonsterName(i) = "Flesh Tearer" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 21
				If gstrMonsterName(i) = "Ghast" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 22
				If gstrMonsterName(i) = "Ghoul" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 23
				If gstrMonsterName(i) = "Giant Bat" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 24
				If gstrMonsterName(i) = "Giant Rat" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 25
				If gstrMonsterName(i) = "Giant Snake" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 26
				If gstrMonsterName(i) = "Giant Spider" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 27
				If gstrMonsterName(i) = "Goblin" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 28
				If gstrMonsterName(i) = "Golem" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 29
				If gstrMonsterName(i) = "Greater Werewolf" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 30
				If gstrMonsterName(i) = "Gremlin" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 31
				If gstrMonsterName(i) = "Harpy" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 32
				If gstrMonsterName(i) = "Hellcat" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 33
				If gstrMonsterName(i) = "Hermit" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 34
				If gstrMonsterName(i) = "Ice Lord" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 35
				If gstrMonsterName(i) = "Iron Golem" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 36
				If gstrMonsterName(i) = "Jailer" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 37
				If gstrMonsterName(i) = "Knight" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 38
				If gstrMonsterName(i) = "Lost Adventurer" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 39
				If gstrMonsterName(i) = "Magician" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 40
				If gstrMonsterName(i) = "Mutant Corpse" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 41
				If gstrMonsterName(i) = "Ogre" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 42
				If gstrMonsterName(i) = "Plague Spider" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 43
				If gstrMonsterName(i) = "Plague Wyrm" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 44
				If gstrMonsterName(i) = "Red Mage" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 45
				If gstrMonsterName(i) = "Rock Golem" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 46
				If gstrMonsterName(i) = "Rogue" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 47
				If gstrMonsterName(i) = "Scarab" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 48
				If gstrMonsterName(i) = "Shade" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 49
				If gstrMonsterName(i) = "Shadow Dancer" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 50
				If gstrMonsterName(i) = "Skeleton" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 51
				If gstrMonsterName(i) = "Skeletal Archer" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 52
				If gstrMonsterName(i) = "Sorceress" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 53
				If gstrMonsterName(i) = "Soul Sucker" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 54
				If gstrMonsterName(i) = "Succubus" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 55
				If gstrMonsterName(i) = "Sun Goblin" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 56
				If gstrMonsterName(i) = "The Executioner" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 57
				If gstrMonsterName(i) = "The Siren" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 58
				If gstrMonsterName(i) = "Thief" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 59
				If gstrMonsterName(i) = "Thug" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 60
				If gstrMonsterName(i) = "Tormented Soul" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 61
				If gstrMonsterName(i) = "Tormenter" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 62
				If gstrMonsterName(i) = "Vampire" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 63
				If gstrMonsterName(i) = "Vampire Mage" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 64
				If gstrMonsterName(i) = "Vampiress" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 65
				If gstrMonsterName(i) = "Werewolf" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 66
				If gstrMonsterName(i) = "Wraith" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 67
				' The last two entries break the run: Young Ogre gets 74 and Zombie 79, not 68 and
				' 69.
				If gstrMonsterName(i) = "Young Ogre" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 74
				If gstrMonsterName(i) = "Zombie" And gintMonsterStatus(i, 3) = 0 Then gintUsedPic(intScreenX(i), intScreenY(i)) = 79
			End If
		Next
	End Sub

End Class
