Option Strict Off
Option Explicit On
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '****************************************************************
    'PREFORMANCED ONCE PER TURN PROCEDURES
    '****************************************************************

    '*****'End Turn Button
    Private Sub btnEndTurn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEndTurn.Click
        ' Every counter and scratch value here is a local declared in this block, and most are
        ' reused by several sections in turn. cnt serves the status loops, the retry budgets of
        ' the movement draws and the splash loop. i and j index tables, inventory slots and map
        ' cells. x and y hold candidate tiles, the block value and the dodge roll. sub3 is the
        ' want roll, the traded inventory slot and the axis choice. Each section assigns these
        ' before it reads them.
        Dim cnt As Integer
        Dim i As Integer
        Dim ii As Integer
        Dim j As Integer
        Dim x As Integer
        Dim y As Integer
        Dim mon As Integer
        ' res keeps the player's answer to the trade dialog. It is read only right after one of
        ' the three offer dialogs, and ii is always 1, 2 or 3, so one of those dialogs always
        ' assigns it first.
        Dim res As System.Windows.Forms.DialogResult
        Dim start As Integer
        Dim sub3 As Integer
        Dim target As Integer
        Dim dist As Integer
        Dim skill As Integer
        Dim moves As Integer
        Dim chasing As Integer
        Dim dmg As Integer
        Dim mods As Integer
        ' Both dialogs are created as fresh instances on each press, though at most one of them is
        ' shown. frmGameOver is shown modally before StartGame on a defeat. frmWin is shown before
        ' End when the monster named Dread Lord dies.
        Dim frmGameOver As New frmGameOver
        Dim frmWin As New frmWin

        ' The turn counter rises before any countdown, spawn or monster action. Every press of End
        ' Turn therefore counts once, even when the turn ends early through Exit Sub.
        gintTurns = gintTurns + 1
        'UPDATE STATUSES
        For cnt = 1 To 10
            ' gintStatus(n) holds the turns remaining and gintStatusNum(n) the effect's strength.
            ' When the count hits zero the strength is cleared too, so an expired effect adds
            ' nothing. A cripple set to 3 during this turn's monster pass still counts for the
            ' player's moves at the end of this turn and of the next two.
            If 0 < gintStatus(cnt) Then
                ' Only positive counts are decremented, so a zero duration stays at zero and never
                ' goes negative. Whatever gintStatusNum holds for an inactive status is left alone
                ' until that status runs out again.
                gintStatus(cnt) = gintStatus(cnt) - 1
                If gintStatus(cnt) < 1 Then
                    gintStatus(cnt) = 0
                    gintStatusNum(cnt) = 0
                End If
            End If
        Next
        ' Only occupied slots count down. Empty slots keep their old durations until a spawn
        ' clears them.
        For mon = 1 To 50
            ' The monster countdown uses the same duration and strength layout as the player's,
            ' indexed by slot and status number. The skill section below assigns them as 1 stun, 2
            ' web, 3 cloak, 4 slow, 5 mute, 6 cripple, 7 charm and 8 haste.
            If gstrMonsterName(mon) <> "" Then
                For cnt = 1 To 10
                    ' Expiry follows the player's rule. The count that reaches 0 also clears the
                    ' strength in gintMonsterStatusNum, which cripple's damage cut reads while the
                    ' duration lasts.
                    If 0 < gintMonsterStatus(mon, cnt) Then
                        gintMonsterStatus(mon, cnt) = gintMonsterStatus(mon, cnt) - 1
                        If gintMonsterStatus(mon, cnt) < 1 Then
                            gintMonsterStatus(mon, cnt) = 0
                            gintMonsterStatusNum(mon, cnt) = 0
                        End If
                    End If
                Next
            End If
        Next
        'GET PLAYERS HOSTILES
        Dim monsteraround As Integer = 0
        ' This counts monsters in state 1. The spawn draw below narrows once the count reaches 10.
        For mon = 1 To 50
            ' A slot counts only while it is named and in state 1. Converted victims and monsters
            ' flipped by a transformation are therefore counted in the state they hold now, not
            ' the one they spawned with.
            If gstrMonsterName(mon) <> "" And gintMonsterHostile(mon) = 1 Then
                monsteraround = monsteraround + 1
            End If
        Next
        'MAKE MONSTER APPEAR ONCE PER TURN
        Dim chance As Integer
        ' The spawn roll is taken once per press, so at most one monster can appear per turn
        ' whatever the roll.
        chance = Int(Rnd() * 100)
        ' chance is 0–99 before the level shift, and only more than 84 spawns. The odds are 15%
        ' when the character level equals the floor, 20% when below it and 10% when above it.
        If gintCLevel < gintFloor Then chance = chance + 5
        ' For example, a roll of 82 spawns when the character level is below the floor (82 + 5 =
        ' 87) but not when the levels are equal. A roll of 88 fails when the level is above the
        ' floor (88 − 5 = 83).
        If gintCLevel > gintFloor Then chance = chance - 5
        ' start must return to 0 on every press, because it alone decides whether the first empty
        ' slot found below may still be filled.
        start = 0
        ' Everything from the slot search to the status reset below runs only on a winning roll.
        ' On a losing roll, the monster loop starts with the same occupants as at the end of the
        ' previous turn.
        If chance > 84 Then
            ' Slots are searched from 1 upward. New monsters therefore fill the lowest free slot,
            ' and they act earlier in the monster loop than monsters in higher slots.
            For mon = 1 To 50
                ' start limits the spawn to the first free slot. Later free slots are passed over
                ' this turn, and nothing spawns when all 50 are taken.
                If gstrMonsterName(mon) = "" And start = 0 Then
                    ' The latch is set before the table draw. The remaining iterations of this
                    ' loop still visit every slot, but they skip every other empty one.
                    start = 1
                    'check for player when encountering monster
                    If gstrRace = "Succubus" Or gstrRace = "Tormenter" Or gstrRace = "Bone Warrior" Or gstrRace = "Tormented Soul" Or gstrRace = "Mutant Corpse" Or gstrRace = "Werewolf" Then
                        ' monsteraround counts monsters already in state 1. Once it reaches 10,
                        ' these races draw only entries whose table state is 1 or 2. The other
                        ' races, in the Else branch below, draw only entries with table state 2 or
                        ' 3.
                        If monsteraround < 10 Then
                            Do
                                ' This draws table entries 1–69 until one's level lies between the
                                ' floor minus 4 and the floor itself. On floor 7, levels 3 to 7
                                ' qualify. At least one entry must fall in that band, or this loop
                                ' does not end.
                                j = Int(Rnd() * 69) + 1
                            Loop Until gintDataMonsterLevel(j) = gintFloor Or gintDataMonsterLevel(j) + 1 = gintFloor Or gintDataMonsterLevel(j) + 2 = gintFloor Or gintDataMonsterLevel(j) + 3 = gintFloor Or gintDataMonsterLevel(j) + 4 = gintFloor
                        Else
                            ' Together with the race mapping below, this keeps new spawns out of
                            ' state 1 once ten state-1 monsters are present. The one exception is
                            ' a Succubus player on difficulty 4, where the forced state 3 is then
                            ' mapped to 1.
                            Do
                                j = Int(Rnd() * 69) + 1
                            Loop Until gintDataMonsterLevel(j) = gintFloor And gintDataMonsterHostile(j) < 3 Or gintDataMonsterLevel(j) + 1 = gintFloor And gintDataMonsterHostile(j) < 3 Or gintDataMonsterLevel(j) + 2 = gintFloor And gintDataMonsterHostile(j) < 3 Or gintDataMonsterLevel(j) + 3 = gintFloor And gintDataMonsterHostile(j) < 3 Or gintDataMonsterLevel(j) + 4 = gintFloor And gintDataMonsterHostile(j) < 3
                        End If
                    Else
                        ' Below ten state-1 monsters, every race uses the same band-only draw. The
                        ' race matters again only in the state mapping that follows the copy.
                        If monsteraround < 10 Then
                            Do
                                j = Int(Rnd() * 69) + 1
                            Loop Until gintDataMonsterLevel(j) = gintFloor Or gintDataMonsterLevel(j) + 1 = gintFloor Or gintDataMonsterLevel(j) + 2 = gintFloor Or gintDataMonsterLevel(j) + 3 = gintFloor Or gintDataMonsterLevel(j) + 4 = gintFloor
                        Else
                            ' A Human keeps the drawn states as they are. The Vampire mapping
                            ' below only moves entries to 2. So neither race gains a state-1 spawn
                            ' while the count is ten or more.
                            Do
                                j = Int(Rnd() * 69) + 1
                            Loop Until gintDataMonsterLevel(j) = gintFloor And gintDataMonsterHostile(j) > 1 Or gintDataMonsterLevel(j) + 1 = gintFloor And gintDataMonsterHostile(j) > 1 Or gintDataMonsterLevel(j) + 2 = gintFloor And gintDataMonsterHostile(j) > 1 Or gintDataMonsterLevel(j) + 3 = gintFloor And gintDataMonsterHostile(j) > 1 Or gintDataMonsterLevel(j) + 4 = gintFloor And gintDataMonsterHostile(j) > 1
                        End If
                    End If
                    ' Table entries 62, 63 and 64 are the ones the floor-20 event copies into
                    ' slots 48–50. A random draw that lands on them is replaced by entry 53, 44 or
                    ' 50, so ordinary spawns never produce those three.
                    If j = 64 Then j = 50
                    ' These substitutions run after the level test has accepted the draw. The
                    ' replacement entry, 50, 44 or 53, spawns whatever its own level is.
                    If j = 63 Then j = 44
                    If j = 62 Then j = 53
                    ' The slot copies its stats from table entry j. The difficulty block below
                    ' scales the copy, never the table.
                    gstrMonsterName(mon) = gstrDataMonsterName(j)
                    ' Each field is copied one by one. A field added to the monster tables must
                    ' also be copied here and in the floor-20 summon, or it keeps the value left
                    ' by the slot's previous occupant. The same holds wherever a slot is converted
                    ' without that field being overwritten.
                    gintMonsterLife(mon) = gintDataMonsterLife(j)
                    gintMonsterMana(mon) = gintDataMonsterMana(j)
                    gintMonsterExp(mon) = gintDataMonsterExp(j)
                    gintMonsterDex(mon) = gintDataMonsterDex(j)
                    gintMonsterMinDmg(mon) = gintDataMonsterMinDmg(j)
                    gintMonsterMaxDmg(mon) = gintDataMonsterMaxDmg(j)
                    gintMonsterDef(mon) = gintDataMonsterDef(j)
                    gintMonsterBlock(mon) = gintDataMonsterBlock(j)
                    gintMonsterRange(mon) = gintDataMonsterRange(j)
                    gintMonsterAbs(mon) = gintDataMonsterAbs(j)
                    gintMonsterFire(mon) = gintDataMonsterFire(j)
                    gintMonsterIce(mon) = gintDataMonsterIce(j)
                    gintMonsterLit(mon) = gintDataMonsterLit(j)
                    gintMonsterPois(mon) = gintDataMonsterPois(j)
                    ' The table's moves become the slot's budget of action-loop passes per turn.
                    ' The difficulty bonus and this turn's statuses adjust it later.
                    gintMonsterMoves(mon) = gintDataMonsterMoves(j)
                    gstrMonsterSkill(mon) = gstrDataMonsterSkill(j)
                    ' The cast code reads the skill level for damage, mana cost and status length.
                    ' The skill name is matched against the skill table again on every action-loop
                    ' pass.
                    gintMonsterSkillLvl(mon) = gintDataMonsterSkillLvl(j)
                    gintMonsterDropPercent(mon) = gintDataMonsterDropPercent(j)
                    gstrMonsterDrop(mon) = gstrDataMonsterDrop(j)
                    ' The table state is copied and then adjusted by difficulty and race below.
                    ' The table value gintDataMonsterHostile(j) itself is left untouched, and the
                    ' Tormenter and undead rules read it again.
                    gintMonsterHostile(mon) = gintDataMonsterHostile(j)
                    ' Difficulty 1 keeps table values. At difficulty 2, life 40 becomes 80, damage
                    ' 5–9 becomes 7–13 (Int floors 7.5 and 13.5) and block 10 becomes 15. Keep
                    ' these branches in step with the floor-20 summon and the heal cap.
                    If gintDifficulty = 2 Then
                        ' At difficulty 2, life doubles. Damage, defense and elemental resistances
                        ' grow by half and are floored by Int. Dex, block and absorption rise by
                        ' flat amounts.
                        gintMonsterLife(mon) = gintMonsterLife(mon) * 2
                        gintMonsterDex(mon) = gintMonsterDex(mon) + 2
                        ' Int floors the Double product, so a minimum of 7 becomes 10.5 and is
                        ' stored as 10.
                        gintMonsterMinDmg(mon) = Int(gintMonsterMinDmg(mon) * 1.5)
                        gintMonsterMaxDmg(mon) = Int(gintMonsterMaxDmg(mon) * 1.5)
                        gintMonsterDef(mon) = Int(gintMonsterDef(mon) * 1.5)
                        ' Block is compared with a 0–99 roll in the attack code, so +5 blocks five
                        ' more attacks in every hundred.
                        gintMonsterBlock(mon) = gintMonsterBlock(mon) + 5
                        ' Absorption is subtracted from every melee hit and from Dmg-type skill
                        ' damage, so +1 takes one point off each such hit.
                        gintMonsterAbs(mon) = gintMonsterAbs(mon) + 1
                        gintMonsterFire(mon) = Int(gintMonsterFire(mon) * 1.5)
                        gintMonsterIce(mon) = Int(gintMonsterIce(mon) * 1.5)
                        gintMonsterLit(mon) = Int(gintMonsterLit(mon) * 1.5)
                        gintMonsterPois(mon) = Int(gintMonsterPois(mon) * 1.5)
                        ' Resistances are capped at 100 after scaling, and the skill damage factor
                        ' is (100 − resistance) / 100. 70 at difficulty 2 would be 105 and is held
                        ' at 100, which already blocks all damage of that element.
                        If gintMonsterFire(mon) > 100 Then gintMonsterFire(mon) = 100
                        If gintMonsterIce(mon) > 100 Then gintMonsterIce(mon) = 100
                        If gintMonsterLit(mon) > 100 Then gintMonsterLit(mon) = 100
                        If gintMonsterPois(mon) > 100 Then gintMonsterPois(mon) = 100
                        ' Each extra move is one more pass of the monster's action loop per turn.
                        gintMonsterMoves(mon) = gintMonsterMoves(mon) + 1
                        ' One more skill level adds one per-level step to the skill's damage, mana
                        ' cost and status duration.
                        gintMonsterSkillLvl(mon) = gintMonsterSkillLvl(mon) + 1
                    ElseIf gintDifficulty = 3 Then
                        ' Difficulty 3 triples life and doubles damage, defense and resistances.
                        ' Life 40 becomes 120, damage 5–9 becomes 10–18 and block 10 becomes 20.
                        ' Int changes nothing when doubling whole numbers.
                        gintMonsterLife(mon) = gintMonsterLife(mon) * 3
                        gintMonsterDex(mon) = gintMonsterDex(mon) + 4
                        gintMonsterMinDmg(mon) = Int(gintMonsterMinDmg(mon) * 2)
                        gintMonsterMaxDmg(mon) = Int(gintMonsterMaxDmg(mon) * 2)
                        gintMonsterDef(mon) = Int(gintMonsterDef(mon) * 2)
                        gintMonsterBlock(mon) = gintMonsterBlock(mon) + 10
                        gintMonsterAbs(mon) = gintMonsterAbs(mon) + 2
                        ' Doubling pushes any resistance of 51 or more past 100, and the caps
                        ' below then hold it at 100.
                        gintMonsterFire(mon) = Int(gintMonsterFire(mon) * 2)
                        gintMonsterIce(mon) = Int(gintMonsterIce(mon) * 2)
                        gintMonsterLit(mon) = Int(gintMonsterLit(mon) * 2)
                        gintMonsterPois(mon) = Int(gintMonsterPois(mon) * 2)
                        If gintMonsterFire(mon) > 100 Then gintMonsterFire(mon) = 100
                        If gintMonsterIce(mon) > 100 Then gintMonsterIce(mon) = 100
                        If gintMonsterLit(mon) > 100 Then gintMonsterLit(mon) = 100
                        If gintMonsterPois(mon) > 100 Then gintMonsterPois(mon) = 100
                        ' Two extra moves give two extra action-loop passes per turn.
                        gintMonsterMoves(mon) = gintMonsterMoves(mon) + 2
                        gintMonsterSkillLvl(mon) = gintMonsterSkillLvl(mon) + 2
                    ElseIf gintDifficulty = 4 Then
                        ' Difficulty 4 quadruples life and triples damage, defense and
                        ' resistances. Life 40 becomes 160, damage 5–9 becomes 15–27 and block 10
                        ' becomes 25.
                        gintMonsterLife(mon) = gintMonsterLife(mon) * 4
                        gintMonsterDex(mon) = gintMonsterDex(mon) + 6
                        gintMonsterMinDmg(mon) = Int(gintMonsterMinDmg(mon) * 3)
                        gintMonsterMaxDmg(mon) = Int(gintMonsterMaxDmg(mon) * 3)
                        gintMonsterDef(mon) = Int(gintMonsterDef(mon) * 3)
                        gintMonsterBlock(mon) = gintMonsterBlock(mon) + 15
                        gintMonsterAbs(mon) = gintMonsterAbs(mon) + 4
                        ' Tripling passes 100 for any resistance of 34 or more, so most resisted
                        ' elements reach the cap at this difficulty.
                        gintMonsterFire(mon) = Int(gintMonsterFire(mon) * 3)
                        gintMonsterIce(mon) = Int(gintMonsterIce(mon) * 3)
                        gintMonsterLit(mon) = Int(gintMonsterLit(mon) * 3)
                        gintMonsterPois(mon) = Int(gintMonsterPois(mon) * 3)
                        If gintMonsterFire(mon) > 100 Then gintMonsterFire(mon) = 100
                        If gintMonsterIce(mon) > 100 Then gintMonsterIce(mon) = 100
                        If gintMonsterLit(mon) > 100 Then gintMonsterLit(mon) = 100
                        If gintMonsterPois(mon) > 100 Then gintMonsterPois(mon) = 100
                        gintMonsterMoves(mon) = gintMonsterMoves(mon) + 3
                        gintMonsterSkillLvl(mon) = gintMonsterSkillLvl(mon) + 3
                        ' At difficulty 4 every spawn starts in state 3 before the race mapping
                        ' below. The Succubus rule still turns it into 1. The Tormenter and undead
                        ' rules test the table state, so only entries whose table state is 3
                        ' become 1 there.
                        gintMonsterHostile(mon) = 3
                    End If
                    ' A new monster has not met the player. Both meet and want feed the greeting
                    ' and trade checks.
                    gintMonsterMeet(mon) = 0
                    ' The want is cleared before the roll. A reused slot therefore starts with no
                    ' wanted item unless the roll below sets one.
                    gstrMonsterWant(mon) = ""
                    'Let monster initially want and item
                    sub3 = Int(Rnd() * 19)
                    ' A monster spawned in state 3, before the race mapping, never wants an item.
                    If gintMonsterHostile(mon) = 3 Then sub3 = 0
                    ' Only rolls 9–18 pick an item, each naming item table entry sub3. Rolls 0–8
                    ' leave the monster wanting nothing, so about 10 in 19 monsters not in state 3
                    ' want something. The i > 8 test repeats the loop's own lower bound. At
                    ' difficulty 4, every spawn is in state 3 at this point, so none of them want
                    ' an item.
                    For i = 9 To 18
                        If i > 8 And i = sub3 Then
                            ' The wanted name is copied from the item table. The trade code later
                            ' looks for this exact string among the inventory names.
                            gstrMonsterWant(mon) = gstrDataItemName(i)
                        End If
                    Next
                    'MAKE MONSTER HOSTILE TO PLAYERS RACE
                    If gstrRace = "Succubus" Then
                        ' Under the Succubus mapping, table state 2 stays 2. A Succubus player
                        ' therefore sees a spawn in state 1 only when it was in state 3 before the
                        ' mapping.
                        If gintMonsterHostile(mon) = 1 Then gintMonsterHostile(mon) = 2
                        ' Order matters here. State 1 becomes 2 first, then 3 becomes 1. Swapped,
                        ' a state-3 monster would pass through 1 and end at 2, and this race would
                        ' get no allies from the spawn.
                        If gintMonsterHostile(mon) = 3 Then gintMonsterHostile(mon) = 1
                    End If
                    ' For a Tormenter player at difficulties 1–3, states 1 and 3 swap and 2 stays
                    ' 2. At difficulty 4 the slot starts at 3 and becomes 1 only when its table
                    ' state is 3.
                    If gstrRace = "Tormenter" Then
                        If gintMonsterHostile(mon) = 1 Then gintMonsterHostile(mon) = 3
                        ' This tests the table state, not the slot, so the 1 → 3 change just above
                        ' cannot be undone by it. Only monsters whose table state is 3 end in
                        ' state 1.
                        If gintDataMonsterHostile(j) = 3 Then gintMonsterHostile(mon) = 1
                    End If
                    ' Under the Vampire mapping, a spawn in state 3 stays hostile unless its table
                    ' race is Vampire. Nothing here produces state 1.
                    If gstrRace = "Vampire" Then
                        If gintMonsterHostile(mon) = 1 Then gintMonsterHostile(mon) = 2
                        ' For a Vampire player, state 1 is demoted to 2, and any entry whose table
                        ' race is Vampire is forced to 2 whatever its state.
                        If gstrDataMonsterRace(j) = "Vampire" Then gintMonsterHostile(mon) = 2
                    End If
                    ' Werewolf is grouped with the undead races here, just as it is grouped with
                    ' them and the Succubus and Tormenter races in the spawn draw above.
                    If gstrRace = "Bone Warrior" Or gstrRace = "Tormented Soul" Or gstrRace = "Mutant Corpse" Or gstrRace = "Werewolf" Then
                        ' The undead and were races share the Tormenter mapping, with the same
                        ' table-state test on the next line.
                        If gintMonsterHostile(mon) = 1 Then gintMonsterHostile(mon) = 3
                        If gintDataMonsterHostile(j) = 3 Then gintMonsterHostile(mon) = 1
                    End If
                    'PLACE MONSTER
                    Do
                        ' x and y land within 15 below to 14 above the player's position, clamped
                        ' to 1–99. They are redrawn until the tile code is 1, 5, 9 or 13, so such
                        ' a tile must exist in that window or this loop does not end.
                        x = Int(Rnd() * 30) + gintX - 15
                        ' For example, with the player at x 50, Int(Rnd() * 30) gives 0–29, so x
                        ' lands in 35–64 before clamping.
                        y = Int(Rnd() * 30) + gintY - 15
                        ' The clamps keep both coordinates within 1–99. The neighbour lookups x −
                        ' 1 and x + 1 made later by movement therefore stay within 0–100.
                        If x < 1 Then x = 1
                        If y < 1 Then y = 1
                        If x > 99 Then x = 99
                        If y > 99 Then y = 99
                        ' The slot's position is written on every draw. It holds the latest
                        ' candidate until the loop ends, and then the accepted one. gintMapUsed is
                        ' not consulted for this placement.
                        gintMonsterX(mon) = x
                        gintMonsterY(mon) = y
                    Loop Until gintLevel(gintMonsterX(mon), gintMonsterY(mon)) = 1 Or gintLevel(gintMonsterX(mon), gintMonsterY(mon)) = 5 Or gintLevel(gintMonsterX(mon), gintMonsterY(mon)) = 9 Or gintLevel(gintMonsterX(mon), gintMonsterY(mon)) = 13
                    ' Durations are cleared because the slot may still hold values from a previous
                    ' occupant.
                    For i = 1 To 10
                        ' Only durations are cleared. Strengths left in gintMonsterStatusNum stay,
                        ' but every status effect in this handler checks the duration before it
                        ' uses the strength.
                        gintMonsterStatus(mon, i) = 0
                    Next i
                End If
            Next mon
        End If

        'MONSTER SECTION
        ii = Int(Rnd() * 3) + 1
        ' ii was drawn once before this loop. Every monster that speaks this turn therefore picks
        ' the same line number out of its three.
        For mon = 1 To 50

            ' moves starts from the slot's speed and is adjusted by this turn's statuses. Stun (1)
            ' or charm (7) zero it, slow (4) and cripple (6) take one each, and haste (8) adds
            ' one.
            moves = gintMonsterMoves(mon)
            'UPDATE MONSTER'S MOVES BASED ON STATUSES
            If gintMonsterStatus(mon, 1) > 0 Then moves = 0
            If gintMonsterStatus(mon, 7) > 0 Then moves = 0
            ' For example, speed 3 with slow and cripple gives 1, which is one pass. Adding haste
            ' gives 2. A charmed monster has 0, or 1 with haste, and gets a single pass either
            ' way.
            If gintMonsterStatus(mon, 4) > 0 Then moves = moves - 1
            If gintMonsterStatus(mon, 6) > 0 Then moves = moves - 1
            If gintMonsterStatus(mon, 8) > 0 Then moves = moves + 1
            'MONSTER CONTACT CHECK
            ' A stunned monster sits out the whole turn.
            If gstrMonsterName(mon) <> "" And gintMonsterStatus(mon, 1) = 0 Then
                'CHECK TO SEE IF MONSTER AND PLAYER SHOULD MEET
                If gintMonsterX(mon) > gintX - 6 And gintMonsterX(mon) < gintX + 6 And gintMonsterY(mon) > gintY - 6 And gintMonsterY(mon) < gintY + 6 And gintMonsterMeet(mon) = 0 And gintMonsterHostile(mon) < 3 Then
                    ' Meeting happens once per monster: within 5 tiles on both axes and not in
                    ' state 3. Once meet is 1 it stays 1. That makes the monster eligible to
                    ' trade, to show the hurt line and, in state 1, to follow the player.
                    gintMonsterMeet(mon) = 1
                    ' chance here is a charisma roll from 0 to gintCha − 1. Most types below
                    ' become state 1 when it beats 1.5 × floor, and state 3 when twice the roll is
                    ' below the floor. With Cha 20 on floor 10, rolls 16–19 befriend and rolls 0–4
                    ' turn hostile.
                    chance = Int(Rnd() * gintCha)
                    ' The disposition changes for Thief, Thug, Hermit, Assassin, Shade, Succubus,
                    ' Sun Goblin and the others sit inside this chat branch. With chat ignored
                    ' they never happen, and the monster keeps its spawn state.
                    If mnuIgnoreChat.Checked = False Then
                        'FLAVOUR TEXT
                        If gstrMonsterName(mon) = "Adventurer" And gstrRace = "Human" Then
                            ' The greeting chain is an ElseIf ladder keyed on the monster's name
                            ' and, for most branches, on the player's race. The first match wins,
                            ' so at most one branch runs. Branches that only greet leave both
                            ' state and want unchanged.
                            If ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": Hey, how's it going?", "Contact")
                            If ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": Hi there! Are you exploring here too?", "Contact")
                            If ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": Hey! Hunting evil huh?", "Contact")
                        ElseIf gstrMonsterName(mon) = "Knight" And gstrRace = "Human" Then
                            ' Knight lines split on gstrSex. With any value other than M or F no
                            ' Knight line appears, although the meeting is still recorded.
                            If gstrSex = "M" And ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": Greetings good sir. What brings ye to these dark depths?", "Contact")
                            If gstrSex = "M" And ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": A kind hello to you sir. What seek you in this dark place?", "Contact")
                            If gstrSex = "M" And ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": Salutations sir. Are you hunting evil as well?", "Contact")
                            If gstrSex = "F" And ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": Greetings m'lady. What brings ye to these dark depths?", "Contact")
                            If gstrSex = "F" And ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": A fond hello to you m'lady. What seek you in this dark place?", "Contact")
                            If gstrSex = "F" And ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": My pleasure to meet you m'lady. Are you hunting evil as well?", "Contact")
                        ElseIf gstrMonsterName(mon) = "Sorceress" And gstrRace = "Human" Then
                            If gstrSex = "M" And ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": A kind hello to you sir.", "Contact")
                            If gstrSex = "M" And ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": Hello sir. I thought I felt a presence.", "Contact")
                            ' The ii = 3 Sorceress line has no sex test, so both sexes share it.
                            ' Rolls 1 and 2 are split by sex.
                            If ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": I see this dungeon has brought out all kinds...", "Contact")
                            If gstrSex = "F" And ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": A kind hello to a sister.", "Contact")
                            If gstrSex = "F" And ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": Hello sister. I thought I felt your presence.", "Contact")
                        ElseIf gstrMonsterName(mon) = "Rogue" And gstrRace = "Human" Then
                            If gstrSex = "M" And ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": Hello sir.", "Contact")
                            If gstrSex = "M" And ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": May I help you?", "Contact")
                            If gstrSex = "M" And ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": Hi.", "Contact")
                            If gstrSex = "F" And ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": Hello miss.", "Contact")
                            If gstrSex = "F" And ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": It's nice to see a kind face.", "Contact")
                            If gstrSex = "F" And ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": Hiya.", "Contact")
                        ElseIf gstrMonsterName(mon) = "Lost Adventurer" And gstrRace = "Human" Then
                            If gstrSex = "M" And ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": It is so good to see another human face. Welcome!", "Contact")
                            If gstrSex = "M" And ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": Thank you thank you! I've been lost down here for what seems like forever!", "Contact")
                            If gstrSex = "M" And ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": Boy am I glad to see you!", "Contact")
                            If gstrSex = "F" And ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": Meeting someone of your beauty is reward enough for getting lost in this dark place...", "Contact")
                            If gstrSex = "F" And ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": Finally! Someone has found me! And a cute someone at that...", "Contact")
                            If gstrSex = "F" And ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": Girl, you have no idea how glad I am to see you!", "Contact")
                        ElseIf gstrMonsterName(mon) = "Adventurer" And gstrRace = "Vampire" Then
                            ' For a Vampire player, the human types answer with threats, but the
                            ' greeting alone does not change their state.
                            If ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": I don't want any trouble...", "Contact")
                            If ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": Get back!", "Contact")
                            If ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": Whoa there! Stay back!", "Contact")
                        ElseIf gstrMonsterName(mon) = "Knight" And gstrRace = "Vampire" Then
                            If ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": I am saddened to see what has become of you...", "Contact")
                            If ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": What a tragedy, a young hero turned into a foul beast...", "Contact")
                            If ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": I regret not being there to save you from your fate...", "Contact")
                        ElseIf gstrMonsterName(mon) = "Sorceress" And gstrRace = "Vampire" Then
                            If ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": Stay back. I mean it.", "Contact")
                            If ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": Take another step and I turn you into ashes...", "Contact")
                            If ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": You had best be on your way, vampire.", "Contact")
                        ElseIf gstrMonsterName(mon) = "Rogue" And gstrRace = "Vampire" Then
                            If ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": Hold it. I'll fire if you come any closer...", "Contact")
                            If ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": You're in my sights. Don't try anything.", "Contact")
                            If ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": An arrow through your heart if you come near me.", "Contact")
                        ElseIf gstrMonsterName(mon) = "Lost Adventurer" And gstrRace = "Vampire" Then
                            If ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": That'll never happen to me...", "Contact")
                            If ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": You aren't the first I've seen succumb to this place...", "Contact")
                            If ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": I won't go down without a fight!", "Contact")
                        ElseIf (gstrMonsterName(mon) = "Vampire" And gstrRace = "Vampire") Or (gstrMonsterName(mon) = "Vampiress" And gstrRace = "Vampire") Or (gstrMonsterName(mon) = "Vampire Mage" And gstrRace = "Vampire") Then
                            ' Names are matched per race pair. A Vampire player meeting a Vampire
                            ' Mage gets these lines, while any other race meeting one falls
                            ' through every branch and sees nothing.
                            If ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": Good evening fellow kin.", "Contact")
                            If ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": Always a pleasure to meet another of our own.", "Contact")
                            If ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": Bite anyone tasty tonight?", "Contact")
                        ElseIf (gstrMonsterName(mon) = "Werewolf" And gstrRace = "Werewolf") Or (gstrMonsterName(mon) = "Greater Werewolf" And gstrRace = "Werewolf") Then
                            ' Werewolf greetings are for a Werewolf player only. They are
                            ' narration lines without a speaker prefix.
                            If ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & " growls in recognition.", "Contact")
                            If ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & " howls in recognition.", "Contact")
                            If ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & " barks in recognition.", "Contact")
                        ElseIf (gstrMonsterName(mon) = "Thief" And gstrRace = "Human") Or (gstrMonsterName(mon) = "Thug" And gstrRace = "Human") Then
                            ' Both tests run, but they cannot both hit, because the roll would
                            ' have to exceed 1.5 × floor and stay below floor / 2. When neither
                            ' hits, the state stays as it was. The comparison uses a Double, so on
                            ' floor 5 a roll of 8 beats 7.5.
                            If chance > gintFloor * 1.5 Then gintMonsterHostile(mon) = 1
                            If chance * 2 < gintFloor Then gintMonsterHostile(mon) = 3
                            ' The meeting check admits only states 1 and 2. A state-3 line in this
                            ' branch therefore always means the roll above has just turned the
                            ' monster hostile.
                            If gintMonsterHostile(mon) = 1 And ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": Hey, find any good treasure?", "Contact")
                            If gintMonsterHostile(mon) = 1 And ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": This place is full of treasure, isn't it!", "Contact")
                            If gintMonsterHostile(mon) = 1 And ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": Mind sharing some of that loot with me?", "Contact")
                            If gintMonsterHostile(mon) = 2 And ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": Get lost. The treasures are mine.", "Contact")
                            If gintMonsterHostile(mon) = 2 And ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": Beat it. You're not stealing my treasure!", "Contact")
                            If gintMonsterHostile(mon) = 2 And ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": Oh great, another treasure hog...", "Contact")
                            If gintMonsterHostile(mon) = 3 Then
                                If ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": Gah! Another here to take what is MINE!", "Contact")
                                If ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": How DARE YOU take my treasure from me!", "Contact")
                                If ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": Hand over that loot or I'll gut you like a pig...", "Contact")
                                ' A monster turned hostile here loses its wanted item, so it never
                                ' trades with the player.
                                gstrMonsterWant(mon) = ""
                            End If
                        ElseIf (gstrMonsterName(mon) = "Thief" And gstrRace = "Vampire") Or (gstrMonsterName(mon) = "Thug" And gstrRace = "Vampire") Then
                            ' Vampire-race Thief and Thug use the same bands as the Human branch.
                            ' Only the state-1 lines split by gstrSex.
                            If chance > gintFloor * 1.5 Then gintMonsterHostile(mon) = 1
                            If chance * 2 < gintFloor Then gintMonsterHostile(mon) = 3
                            If gintMonsterHostile(mon) = 1 And gstrSex = "M" And ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": You don't want to kill me. I may know of treasure around here...", "Contact")
                            If gintMonsterHostile(mon) = 1 And gstrSex = "M" And ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": Hey now! Spare me and I'll share the loot with you.", "Contact")
                            If gintMonsterHostile(mon) = 1 And gstrSex = "M" And ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": Whoa...a vampire!", "Contact")
                            If gintMonsterHostile(mon) = 1 And gstrSex = "F" And ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": A vampiress...interesting. Never met one of you...", "Contact")
                            If gintMonsterHostile(mon) = 1 And gstrSex = "F" And ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": I don't taste good...honest!", "Contact")
                            If gintMonsterHostile(mon) = 1 And gstrSex = "F" And ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": For being undead, you aren't half bad...", "Contact")
                            If gintMonsterHostile(mon) = 2 And ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": Don't mind me...", "Contact")
                            If gintMonsterHostile(mon) = 2 And ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": Pay no attention to me...", "Contact")
                            If gintMonsterHostile(mon) = 2 And ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": I was...um...just leaving...", "Contact")
                            If gintMonsterHostile(mon) = 3 Then
                                If ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": Get back you fiend! This treasure is mine!", "Contact")
                                If ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": NOTHING, not even a vampire will steal my treasure!", "Contact")
                                If ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": NO! You can't have it. NEVER!", "Contact")
                                gstrMonsterWant(mon) = ""
                            End If
                        ElseIf gstrMonsterName(mon) = "Hermit" Or gstrMonsterName(mon) = "Cloaked Figure" Or gstrMonsterName(mon) = "Corrupted One" Then
                            ' Unlike the Thief branches, these name tests have no race condition,
                            ' so they apply to every player race that reaches them.
                            If chance > gintFloor * 1.5 Then gintMonsterHostile(mon) = 1
                            If chance * 2 < gintFloor Then gintMonsterHostile(mon) = 3
                            If gintMonsterHostile(mon) = 1 And ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": Be weary of everyone.", "Contact")
                            If gintMonsterHostile(mon) = 1 And ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": Few things down here are as they seem.", "Contact")
                            If gintMonsterHostile(mon) = 1 And ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": Prepare yourself, evil lurks nearby...", "Contact")
                            If gintMonsterHostile(mon) = 2 And ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": Darkness follows you...", "Contact")
                            If gintMonsterHostile(mon) = 2 And ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": The shadows will consume us all...", "Contact")
                            If gintMonsterHostile(mon) = 2 And ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": Your time is almost up...", "Contact")
                            If gintMonsterHostile(mon) = 3 Then
                                If ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": You fool. You don't know what you've gotten yourself into...", "Contact")
                                If ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": Your time has come to be laid to rest...", "Contact")
                                If ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": Death is too good for you.", "Contact")
                                gstrMonsterWant(mon) = ""
                            End If
                        ElseIf gstrMonsterName(mon) = "Assassin" Then
                            ' For example, on floor 12 with Cha 25, rolls 19–24 befriend the
                            ' Assassin (above 18) and rolls 0–5 turn it hostile (twice the roll
                            ' below 12).
                            If chance > gintFloor * 1.5 Then gintMonsterHostile(mon) = 1
                            If chance * 2 < gintFloor Then gintMonsterHostile(mon) = 3
                            If gintMonsterHostile(mon) = 1 And ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": The darkness mustn't always be your enemy.", "Contact")
                            If gintMonsterHostile(mon) = 1 And ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": There is a difference between darkness and evil.", "Contact")
                            If gintMonsterHostile(mon) = 1 And ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": I'm not sure what to make of you...", "Contact")
                            If gintMonsterHostile(mon) = 2 And ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": Watch your back.", "Contact")
                            If gintMonsterHostile(mon) = 2 And ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": Be careful. You draw closer to oblivion.", "Contact")
                            If gintMonsterHostile(mon) = 2 And ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": I cannot decide whether your quest is noble or suicidal.", "Contact")
                            If gintMonsterHostile(mon) = 3 Then
                                If ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": I'll make sure your death is quick.", "Contact")
                                If ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": Your life is forfeit.", "Contact")
                                If ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": My orders are clear. You must die.", "Contact")
                                gstrMonsterWant(mon) = ""
                            End If
                        ElseIf gstrMonsterName(mon) = "Shade" Then
                            ' For example, on floor 3 with Cha 10, rolls 5–9 befriend the Shade
                            ' (above 4.5), and rolls 0 and 1 turn it hostile (2 < 3, while 2 × 2 =
                            ' 4 is not).
                            If chance > gintFloor * 1.5 Then gintMonsterHostile(mon) = 1
                            If chance * 2 < gintFloor Then gintMonsterHostile(mon) = 3
                            If gintMonsterHostile(mon) = 1 And ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": Please help me gain revenge for what darkness has befallen this once noble soul...", "Contact")
                            If gintMonsterHostile(mon) = 1 And ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": A hero! Please! I beg of you! Slay the evil that lurks here and free me from this hell...", "Contact")
                            If gintMonsterHostile(mon) = 1 And ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": I can only pray you succeed in defeating the evil that resides deep within this dungeon.", "Contact")
                            If gintMonsterHostile(mon) = 2 And ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": Watch yourself or else you may become like me...", "Contact")
                            If gintMonsterHostile(mon) = 2 And ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": I too was once a would-be hero...", "Contact")
                            If gintMonsterHostile(mon) = 2 And ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": Here I am...a fallen soul destined to suffer here for all eternity...", "Contact")
                            If gintMonsterHostile(mon) = 3 Then
                                If ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & " emits a low pitched scream.", "Contact")
                                If ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": Fool! There is no escape for you or anyone else!", "Contact")
                                If ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & " screeches in rage.", "Contact")
                                gstrMonsterWant(mon) = ""
                            End If
                        ElseIf gstrMonsterName(mon) = "Tormented Soul" Then
                            ' Tormented Soul monsters use the common bands for every race, a
                            ' Tormented Soul player included.
                            If chance > gintFloor * 1.5 Then gintMonsterHostile(mon) = 1
                            If chance * 2 < gintFloor Then gintMonsterHostile(mon) = 3
                            If gintMonsterHostile(mon) = 1 And ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": You mus go back beefore you end up like meee...", "Contact")
                            If gintMonsterHostile(mon) = 1 And ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": H-help...meee...", "Contact")
                            If gintMonsterHostile(mon) = 1 And ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": G...g-go baaaack...back...", "Contact")
                            If gintMonsterHostile(mon) = 2 And ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & " moans loudly.", "Contact")
                            If gintMonsterHostile(mon) = 2 And ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & " groans softly.", "Contact")
                            If gintMonsterHostile(mon) = 2 And ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": Whoooo...are....you?", "Contact")
                            If gintMonsterHostile(mon) = 3 Then
                                If ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & " growls.", "Contact")
                                If ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & " picks up a rusty shard of metal...", "Contact")
                                If ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & " glares.", "Contact")
                                gstrMonsterWant(mon) = ""
                            End If
                        ElseIf gstrMonsterName(mon) = "Succubus" And gstrRace = "Succubus" Then
                            ' A Succubus player always turns a Succubus monster into state 1, with
                            ' no roll.
                            gintMonsterHostile(mon) = 1
                            ' This branch comes before the plain Succubus branch in the ElseIf
                            ' ladder. A Succubus player therefore never reaches that branch's
                            ' charisma roll.
                            If ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": Greetings sister. Kill any cuties lately?", "Contact")
                            If ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": Hello there sister! Let's hunt together!", "Contact")
                            If ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": Dark greetings to you sister! I smell man meat nearby!", "Contact")
                        ElseIf gstrMonsterName(mon) = "Succubus" Then
                            ' Succubus monsters use wider bands: they befriend above 2 × floor and
                            ' turn hostile below the floor itself. With Cha 20 on floor 5, rolls
                            ' 11–19 befriend and rolls 0–4 turn hostile.
                            If chance > gintFloor * 2 Then gintMonsterHostile(mon) = 1
                            ' These two tests cannot both hit either, since the roll would have to
                            ' exceed 2 × floor and be below the floor at once.
                            If chance < gintFloor Then gintMonsterHostile(mon) = 3
                            If gintMonsterHostile(mon) = 1 And ii = 1 And gstrSex = "M" Then MessageBox.Show(gstrMonsterName(mon) & ": Hello cutie. Mind if I tag along?", "Contact")
                            If gintMonsterHostile(mon) = 1 And ii = 2 And gstrSex = "M" Then MessageBox.Show(gstrMonsterName(mon) & ": My my...aren't you cute!", "Contact")
                            If gintMonsterHostile(mon) = 1 And ii = 3 And gstrSex = "M" Then MessageBox.Show(gstrMonsterName(mon) & ": What a pretty boy!", "Contact")
                            If gintMonsterHostile(mon) = 1 And ii = 1 And gstrSex = "F" Then MessageBox.Show(gstrMonsterName(mon) & ": Care for some company?", "Contact")
                            If gintMonsterHostile(mon) = 1 And ii = 2 And gstrSex = "F" Then MessageBox.Show(gstrMonsterName(mon) & ": I'm bored. Perhaps I'll tag along for a bit.", "Contact")
                            If gintMonsterHostile(mon) = 1 And ii = 3 And gstrSex = "F" Then MessageBox.Show(gstrMonsterName(mon) & ": Not bad... I was like you once.", "Contact")
                            If gintMonsterHostile(mon) = 2 And ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & " eyes you closely.", "Contact")
                            If gintMonsterHostile(mon) = 2 And ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & " licks her fangs...", "Contact")
                            If gintMonsterHostile(mon) = 2 And ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": A tasty morsel...lucky for you I'm not hungry at the moment.", "Contact")
                            If gintMonsterHostile(mon) = 3 And gstrSex = "M" Then
                                If ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": Just the delicious meal I was looking for...", "Contact")
                                If ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": How wonderful such a tasty man has fallen into my den!", "Contact")
                                If ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": I was just commenting to my brethren about how hungry I am...", "Contact")
                                gstrMonsterWant(mon) = ""
                            End If
                            If gintMonsterHostile(mon) = 3 And gstrSex = "F" Then
                                If ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": Not exactly what I wanted. But you will do for a snack...", "Contact")
                                If ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": Hmmm, not a man, but you will do none-the-less.", "Contact")
                                If ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": I was hoping for a man, but we all have to make sacrifices.", "Contact")
                                gstrMonsterWant(mon) = ""
                            End If
                        ElseIf gstrMonsterName(mon) = "Sun Goblin" Then
                            ' With gintCha 0 the roll is always 0, which turns every type using
                            ' the floor / 2 test hostile on any floor above 0.
                            If chance > gintFloor * 1.5 Then gintMonsterHostile(mon) = 1
                            If chance * 2 < gintFloor Then gintMonsterHostile(mon) = 3
                            If gintMonsterHostile(mon) = 1 And ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": What do you want?", "Contact")
                            If gintMonsterHostile(mon) = 1 And ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": I'm busy! What is it?", "Contact")
                            If gintMonsterHostile(mon) = 1 And ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": Oh great, another bozo.", "Contact")
                            If gintMonsterHostile(mon) = 2 And ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": Get lost.", "Contact")
                            If gintMonsterHostile(mon) = 2 And ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": Go away lint for brains.", "Contact")
                            If gintMonsterHostile(mon) = 2 And ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": Only an idiot would proceed any further into the dungeon.", "Contact")
                            If gintMonsterHostile(mon) = 3 Then
                                If ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": How about I crush that little skull of yours?", "Contact")
                                If ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": I'm sick of being pestered!", "Contact")
                                If ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": I'll have to line up your corpse with your other idiotic buddies...", "Contact")
                                gstrMonsterWant(mon) = ""
                            End If
                        ElseIf gstrMonsterName(mon) = "Adventurer" And gstrRace = "Succubus" Then
                            ' These human-type lines for a Succubus player change no state. Only
                            ' the race-free branches above can change a state for that race.
                            If ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & " stops and stares at you.", "Contact")
                            If ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & " gazes in awe.", "Contact")
                            If ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": Wow! Succubi really DO exist!", "Contact")
                        ElseIf gstrMonsterName(mon) = "Knight" And gstrRace = "Succubus" Then
                            If ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": A succubus...I will not bow to your treachery...", "Contact")
                            If ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": Your wiles will not work on me!", "Contact")
                            If ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": Not even a Succubus can cause me to betray my principles!", "Contact")
                        ElseIf gstrMonsterName(mon) = "Sorceress" And gstrRace = "Succubus" Then
                            If ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": What cruel fate has befallen you...", "Contact")
                            If ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": I don't know what to say...", "Contact")
                            If ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": Go your way and I'll go mine...", "Contact")
                        ElseIf gstrMonsterName(mon) = "Rogue" And gstrRace = "Succubus" Then
                            If ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": I feel I should put you out of your misery...", "Contact")
                            If ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": The decent thing to do would be for me to put you down...", "Contact")
                            If ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": Don't force my hand...", "Contact")
                        ElseIf gstrMonsterName(mon) = "Lost Adventurer" And gstrRace = "Succubus" Then
                            If ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": I won't...you can't make me...do anything...", "Contact")
                            If ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": S-stay back. I...I'm warning...you.", "Contact")
                            If ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": Of all the beasts to come across...", "Contact")
                        End If
                    End If
                End If
                ' This is a fresh 0–99 roll, separate from the charisma roll. The trade needs more
                ' than 80, so it has a 19% chance per turn while the monster stands close.
                chance = Int(Rnd() * 100)

                'TRADE SECTION
                sub3 = 0
                ' Trading and the hurt line below only run for a met monster within one tile on
                ' each axis, diagonals included, that still wants an item, and only on that roll.
                If gintMonsterX(mon) > gintX - 2 And gintMonsterX(mon) < gintX + 2 And gintMonsterY(mon) > gintY - 2 And gintMonsterY(mon) < gintY + 2 And gintMonsterMeet(mon) = 1 And gstrMonsterWant(mon) <> "" And chance > 80 Then
                    ' The inventory is 20 name strings, and an empty string marks a free slot
                    ' throughout this handler.
                    For i = 1 To 20
                        ' If the wanted item sits in several slots, the last one found is the one
                        ' given.
                        If gstrInventory(i) = gstrMonsterWant(mon) Then
                            sub3 = i
                        End If
                    Next i
                    ' With chat ignored no trade is ever offered. The Else branch then shows
                    ' nothing either, because every message there also checks the menu.
                    If sub3 > 0 And mnuIgnoreChat.Checked = False Then
                        ' The three offers differ only in wording, and each is a Yes/No dialog
                        ' whose answer goes to res.
                        If ii = 1 Then
                            res = MessageBox.Show(gstrMonsterName(mon) & ": I see you have a " & gstrMonsterWant(mon) & ". If you give it to me I could make it a worthwhile exchange...", "Contact", MessageBoxButtons.YesNo)
                        End If
                        If ii = 2 Then
                            res = MessageBox.Show(gstrMonsterName(mon) & ": Ah ha! I have been looking for a " & gstrMonsterWant(mon) & "! If you give it to me I'm sure I have something of value to give in return...", "Contact", MessageBoxButtons.YesNo)
                        End If
                        If ii = 3 Then
                            res = MessageBox.Show(gstrMonsterName(mon) & ": I've been looking all over for a " & gstrMonsterWant(mon) & "! Can I have it?", "Contact", MessageBoxButtons.YesNo)
                        End If
                        ' Answering No leaves both the item and the wanted name in place. The same
                        ' offer can then return on a later turn when position and roll allow it.
                        If res = DialogResult.Yes Then
                            ' The want is cleared before the reward is chosen, so each monster
                            ' trades at most once. It also never shows the no-trade lines again,
                            ' because the enclosing test needs a want.
                            gstrMonsterWant(mon) = ""
                            ' The given item's slot is emptied and then reused. A weapon, armor,
                            ' helmet or shield reward is written into this same slot, so a trade
                            ' never needs a free slot. A map reward leaves the slot empty.
                            gstrInventory(sub3) = ""
                            ' One 0–99 roll picks the reward: 0–39 map (40%), 40–59 weapon (20%),
                            ' 60–79 armor (20%), 80–89 helmet (10%) and 90–99 shield (10%).
                            chance = Int(Rnd() * 100)
                            '40% chance to give the player a map
                            If chance > -1 And chance < 40 Then
                                ' This copies the whole 100 × 100 floor into the seen map. lblSX
                                ' and lblSY show the indices of the last tile coded 16 that the
                                ' loop finds.
                                For i = 1 To 100
                                    ' Both loops run from 1 to 100, so the whole grid of one
                                    ' hundred by one hundred cells is copied into the seen map.
                                    For j = 1 To 100
                                        gintMapSeen(j, i) = gintLevel(j, i)
                                        If gintLevel(i, j) = 16 Then
                                            lblSX.Text = i
                                            lblSY.Text = j
                                        End If
                                    Next j
                                Next i
                                ' The map reward writes nothing into slot sub3, so the traded
                                ' item's slot stays empty.
                                MessageBox.Show("You have been given a map of the entire floor!", "You received a gift!")
                            End If
                            '20% chance of magic weapon
                            If chance > 39 And chance < 60 Then
                                ' x = 1 gives a magic item with 1–2 mods; x = 2 gives a rare one
                                ' with 3–5. gintItemMagic keeps this tier.
                                x = Int(Rnd() * 2) + 1
                                ' x picks the tier at even odds. mods is then 1–2 for tier 1 and
                                ' 3–5 for tier 2, and the For loop below draws exactly that many
                                ' mods, never more than the five branches it has.
                                If x = 1 Then mods = Int(Rnd() * 2) + 1
                                If x = 2 Then mods = Int(Rnd() * 3) + 3
                                ' All five mod slots are cleared first, because this slot still
                                ' held the traded item's mods.
                                For i = 1 To 5
                                    gstrItemModType(sub3, i) = ""
                                    gintItemMod(sub3, i) = 0
                                Next i
                                Do
                                    ' Weapon entries 1–31 are drawn until one's level is at most
                                    ' the floor. At least one must qualify, or this loop does not
                                    ' end.
                                    i = Int(Rnd() * 31) + 1
                                Loop Until gintDataWeaponLevel(i) <= gintFloor
                                ' The slot's name, category and type are all written. The four
                                ' rewards use category 1 for a weapon, 2 for armor, 3 for a helmet
                                ' and 4 for a shield. gintItemMagic takes the tier x.
                                gstrInventory(sub3) = gstrDataWeaponName(i)
                                gintItemCategory(sub3) = 1
                                gstrItemType(sub3) = gstrDataWeaponName(i)
                                gintItemMagic(sub3) = x
                                For i = 1 To mods
                                    ' Mod 1 only has to pass the level and stat filters. Each
                                    ' later branch adds one more first-three-letters test against
                                    ' every mod drawn before it.
                                    If i = 1 Then
                                        Do
                                            j = Int(Rnd() * 63) + 1
                                            ' This draws magic entries 1–63. 14–17 are redirected
                                            ' to 10–13 and 52–54 to 10–12, so from those groups a
                                            ' weapon only takes 10–13. Def and Block stats, and
                                            ' anything above the floor's level, are refused.
                                            If j > 13 And j < 18 Then j = j - 4
                                            ' For example, a draw of 15 becomes 11 and a draw of
                                            ' 53 also becomes 11. Weapon mods from those ranges
                                            ' therefore gather on entries 10–13.
                                            If j > 51 And j < 55 Then j = j - 42
                                        Loop Until gintDataMagicLevel(j) <= gintFloor And gstrDataMagicStat(j) <> "Def" And gstrDataMagicStat(j) <> "Block"
                                    ElseIf i = 2 Then
                                        ' Each later mod must differ from every earlier mod of
                                        ' this item in the first three letters of its stat name.
                                        ' Only slots filled in this loop are compared, and stat
                                        ' names must be at least three characters long for
                                        ' Substring(0, 3).
                                        Do
                                            j = Int(Rnd() * 63) + 1
                                            If j > 13 And j < 18 Then j = j - 4
                                            If j > 51 And j < 55 Then j = j - 42
                                        Loop Until gstrItemModType(sub3, 1).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gintDataMagicLevel(j) <= gintFloor And gstrDataMagicStat(j) <> "Def" And gstrDataMagicStat(j) <> "Block"
                                    ElseIf i = 3 Then
                                        Do
                                            j = Int(Rnd() * 63) + 1
                                            If j > 13 And j < 18 Then j = j - 4
                                            If j > 51 And j < 55 Then j = j - 42
                                        Loop Until gstrItemModType(sub3, 2).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gstrItemModType(sub3, 1).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gintDataMagicLevel(j) <= gintFloor And gstrDataMagicStat(j) <> "Def" And gstrDataMagicStat(j) <> "Block"
                                    ElseIf i = 4 Then
                                        Do
                                            j = Int(Rnd() * 63) + 1
                                            If j > 13 And j < 18 Then j = j - 4
                                            If j > 51 And j < 55 Then j = j - 42
                                        Loop Until gstrItemModType(sub3, 3).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gstrItemModType(sub3, 2).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gstrItemModType(sub3, 1).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gintDataMagicLevel(j) <= gintFloor And gstrDataMagicStat(j) <> "Def" And gstrDataMagicStat(j) <> "Block"
                                    ElseIf i = 5 Then
                                        Do
                                            j = Int(Rnd() * 63) + 1
                                            If j > 13 And j < 18 Then j = j - 4
                                            If j > 51 And j < 55 Then j = j - 42
                                        Loop Until gstrItemModType(sub3, 4).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gstrItemModType(sub3, 3).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gstrItemModType(sub3, 2).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gstrItemModType(sub3, 1).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gintDataMagicLevel(j) <= gintFloor And gstrDataMagicStat(j) <> "Def" And gstrDataMagicStat(j) <> "Block"
                                    End If
                                    ' The stat name is stored before the next iteration, because
                                    ' the uniqueness tests of later mods compare against these
                                    ' stored names.
                                    gstrItemModType(sub3, i) = gstrDataMagicStat(j)
                                    ' The mod value lies in min + 1 to max. With min 2 and max 6,
                                    ' Int(Rnd() * 4) gives 0–3, so the value is 3–6.
                                    gintItemMod(sub3, i) = Int(Rnd() * (gintDataMagicMax(j) - gintDataMagicMin(j))) + (gintDataMagicMin(j) + 1)
                                Next i
                                If x = 1 Then MessageBox.Show("You have been given a magic weapon in exchange!", "You received a magic Weapon!")
                                If x = 2 Then MessageBox.Show("You have been given a rare weapon in exchange!", "You received a rare Weapon!")
                                ' The item list is rebuilt from the inventory because slot sub3
                                ' now holds a different name.
                                cboItem.Items.Clear()
                                ' Only named slots are added, so cboItem lists items in slot order
                                ' with no gaps. Once any slot is empty, a list position no longer
                                ' equals its slot number.
                                For i = 1 To 20
                                    If gstrInventory(i) <> "" Then cboItem.Items.Add(gstrInventory(i))
                                Next i
                            End If
                            '20% chance of magic armor
                            If chance > 59 And chance < 80 Then
                                ' Armor repeats the weapon steps with its own table and mod
                                ' filters. The tier and mod-count draws are identical.
                                x = Int(Rnd() * 2) + 1
                                If x = 1 Then mods = Int(Rnd() * 2) + 1
                                If x = 2 Then mods = Int(Rnd() * 3) + 3
                                For i = 1 To 5
                                    gstrItemModType(sub3, i) = ""
                                    gintItemMod(sub3, i) = 0
                                Next i
                                Do
                                    ' Armor entries 1–13 are drawn under the same level rule as
                                    ' weapons.
                                    i = Int(Rnd() * 13) + 1
                                Loop Until gintDataArmorLevel(i) <= gintFloor
                                gstrInventory(sub3) = gstrDataArmorName(i)
                                ' Category 2 marks the slot as armor for the rest of the program.
                                gintItemCategory(sub3) = 2
                                gstrItemType(sub3) = gstrDataArmorName(i)
                                gintItemMagic(sub3) = x
                                For i = 1 To mods
                                    If i = 1 Then
                                        Do
                                            j = Int(Rnd() * 63) + 1
                                            ' Armor redirects 10–13 to 14–17 and 52–54 to 14–16,
                                            ' so those groups only yield 14–17. Dmg and Block
                                            ' stats are refused.
                                            If j > 9 And j < 14 Then j = j + 4
                                            ' For example, a draw of 11 becomes 15 and a draw of
                                            ' 53 also becomes 15. Armor mods from those ranges
                                            ' therefore come only from 14–17.
                                            If j > 51 And j < 55 Then j = j - 38
                                        Loop Until gintDataMagicLevel(j) <= gintFloor And gstrDataMagicStat(j) <> "Dmg" And gstrDataMagicStat(j) <> "Block"
                                    ElseIf i = 2 Then
                                        Do
                                            j = Int(Rnd() * 63) + 1
                                            If j > 9 And j < 14 Then j = j + 4
                                            If j > 51 And j < 55 Then j = j - 38
                                        Loop Until gstrItemModType(sub3, 1).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gintDataMagicLevel(j) <= gintFloor And gstrDataMagicStat(j) <> "Dmg" And gstrDataMagicStat(j) <> "Block"
                                    ElseIf i = 3 Then
                                        Do
                                            j = Int(Rnd() * 63) + 1
                                            If j > 9 And j < 14 Then j = j + 4
                                            If j > 51 And j < 55 Then j = j - 38
                                        Loop Until gstrItemModType(sub3, 2).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gstrItemModType(sub3, 1).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gintDataMagicLevel(j) <= gintFloor And gstrDataMagicStat(j) <> "Dmg" And gstrDataMagicStat(j) <> "Block"
                                    ElseIf i = 4 Then
                                        Do
                                            j = Int(Rnd() * 63) + 1
                                            If j > 9 And j < 14 Then j = j + 4
                                            If j > 51 And j < 55 Then j = j - 38
                                        Loop Until gstrItemModType(sub3, 3).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gstrItemModType(sub3, 2).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gstrItemModType(sub3, 1).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gintDataMagicLevel(j) <= gintFloor And gstrDataMagicStat(j) <> "Dmg" And gstrDataMagicStat(j) <> "Block"
                                    ElseIf i = 5 Then
                                        Do
                                            j = Int(Rnd() * 63) + 1
                                            If j > 9 And j < 14 Then j = j + 4
                                            If j > 51 And j < 55 Then j = j - 38
                                        Loop Until gstrItemModType(sub3, 4).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gstrItemModType(sub3, 3).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gstrItemModType(sub3, 2).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gstrItemModType(sub3, 1).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gintDataMagicLevel(j) <= gintFloor And gstrDataMagicStat(j) <> "Dmg" And gstrDataMagicStat(j) <> "Block"
                                    End If
                                    gstrItemModType(sub3, i) = gstrDataMagicStat(j)
                                    ' When max equals min, the value is always min + 1, because
                                    ' Int(Rnd() * 0) is 0. With min 0 and max 1 the value is
                                    ' always 1.
                                    gintItemMod(sub3, i) = Int(Rnd() * (gintDataMagicMax(j) - gintDataMagicMin(j))) + (gintDataMagicMin(j) + 1)
                                Next i
                                If x = 1 Then MessageBox.Show("You have been given magic armor in exchange!", "You received magic Armor!")
                                If x = 2 Then MessageBox.Show("You have been given rare armor in exchange!", "You received rare Armor!")
                                cboItem.Items.Clear()
                                For i = 1 To 20
                                    If gstrInventory(i) <> "" Then cboItem.Items.Add(gstrInventory(i))
                                Next i
                            End If
                            '10% chance of magic helmet
                            If chance > 79 And chance < 90 Then
                                ' Helmets follow the armor mod filters but are stored with
                                ' category 3.
                                x = Int(Rnd() * 2) + 1
                                If x = 1 Then mods = Int(Rnd() * 2) + 1
                                If x = 2 Then mods = Int(Rnd() * 3) + 3
                                For i = 1 To 5
                                    gstrItemModType(sub3, i) = ""
                                    gintItemMod(sub3, i) = 0
                                Next i
                                Do
                                    ' Helmet entries 1–7 are drawn under the same level rule, and
                                    ' their mods follow the armor rules.
                                    i = Int(Rnd() * 7) + 1
                                Loop Until gintDataHelmetLevel(i) <= gintFloor
                                gstrInventory(sub3) = gstrDataHelmetName(i)
                                ' The helmet's name replaces the traded item in the same slot,
                                ' just as the weapon and armor rewards do.
                                gintItemCategory(sub3) = 3
                                gstrItemType(sub3) = gstrDataHelmetName(i)
                                gintItemMagic(sub3) = x
                                For i = 1 To mods
                                    If i = 1 Then
                                        Do
                                            j = Int(Rnd() * 63) + 1
                                            If j > 9 And j < 14 Then j = j + 4
                                            If j > 51 And j < 55 Then j = j - 38
                                        Loop Until gintDataMagicLevel(j) <= gintFloor And gstrDataMagicStat(j) <> "Dmg" And gstrDataMagicStat(j) <> "Block"
                                    ElseIf i = 2 Then
                                        Do
                                            j = Int(Rnd() * 63) + 1
                                            If j > 9 And j < 14 Then j = j + 4
                                            If j > 51 And j < 55 Then j = j - 38
                                        Loop Until gstrItemModType(sub3, 1).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gintDataMagicLevel(j) <= gintFloor And gstrDataMagicStat(j) <> "Dmg" And gstrDataMagicStat(j) <> "Block"
                                    ElseIf i = 3 Then
                                        Do
                                            j = Int(Rnd() * 63) + 1
                                            If j > 9 And j < 14 Then j = j + 4
                                            If j > 51 And j < 55 Then j = j - 38
                                        Loop Until gstrItemModType(sub3, 2).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gstrItemModType(sub3, 1).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gintDataMagicLevel(j) <= gintFloor And gstrDataMagicStat(j) <> "Dmg" And gstrDataMagicStat(j) <> "Block"
                                    ElseIf i = 4 Then
                                        Do
                                            j = Int(Rnd() * 63) + 1
                                            If j > 9 And j < 14 Then j = j + 4
                                            If j > 51 And j < 55 Then j = j - 38
                                        Loop Until gstrItemModType(sub3, 3).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gstrItemModType(sub3, 2).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gstrItemModType(sub3, 1).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gintDataMagicLevel(j) <= gintFloor And gstrDataMagicStat(j) <> "Dmg" And gstrDataMagicStat(j) <> "Block"
                                    ElseIf i = 5 Then
                                        Do
                                            j = Int(Rnd() * 63) + 1
                                            If j > 9 And j < 14 Then j = j + 4
                                            If j > 51 And j < 55 Then j = j - 38
                                        Loop Until gstrItemModType(sub3, 4).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gstrItemModType(sub3, 3).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gstrItemModType(sub3, 2).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gstrItemModType(sub3, 1).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gintDataMagicLevel(j) <= gintFloor And gstrDataMagicStat(j) <> "Dmg" And gstrDataMagicStat(j) <> "Block"
                                    End If
                                    gstrItemModType(sub3, i) = gstrDataMagicStat(j)
                                    gintItemMod(sub3, i) = Int(Rnd() * (gintDataMagicMax(j) - gintDataMagicMin(j))) + (gintDataMagicMin(j) + 1)
                                Next i
                                If x = 1 Then MessageBox.Show("You have been given a magic helmet in exchange!", "You received a magic Helmet!")
                                If x = 2 Then MessageBox.Show("You have been given a rare helmet in exchange!", "You received a rare Helmet!")
                                cboItem.Items.Clear()
                                For i = 1 To 20
                                    If gstrInventory(i) <> "" Then cboItem.Items.Add(gstrInventory(i))
                                Next i
                            End If
                            '10% chance of magic shield
                            If chance > 89 Then
                                ' Shields use the widest filter of the four rewards: only Dmg
                                ' stats are refused.
                                x = Int(Rnd() * 2) + 1
                                If x = 1 Then mods = Int(Rnd() * 2) + 1
                                If x = 2 Then mods = Int(Rnd() * 3) + 3
                                For i = 1 To 5
                                    gstrItemModType(sub3, i) = ""
                                    gintItemMod(sub3, i) = 0
                                Next i
                                Do
                                    ' Shield entries 1–5 are drawn under the same level rule.
                                    i = Int(Rnd() * 5) + 1
                                Loop Until gintDataShieldLevel(i) <= gintFloor
                                gstrInventory(sub3) = gstrDataShieldName(i)
                                ' Category 4 marks the slot as a shield.
                                gintItemCategory(sub3) = 4
                                gstrItemType(sub3) = gstrDataShieldName(i)
                                gintItemMagic(sub3) = x
                                For i = 1 To mods
                                    If i = 1 Then
                                        Do
                                            j = Int(Rnd() * 63) + 1
                                            ' Shields redirect 10–12 to 52–54 and 13 to 17, so
                                            ' entries 10–13 never appear. Only Dmg is refused, so
                                            ' Block and Def mods are allowed.
                                            If j = 10 Then j = 52
                                            ' For example, a draw of 11 becomes 53 and a draw of
                                            ' 13 becomes 17. Draws of 14–17 and 52–54 are kept as
                                            ' drawn.
                                            If j = 11 Then j = 53
                                            If j = 12 Then j = 54
                                            If j = 13 Then j = 17
                                        Loop Until gintDataMagicLevel(j) <= gintFloor And gstrDataMagicStat(j) <> "Dmg"
                                    ElseIf i = 2 Then
                                        Do
                                            j = Int(Rnd() * 63) + 1
                                            If j = 10 Then j = 52
                                            If j = 11 Then j = 53
                                            If j = 12 Then j = 54
                                            If j = 13 Then j = 17
                                        Loop Until gstrItemModType(sub3, 1).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gintDataMagicLevel(j) <= gintFloor And gstrDataMagicStat(j) <> "Dmg"
                                    ElseIf i = 3 Then
                                        Do
                                            j = Int(Rnd() * 63) + 1
                                            If j = 10 Then j = 52
                                            If j = 11 Then j = 53
                                            If j = 12 Then j = 54
                                            If j = 13 Then j = 17
                                        Loop Until gstrItemModType(sub3, 2).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gstrItemModType(sub3, 1).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gintDataMagicLevel(j) <= gintFloor And gstrDataMagicStat(j) <> "Dmg"
                                    ElseIf i = 4 Then
                                        Do
                                            j = Int(Rnd() * 63) + 1
                                            If j = 10 Then j = 52
                                            If j = 11 Then j = 53
                                            If j = 12 Then j = 54
                                            If j = 13 Then j = 17
                                        Loop Until gstrItemModType(sub3, 3).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gstrItemModType(sub3, 2).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gstrItemModType(sub3, 1).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gintDataMagicLevel(j) <= gintFloor And gstrDataMagicStat(j) <> "Dmg"
                                    ElseIf i = 5 Then
                                        Do
                                            j = Int(Rnd() * 63) + 1
                                            If j = 10 Then j = 52
                                            If j = 11 Then j = 53
                                            If j = 12 Then j = 54
                                            If j = 13 Then j = 17
                                        Loop Until gstrItemModType(sub3, 4).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gstrItemModType(sub3, 3).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gstrItemModType(sub3, 2).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gstrItemModType(sub3, 1).Substring(0, 3) <> gstrDataMagicStat(j).Substring(0, 3) And gintDataMagicLevel(j) <= gintFloor And gstrDataMagicStat(j) <> "Dmg"
                                    End If
                                    gstrItemModType(sub3, i) = gstrDataMagicStat(j)
                                    gintItemMod(sub3, i) = Int(Rnd() * (gintDataMagicMax(j) - gintDataMagicMin(j))) + (gintDataMagicMin(j) + 1)
                                Next i
                                If x = 1 Then MessageBox.Show("You have been given a magic shield in exchange!", "You received a magic Shield!")
                                If x = 2 Then MessageBox.Show("You have been given a rare shield in exchange!", "You received a rare Shield!")
                                cboItem.Items.Clear()
                                For i = 1 To 20
                                    If gstrInventory(i) <> "" Then cboItem.Items.Add(gstrInventory(i))
                                Next i
                            End If
                        End If
                    Else
                        'NO TRADE
                        If gintMonsterHostile(mon) = 2 And mnuIgnoreChat.Checked = False And ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": Do you have a " & gstrMonsterWant(mon) & "? No. Then get lost.", "Contact")
                        ' These lines run when the monster is adjacent, met, wanting an item and
                        ' past the roll, but the player lacks that item. Only states 1 and 2 have
                        ' lines here.
                        If gintMonsterHostile(mon) = 2 And mnuIgnoreChat.Checked = False And ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": Move along! I'm busy searching for a " & gstrMonsterWant(mon) & ".", "Contact")
                        If gintMonsterHostile(mon) = 2 And mnuIgnoreChat.Checked = False And ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": Unless you have a " & gstrMonsterWant(mon) & " then quit bothering me.", "Contact")
                        If gintMonsterHostile(mon) = 1 And mnuIgnoreChat.Checked = False And ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": Do you have a " & gstrMonsterWant(mon) & "? No. Nevermind then.", "Contact")
                        If gintMonsterHostile(mon) = 1 And mnuIgnoreChat.Checked = False And ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & ": I've been searching all over for a " & gstrMonsterWant(mon) & ". Let me know if you happen to find one.", "Contact")
                        If gintMonsterHostile(mon) = 1 And mnuIgnoreChat.Checked = False And ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": I wish I could find a " & gstrMonsterWant(mon) & ".", "Contact")
                    End If

                    'CHECK TO SEE IF MONSTER IS HURT
                    If gintMonsterX(mon) > gintX - 2 And gintMonsterX(mon) < gintX + 2 And gintMonsterY(mon) > gintY - 2 And gintMonsterY(mon) < gintY + 2 And gintMonsterMeet(mon) = 1 And gintMonsterHostile(mon) = 1 And gintMonsterLife(mon) < 15 Then
                        For cnt = 1 To 69
                            ' The hurt line only shows for types whose full table life is 15 or
                            ' more, so naturally weak types never complain. Each matching table
                            ' entry gets its own 19% roll.
                            If gstrMonsterName(mon) = gstrDataMonsterName(cnt) And gintDataMonsterLife(cnt) > 14 Then
                                chance = Int(Rnd() * 100)
                                If chance > 80 And mnuIgnoreChat.Checked = False And ii = 1 Then MessageBox.Show(gstrMonsterName(mon) & ": I'm hurt bad...", "Contact")
                                If chance > 80 And mnuIgnoreChat.Checked = False And ii = 2 Then MessageBox.Show(gstrMonsterName(mon) & " moans in pain.", "Contact")
                                If chance > 80 And mnuIgnoreChat.Checked = False And ii = 3 Then MessageBox.Show(gstrMonsterName(mon) & ": I'm in need of medicine...", "Contact")
                            End If
                        Next cnt
                    End If
                End If

                ' Each pass of this loop is one move or action. The body runs before the Until
                ' test, so every named monster that is not stunned gets at least one pass per
                ' turn.
                Do
                    'UPDATE MAP
                    UpdateUnitsMap()
                    'FIND CLOSEST MONSTER
                    target = 0
                    ' target and dist are rebuilt on every pass because positions change between
                    ' passes.
                    dist = 100
                    ' Hostility states as this handler uses them: 3 targets the player and state-1
                    ' monsters. 1 follows the player once met and targets state-3 monsters. 2 gets
                    ' no attack target from this search. Target 51 stands for the player, 1–50 are
                    ' monster slots and 0 means no target.
                    If gintMonsterHostile(mon) = 3 Then target = 51
                    ' dist is the Manhattan distance. A diagonal neighbour is 2 away, so a monster
                    ' needs range 2 to hit it.
                    dist = Math.Abs(gintX - gintMonsterX(mon)) + Math.Abs(gintY - gintMonsterY(mon))
                    ' This roll only decides whether the player drops out as a target on this
                    ' pass. chance is overwritten before the movement and attack code reads it
                    ' again.
                    chance = Int(Rnd() * 100)
                    ' While the player's status 3 is active, 74% of passes (rolls 26–99) drop the
                    ' player as a target and reset dist to 100. Only a nearer monster can then be
                    ' targeted on that pass.
                    If chance > 25 And gintStatus(3) > 0 Then
                        ' With the player dropped, a state-3 monster has no target unless the loop
                        ' below finds a state-1 monster. It then moves as a monster with no
                        ' target.
                        target = 0
                        dist = 100
                    End If
                    ' A state-3 monster switches to the nearest state-1 monster that is closer
                    ' than the player. A state-1 monster looks for state-3 monsters, but dist
                    ' still holds its distance to the player (or 100 after the cloak roll), so
                    ' only foes nearer than that qualify.
                    For j = 1 To 50
                        ' The strict > keeps the earlier choice on a tie. The player wins a tie
                        ' against a monster at the same distance, and a lower-numbered slot wins a
                        ' tie against a higher one.
                        If dist > Math.Abs(gintMonsterX(j) - gintMonsterX(mon)) + Math.Abs(gintMonsterY(j) - gintMonsterY(mon)) And gintMonsterHostile(mon) = 3 And gintMonsterHostile(j) = 1 And gstrMonsterName(j) <> "" Then
                            target = j
                            dist = Math.Abs(gintMonsterX(j) - gintMonsterX(mon)) + Math.Abs(gintMonsterY(j) - gintMonsterY(mon))
                        End If
                        ' For a state-1 monster, target is still 0 before this loop. The first
                        ' state-3 monster nearer than dist becomes the target, and a later one
                        ' replaces it only if it is nearer still.
                        If dist > Math.Abs(gintMonsterX(j) - gintMonsterX(mon)) + Math.Abs(gintMonsterY(j) - gintMonsterY(mon)) And gintMonsterHostile(mon) = 1 And gintMonsterHostile(j) = 3 And gstrMonsterName(j) <> "" Then
                            target = j
                            dist = Math.Abs(gintMonsterX(j) - gintMonsterX(mon)) + Math.Abs(gintMonsterY(j) - gintMonsterY(mon))
                        End If
                    Next j
                    ' skill becomes the index of the slot's skill name in skill table entries
                    ' 1–32.
                    For i = 1 To 32
                        ' When the slot's skill name matches none of the 32 entries, as with "-",
                        ' skill is not assigned on this pass and keeps its previous value.
                        If gstrMonsterSkill(mon) = gstrDataSkillName(i) Then skill = i
                    Next i
                    ' A move is spent before acting. Loop Until moves < 1 then ends the monster's
                    ' turn once the budget is used up.
                    moves = moves - 1
                    ' A monster seven or more tiles from the player on either axis, or a charmed
                    ' one, only wanders one random step.
                    If gintMonsterX(mon) + 7 <= gintX Or gintMonsterX(mon) - 7 >= gintX Or gintMonsterY(mon) + 7 <= gintY Or gintMonsterY(mon) - 7 >= gintY Or 0 < gintMonsterStatus(mon, 7) Then
                        'MONSTER MOVE RANDOMLY IF FAR AWAY OR CHARMED
                        cnt = 10
                        ' This makes up to ten draws of a random orthogonal step. Tiles coded 0,
                        ' 4, 8, 11, 12 or 15 are refused here and in every movement below.
                        Do
                            ' cnt falls from 10 before each draw, so the loop makes at most ten
                            ' draws. It stops once cnt reaches 0, even if the last tile was
                            ' refused.
                            cnt = cnt - 1
                            x = gintMonsterX(mon)
                            y = gintMonsterY(mon)
                            ' The values 0–3 of chance stand for x − 1, x + 1, y − 1 and y + 1,
                            ' one step along a single axis.
                            chance = Int(Rnd() * 4)
                            If chance = 0 Then x = gintMonsterX(mon) - 1
                            If chance = 1 Then x = gintMonsterX(mon) + 1
                            If chance = 2 Then y = gintMonsterY(mon) - 1
                            If chance = 3 Then y = gintMonsterY(mon) + 1
                        Loop Until cnt < 1 Or (gintLevel(x, y) <> 0 And gintLevel(x, y) <> 4 And gintLevel(x, y) <> 8 And gintLevel(x, y) <> 11 And gintLevel(x, y) <> 12 And gintLevel(x, y) <> 15)
                        ' The move is taken only while cnt is above 0. A tile accepted on the
                        ' tenth draw, when cnt has just reached 0, is not used, so in effect nine
                        ' draws can move the monster.
                        If cnt > 0 Then
                            gintMonsterX(mon) = x
                            gintMonsterY(mon) = y
                        End If
                    End If
                    'ALLIED MONSTER FOLLOW PLAYER
                    chasing = 0
                    ' A met state-1 monster five or more tiles from the player on either axis
                    ' follows them. chasing = 1 then skips both the plain attack and the skill
                    ' section for this pass.
                    If (gintMonsterX(mon) + 5 <= gintX And gintMonsterHostile(mon) = 1 And gintMonsterMeet(mon) = 1) Or (gintMonsterX(mon) - 5 >= gintX And gintMonsterHostile(mon) = 1 And gintMonsterMeet(mon) = 1) Or (gintMonsterY(mon) + 5 <= gintY And gintMonsterHostile(mon) = 1 And gintMonsterMeet(mon) = 1) Or (gintMonsterY(mon) - 5 >= gintY And gintMonsterHostile(mon) = 1 And gintMonsterMeet(mon) = 1) Then
                        ' dist and target were computed before these steps and are not recomputed.
                        ' The sections below therefore measure range with the distance taken at
                        ' the start of the pass.
                        chasing = 1
                        cnt = 10
                        Do
                            cnt = cnt - 1
                            x = gintMonsterX(mon)
                            y = gintMonsterY(mon)
                            chance = Int(Rnd() * 4)
                            ' A step toward the player on an open axis sets chance to 5, so the
                            ' random fallback below is skipped.
                            If gintX > gintMonsterX(mon) And (gintLevel(x + 1, y) <> 0 And gintLevel(x + 1, y) <> 4 And gintLevel(x + 1, y) <> 8 And gintLevel(x + 1, y) <> 11 And gintLevel(x + 1, y) <> 12 And gintLevel(x + 1, y) <> 15) Then
                                chance = 5
                                x = gintMonsterX(mon) + 1
                            End If
                            If gintX < gintMonsterX(mon) And (gintLevel(x - 1, y) <> 0 And gintLevel(x - 1, y) <> 4 And gintLevel(x - 1, y) <> 8 And gintLevel(x - 1, y) <> 11 And gintLevel(x - 1, y) <> 12 And gintLevel(x - 1, y) <> 15) Then
                                chance = 5
                                x = gintMonsterX(mon) - 1
                            End If
                            If gintY > gintMonsterY(mon) And (gintLevel(x, y + 1) <> 0 And gintLevel(x, y + 1) <> 4 And gintLevel(x, y + 1) <> 8 And gintLevel(x, y + 1) <> 11 And gintLevel(x, y + 1) <> 12 And gintLevel(x, y + 1) <> 15) Then
                                chance = 5
                                y = gintMonsterY(mon) + 1
                            End If
                            If gintY < gintMonsterY(mon) And (gintLevel(x, y - 1) <> 0 And gintLevel(x, y - 1) <> 4 And gintLevel(x, y - 1) <> 8 And gintLevel(x, y - 1) <> 11 And gintLevel(x, y - 1) <> 12 And gintLevel(x, y - 1) <> 15) Then
                                chance = 5
                                y = gintMonsterY(mon) - 1
                            End If
                            If chance = 0 Then x = gintMonsterX(mon) - 1
                            If chance = 1 Then x = gintMonsterX(mon) + 1
                            If chance = 2 Then y = gintMonsterY(mon) - 1
                            If chance = 3 Then y = gintMonsterY(mon) + 1
                        Loop Until cnt < 1 Or (gintLevel(x, y) <> 0 And gintLevel(x, y) <> 4 And gintLevel(x, y) <> 8 And gintLevel(x, y) <> 11 And gintLevel(x, y) <> 12 And gintLevel(x, y) <> 15)
                        ' As with wandering, the step is taken only while cnt is above 0.
                        If cnt > 0 Then
                            gintMonsterX(mon) = x
                            gintMonsterY(mon) = y
                        End If
                    End If
                    'MONSTER WITHOUT SKILL MOVE OR ATTACK
                    If gintMonsterX(mon) > gintX - 7 And gintMonsterX(mon) < gintX + 7 And gintMonsterY(mon) > gintY - 7 And gintMonsterY(mon) < gintY + 7 And gstrMonsterSkill(mon) = "-" And chasing = 0 And gintMonsterStatus(mon, 7) = 0 Then
                        'MOVE IF TOO FAR AWAY OR WITHOUT TARGET
                        If (dist > gintMonsterRange(mon)) Or (target = 0) Then
                            ' The monster moves when its target is out of range or it has none. A
                            ' tile here must also have gintMapUsed 0, a test the wander and follow
                            ' steps above do not make.
                            cnt = 10
                            Do
                                cnt = cnt - 1
                                x = gintMonsterX(mon)
                                y = gintMonsterY(mon)
                                ' chance starts as a random direction. Any successful approach
                                ' test below replaces it with 5, which matches no direction.
                                chance = Int(Rnd() * 4)
                                ' sub3 picks which axis is tried first: 0 tries x then y, 1 tries
                                ' y then x. The second axis is used only if the first did not
                                ' move.
                                sub3 = Int(Rnd() * 2)
                                'MOVE TOWARD TARGET
                                If target > 0 And target < 51 Then
                                    If sub3 = 0 Then
                                        ' The approach on an axis stops once the target is within
                                        ' range − 1 on that axis. With range 3, the monster closes
                                        ' in on x only while the target is more than 2 tiles away
                                        ' on x.
                                        If gintMonsterX(target) > gintMonsterX(mon) + Int(gintMonsterRange(mon) - 1) And (gintLevel(x + 1, y) <> 0 And gintLevel(x + 1, y) <> 4 And gintLevel(x + 1, y) <> 8 And gintLevel(x + 1, y) <> 11 And gintLevel(x + 1, y) <> 12 And gintLevel(x + 1, y) <> 15) Then
                                            chance = 5
                                            x = gintMonsterX(mon) + 1
                                        End If
                                        ' With range 1 or more, this test and the one above
                                        ' exclude each other, because the target cannot lie beyond
                                        ' both range − 1 to the right and range − 1 to the left.
                                        If gintMonsterX(target) < gintMonsterX(mon) - Int(gintMonsterRange(mon) - 1) And (gintLevel(x - 1, y) <> 0 And gintLevel(x - 1, y) <> 4 And gintLevel(x - 1, y) <> 8 And gintLevel(x - 1, y) <> 11 And gintLevel(x - 1, y) <> 12 And gintLevel(x - 1, y) <> 15) Then
                                            chance = 5
                                            x = gintMonsterX(mon) - 1
                                        End If
                                        ' The y tests run only when x has not changed. On this
                                        ' axis order a monster makes at most one step per draw and
                                        ' prefers x. With range 1 the threshold is 0, so it steps
                                        ' on x whenever the target's x differs.
                                        If x = gintMonsterX(mon) And gintMonsterY(target) > gintMonsterY(mon) + Int(gintMonsterRange(mon) - 1) And (gintLevel(x, y + 1) <> 0 And gintLevel(x, y + 1) <> 4 And gintLevel(x, y + 1) <> 8 And gintLevel(x, y + 1) <> 11 And gintLevel(x, y + 1) <> 12 And gintLevel(x, y + 1) <> 15) Then
                                            chance = 5
                                            y = gintMonsterY(mon) + 1
                                        End If
                                        If x = gintMonsterX(mon) And gintMonsterY(target) < gintMonsterY(mon) - Int(gintMonsterRange(mon) - 1) And (gintLevel(x, y - 1) <> 0 And gintLevel(x, y - 1) <> 4 And gintLevel(x, y - 1) <> 8 And gintLevel(x, y - 1) <> 11 And gintLevel(x, y - 1) <> 12 And gintLevel(x, y - 1) <> 15) Then
                                            chance = 5
                                            y = gintMonsterY(mon) - 1
                                        End If
                                    Else
                                        ' With sub3 = 1 the order is reversed: the y tests run
                                        ' first, and x is tried only if y did not move.
                                        If gintMonsterY(target) > gintMonsterY(mon) + Int(gintMonsterRange(mon) - 1) And (gintLevel(x, y + 1) <> 0 And gintLevel(x, y + 1) <> 4 And gintLevel(x, y + 1) <> 8 And gintLevel(x, y + 1) <> 11 And gintLevel(x, y + 1) <> 12 And gintLevel(x, y + 1) <> 15) Then
                                            chance = 5
                                            y = gintMonsterY(mon) + 1
                                        End If
                                        If gintMonsterY(target) < gintMonsterY(mon) - Int(gintMonsterRange(mon) - 1) And (gintLevel(x, y - 1) <> 0 And gintLevel(x, y - 1) <> 4 And gintLevel(x, y - 1) <> 8 And gintLevel(x, y - 1) <> 11 And gintLevel(x, y - 1) <> 12 And gintLevel(x, y - 1) <> 15) Then
                                            chance = 5
                                            y = gintMonsterY(mon) - 1
                                        End If
                                        If y = gintMonsterY(mon) And gintMonsterX(target) > gintMonsterX(mon) + Int(gintMonsterRange(mon) - 1) And (gintLevel(x + 1, y) <> 0 And gintLevel(x + 1, y) <> 4 And gintLevel(x + 1, y) <> 8 And gintLevel(x + 1, y) <> 11 And gintLevel(x + 1, y) <> 12 And gintLevel(x + 1, y) <> 15) Then
                                            chance = 5
                                            x = gintMonsterX(mon) + 1
                                        End If
                                        If y = gintMonsterY(mon) And gintMonsterX(target) < gintMonsterX(mon) - Int(gintMonsterRange(mon) - 1) And (gintLevel(x - 1, y) <> 0 And gintLevel(x - 1, y) <> 4 And gintLevel(x - 1, y) <> 8 And gintLevel(x - 1, y) <> 11 And gintLevel(x - 1, y) <> 12 And gintLevel(x - 1, y) <> 15) Then
                                            chance = 5
                                            x = gintMonsterX(mon) - 1
                                        End If
                                    End If
                                ElseIf target = 51 Then
                                    If sub3 = 0 Then
                                        ' This is the same approach with the player's position as
                                        ' the goal.
                                        If gintX > gintMonsterX(mon) + Int(gintMonsterRange(mon) - 1) And (gintLevel(x + 1, y) <> 0 And gintLevel(x + 1, y) <> 4 And gintLevel(x + 1, y) <> 8 And gintLevel(x + 1, y) <> 11 And gintLevel(x + 1, y) <> 12 And gintLevel(x + 1, y) <> 15) Then
                                            chance = 5
                                            x = gintMonsterX(mon) + 1
                                        End If
                                        If gintX < gintMonsterX(mon) - Int(gintMonsterRange(mon) - 1) And (gintLevel(x - 1, y) <> 0 And gintLevel(x - 1, y) <> 4 And gintLevel(x - 1, y) <> 8 And gintLevel(x - 1, y) <> 11 And gintLevel(x - 1, y) <> 12 And gintLevel(x - 1, y) <> 15) Then
                                            chance = 5
                                            x = gintMonsterX(mon) - 1
                                        End If
                                        If x = gintMonsterX(mon) And gintY > gintMonsterY(mon) + Int(gintMonsterRange(mon) - 1) And (gintLevel(x, y + 1) <> 0 And gintLevel(x, y + 1) <> 4 And gintLevel(x, y + 1) <> 8 And gintLevel(x, y + 1) <> 11 And gintLevel(x, y + 1) <> 12 And gintLevel(x, y + 1) <> 15) Then
                                            chance = 5
                                            y = gintMonsterY(mon) + 1
                                        End If
                                        If x = gintMonsterX(mon) And gintY < gintMonsterY(mon) - Int(gintMonsterRange(mon) - 1) And (gintLevel(x, y - 1) <> 0 And gintLevel(x, y - 1) <> 4 And gintLevel(x, y - 1) <> 8 And gintLevel(x, y - 1) <> 11 And gintLevel(x, y - 1) <> 12 And gintLevel(x, y - 1) <> 15) Then
                                            chance = 5
                                            y = gintMonsterY(mon) - 1
                                        End If
                                    Else
                                        If gintY > gintMonsterY(mon) + Int(gintMonsterRange(mon) - 1) And (gintLevel(x, y + 1) <> 0 And gintLevel(x, y + 1) <> 4 And gintLevel(x, y + 1) <> 8 And gintLevel(x, y + 1) <> 11 And gintLevel(x, y + 1) <> 12 And gintLevel(x, y + 1) <> 15) Then
                                            chance = 5
                                            y = gintMonsterY(mon) + 1
                                        End If
                                        If gintY < gintMonsterY(mon) - Int(gintMonsterRange(mon) - 1) And (gintLevel(x, y - 1) <> 0 And gintLevel(x, y - 1) <> 4 And gintLevel(x, y - 1) <> 8 And gintLevel(x, y - 1) <> 11 And gintLevel(x, y - 1) <> 12 And gintLevel(x, y - 1) <> 15) Then
                                            chance = 5
                                            y = gintMonsterY(mon) - 1
                                        End If
                                        If y = gintMonsterY(mon) And gintX > gintMonsterX(mon) + Int(gintMonsterRange(mon) - 1) And (gintLevel(x + 1, y) <> 0 And gintLevel(x + 1, y) <> 4 And gintLevel(x + 1, y) <> 8 And gintLevel(x + 1, y) <> 11 And gintLevel(x + 1, y) <> 12 And gintLevel(x + 1, y) <> 15) Then
                                            chance = 5
                                            x = gintMonsterX(mon) + 1
                                        End If
                                        If y = gintMonsterY(mon) And gintX < gintMonsterX(mon) - Int(gintMonsterRange(mon) - 1) And (gintLevel(x - 1, y) <> 0 And gintLevel(x - 1, y) <> 4 And gintLevel(x - 1, y) <> 8 And gintLevel(x - 1, y) <> 11 And gintLevel(x - 1, y) <> 12 And gintLevel(x - 1, y) <> 15) Then
                                            chance = 5
                                            x = gintMonsterX(mon) - 1
                                        End If
                                    End If
                                End If
                                ' chance is still 0–3 unless an approach step set it to 5. A
                                ' random step is taken only when no approach step was possible.
                                If chance = 0 Then x = gintMonsterX(mon) - 1
                                ' With no approach step possible, this random step can also lead
                                ' away from the target.
                                If chance = 1 Then x = gintMonsterX(mon) + 1
                                If chance = 2 Then y = gintMonsterY(mon) - 1
                                If chance = 3 Then y = gintMonsterY(mon) + 1
                            Loop Until cnt < 1 Or (gintLevel(x, y) <> 0 And gintLevel(x, y) <> 4 And gintLevel(x, y) <> 8 And gintLevel(x, y) <> 11 And gintLevel(x, y) <> 12 And gintLevel(x, y) <> 15 And gintMapUsed(x, y) = 0)
                            ' The slot moves only if an acceptable tile turned up while cnt was
                            ' still above 0.
                            If cnt > 0 Then
                                ' The monster stays in place when every draw failed, and its move
                                ' for this pass is still spent.
                                gintMonsterX(mon) = x
                                gintMonsterY(mon) = y
                            End If
                        ElseIf target > 0 Then
                            'MONSTER ATTACK
                            dmg = Int(Rnd() * (gintMonsterMaxDmg(mon) - gintMonsterMinDmg(mon))) + gintMonsterMinDmg(mon)
                            ' dmg was drawn from min to max − 1, so 4 and 12 give 4 to 11. Cripple
                            ' then removes gintMonsterStatusNum(mon, 6) percent, and the result is
                            ' rounded back to an Integer. 10 at 25% gives 7.5, stored as 8.
                            If gintMonsterStatus(mon, 6) > 0 Then dmg = dmg * ((100 - gintMonsterStatusNum(mon, 6)) / 100)
                            ' Flat reductions come after cripple. For the player this is
                            ' gintDmgRes, plus status 10's strength while it lasts; for a monster
                            ' it is its absorption. Negative results become 0.
                            If target = 51 Then dmg = dmg - gintDmgRes
                            ' The attack branch is reached only when dist is at most the melee
                            ' range and there is a target. Damage is fixed before block and dodge
                            ' are rolled, so those rolls only decide whether it lands. For
                            ' example, 10 against absorption 3 leaves 7.
                            If target < 51 Then dmg = dmg - gintMonsterAbs(target)
                            ' For example, 10 damage against gintDmgRes 2 with a status-10
                            ' strength of 3 leaves 5.
                            If target = 51 And gintStatus(10) > 0 Then dmg = dmg - gintStatusNum(10)
                            If dmg < 0 Then dmg = 0
                            ' Block comes first. A 0–99 roll below the defender's block value
                            ' stops the hit, so block 15 blocks 15% of attacks.
                            chance = Int(Rnd() * 100)
                            ' x is reused here as the block value. The movement branch that also
                            ' writes x was not taken on this pass.
                            If target = 51 Then x = gintBlock
                            If target < 51 Then x = gintMonsterBlock(target)
                            ' Block 0 never blocks and block 100 or more blocks every attack,
                            ' since the roll runs from 0 to 99.
                            If chance < x Then
                                'MONSTER ATTACK BLOCKED
                                Messages()
                                lblM1.BackColor = Color.Silver
                                If target < 51 Then lblM1.Text = gstrMonsterName(target) & " blocked " & gstrMonsterName(mon) & "'s attack."
                                If target = 51 Then lblM1.Text = "You blocked " & gstrMonsterName(mon) & "'s attack."
                            Else
                                ' Dodge comes next. The attacker rolls 0 to dex + floor − 1 and
                                ' the defender 0 to dex + defense − 1; only a strictly higher
                                ' defender roll avoids the hit.
                                chance = Int(Rnd() * (gintMonsterDex(mon) + gintFloor))
                                ' For example, a monster with dex 10 on floor 5 rolls 0–14, and a
                                ' player with dex 8 and defense 6 rolls 0–13. Ties go to the
                                ' attacker. A total of 0 always rolls 0.
                                If target < 51 Then y = Int(Rnd() * (gintMonsterDex(target) + gintMonsterDef(target)))
                                If target = 51 Then y = Int(Rnd() * (gintDex + gintDefense))
                                If y > chance Then
                                    'MONSTER ATTACK AVOIDED
                                    Messages()
                                    lblM1.BackColor = Color.Silver
                                    If target < 51 Then lblM1.Text = gstrMonsterName(target) & " avoided " & gstrMonsterName(mon) & "'s attack."
                                    If target = 51 Then lblM1.Text = "You avoided " & gstrMonsterName(mon) & "'s attack."
                                Else
                                    'MONSTER SUCCESSFULLY DAMAGES TARGET
                                    If target < 51 Then gintMonsterLife(target) = gintMonsterLife(target) - dmg
                                    ' Life can fall below zero here, and only the checks that
                                    ' follow act on it.
                                    If target = 51 Then gintLife = gintLife - dmg
                                    If target < 51 Then
                                        Messages()
                                        lblM1.BackColor = Color.PaleGoldenrod
                                        lblM1.Text = gstrMonsterName(mon) & " inflicted " & dmg & " damage on " & gstrMonsterName(target) & "."
                                    End If
                                    If target = 51 Then
                                        Messages()
                                        lblM1.BackColor = Color.LightPink
                                        lblM1.Text = gstrMonsterName(mon) & " inflicted " & dmg & " damage on you."
                                    End If
                                    ' This test runs after every landed hit, whether it struck a
                                    ' monster or the player.
                                    If gintLife < 1 Then
                                        'MONSTER KILLS PLAYER
                                        If gstrRace = "Human" Then
                                            ' A Human killed by a plain Vampire or Vampiress rises
                                            ' as a Vampire at full life. Every Vampire and
                                            ' Vampiress slot becomes state 1, and the turn carries
                                            ' on.
                                            If gstrMonsterName(mon) = "Vampire" Or gstrMonsterName(mon) = "Vampiress" Then
                                                For j = 1 To 50
                                                    If gstrMonsterName(j) = "Vampire" Or gstrMonsterName(j) = "Vampiress" Then gintMonsterHostile(j) = 1
                                                Next j
                                                ' The race changes and life refills to gintMaxLife.
                                                ' Equipment is left as it was.
                                                gstrRace = "Vampire"
                                                gintLife = gintMaxLife
                                                MessageBox.Show(gstrMonsterName(mon) & " has killed you. Your body falls onto the cold floor below." & vbCrLf & "But soon you rise again. You feel a darkness in you as you stand." & vbCrLf & "Do you have the will to fight it off?" & vbCrLf & vbCrLf & gstrMonsterName(mon) & ": Join us in killing these foolish humans...", "You have been slain!")
                                            ElseIf gstrMonsterName(mon) = "Werewolf" Or gstrMonsterName(mon) = "Greater Werewolf" Then
                                                For j = 1 To 50
                                                    If gstrMonsterName(j) <> "" And gintMonsterHostile(j) = 1 Then gintMonsterHostile(j) = 2
                                                    ' Order matters inside the loop. A state-1 monster
                                                    ' is demoted to 2 before the state-3 test, so it
                                                    ' stays at 2. Swapped, former enemies would become 1
                                                    ' and then 2, and the player would end with no
                                                    ' allies.
                                                    If gstrMonsterName(j) <> "" And gintMonsterHostile(j) = 3 Then gintMonsterHostile(j) = 1
                                                Next j
                                                ' The killer ends in state 1 whatever the loop did
                                                ' to it.
                                                gintMonsterHostile(mon) = 1
                                                gstrRace = "Werewolf"
                                                gintLife = gintMaxLife
                                                ' The weapon and armor names are replaced without
                                                ' touching the inventory. The helmet and shield
                                                ' slots are emptied.
                                                gstrWeapon = "Werewolf Bite"
                                                gstrArmor = "Werewolf Hide"
                                                gstrHelmet = ""
                                                gstrShield = ""
                                                MessageBox.Show(gstrMonsterName(mon) & " has killed you. Your body falls onto the cold floor below." & vbCrLf & "Soon your body's form begin to become disfigured and hair sprouts all over you." & vbCrLf & "You lose all sense of humanity. The hunt is all that matters..." & vbCrLf & vbCrLf & gstrMonsterName(mon) & " growls at you and sniffs the air for more prey...", "You have been slain!")
                                                ' The floor menu item is enabled after this
                                                ' transformation, as after the Doom, DeathCapture
                                                ' and DemonicCharge ones below. The Vampire
                                                ' transformations leave it unchanged.
                                                mnuGameFloor.Enabled = True
                                            Else
                                                ' Any other killer shows the modal game-over dialog,
                                                ' calls StartGame and ends this turn.
                                                frmGameOver.ShowDialog()
                                                ' Exit Sub skips the rest of the monster loop and
                                                ' the player section. Nothing more from this turn
                                                ' runs against the restarted game.
                                                StartGame()
                                                Exit Sub
                                            End If
                                        Else
                                            'OTHER GAME OVER MESSAGES
                                            frmGameOver.ShowDialog()
                                            ' Any race other than Human killed in melee restarts,
                                            ' because no transformation applies to them here.
                                            StartGame()
                                            Exit Sub
                                        End If
                                    End If
                                    ' Kill handling covers monster targets only. The player as
                                    ' target was handled just above.
                                    If target > 0 And target < 51 Then
                                        'LEVELUP CHECK
                                        If gintMonsterLife(target) < 1 Then
                                            ' The monster named Dread Lord dying to any monster's
                                            ' blow ends the program. End stops execution at once,
                                            ' so nothing after this in the turn runs.
                                            If gstrMonsterName(target) = "Dread Lord" Then
                                                frmWin.ShowDialog()
                                                End
                                            End If
                                            ' The player earns half the victim's experience only
                                            ' when the killer is in state 1. 45 experience gives
                                            ' Int(22.5) = 22.
                                            If gintMonsterHostile(mon) = 1 Then gintExp = gintExp + Int(gintMonsterExp(target) / 2)
                                            ' Every log entry in this handler follows the same
                                            ' pattern: call Messages(), then set lblM1's colour
                                            ' and text.
                                            Messages()
                                            lblM1.BackColor = Color.LightPink
                                            lblM1.Text = gstrMonsterName(target) & " has been slain."
                                            chance = Int(Rnd() * 100)
                                            ' On a 0–9 roll (10%) a tile code chosen by floor band
                                            ' is written: 2 for floors 1–5, 6 for 6–10, 10 for
                                            ' 11–15 and 14 from floor 16 up.
                                            If chance < 10 Then
                                                ' The tile code is written at the victim's position
                                                ' before the slot may be cleared below, which moves
                                                ' it to 0, 0. Swapped, the code would land on cell
                                                ' 0, 0 instead.
                                                If gintFloor < 6 Then gintLevel(gintMonsterX(target), gintMonsterY(target)) = 2
                                                If gintFloor > 5 And gintFloor < 11 Then gintLevel(gintMonsterX(target), gintMonsterY(target)) = 6
                                                If gintFloor > 10 And gintFloor < 16 Then gintLevel(gintMonsterX(target), gintMonsterY(target)) = 10
                                                If gintFloor > 15 Then gintLevel(gintMonsterX(target), gintMonsterY(target)) = 14
                                            End If
                                            ' Vampires convert the listed human-type victims
                                            ' instead of clearing the slot. The victim keeps its
                                            ' position and every stat not set here, and takes the
                                            ' killer's current life and state.
                                            If gstrMonsterName(mon) = "Vampire" Or gstrMonsterName(mon) = "Vampiress" Or gstrMonsterName(mon) = "Vampire Mage" Then
                                                If gstrMonsterName(target) = "Jailer" Or gstrMonsterName(target) = "Magician" Or gstrMonsterName(target) = "Dark Cleric" Or gstrMonsterName(target) = "Death Mage" Or gstrMonsterName(target) = "Black Mage" Or gstrMonsterName(target) = "Red Mage" Or gstrMonsterName(target) = "Corrupt Cleric" Or gstrMonsterName(target) = "Black Wizard" Or gstrMonsterName(target) = "Thief" Or gstrMonsterName(target) = "Thug" Or gstrMonsterName(target) = "Hermit" Or gstrMonsterName(target) = "Assassin" Or gstrMonsterName(target) = "Corrupted One" Or gstrMonsterName(target) = "Cloaked Figure" Or gstrMonsterName(target) = "Adventurer" Or gstrMonsterName(target) = "Knight" Or gstrMonsterName(target) = "Lost Adventurer" Then
                                                    gstrMonsterName(target) = "Vampire"
                                                    ' The convert takes the killer's current life, so a
                                                    ' wounded vampire produces an equally wounded
                                                    ' convert.
                                                    gintMonsterLife(target) = gintMonsterLife(mon)
                                                    gintMonsterHostile(target) = gintMonsterHostile(mon)
                                                    gintMonsterMinDmg(target) = 4
                                                    gintMonsterMaxDmg(target) = 12
                                                    gstrMonsterSkill(target) = "-"
                                                    gstrMonsterWant(target) = ""
                                                    ' Meet is set to 1, so the convert never gets a
                                                    ' greeting. With its want cleared, it never trades
                                                    ' either.
                                                    gintMonsterMeet(target) = 1
                                                    ' Range 1 and skill "-" send the convert through the
                                                    ' plain melee section from its next pass onward.
                                                    gintMonsterRange(target) = 1
                                                ElseIf gstrMonsterName(target) = "Sorceress" Or gstrMonsterName(target) = "Rogue" Then
                                                    gstrMonsterName(target) = "Vampiress"
                                                    gintMonsterLife(target) = gintMonsterLife(mon)
                                                    gintMonsterHostile(target) = gintMonsterHostile(mon)
                                                    gintMonsterMinDmg(target) = 4
                                                    gintMonsterMaxDmg(target) = 12
                                                    gstrMonsterSkill(target) = "-"
                                                    gstrMonsterWant(target) = ""
                                                    gintMonsterMeet(target) = 1
                                                    gintMonsterRange(target) = 1
                                                Else
                                                    ' An empty name is what frees the slot. The spawn
                                                    ' search and every loop that skips empty slots test
                                                    ' the name alone.
                                                    gstrMonsterName(target) = ""
                                                    gintMonsterX(target) = 0
                                                    gintMonsterY(target) = 0
                                                End If
                                            ElseIf gstrMonsterName(mon) = "Werewolf" Or gstrMonsterName(mon) = "Greater Werewolf" Then
                                                ' Werewolves convert the same list into Werewolf
                                                ' with 6–12 damage. Sorceress and Rogue also become
                                                ' Werewolf, not a separate female form.
                                                If gstrMonsterName(target) = "Jailer" Or gstrMonsterName(target) = "Magician" Or gstrMonsterName(target) = "Dark Cleric" Or gstrMonsterName(target) = "Death Mage" Or gstrMonsterName(target) = "Black Mage" Or gstrMonsterName(target) = "Red Mage" Or gstrMonsterName(target) = "Corrupt Cleric" Or gstrMonsterName(target) = "Black Wizard" Or gstrMonsterName(target) = "Thief" Or gstrMonsterName(target) = "Thug" Or gstrMonsterName(target) = "Hermit" Or gstrMonsterName(target) = "Assassin" Or gstrMonsterName(target) = "Corrupted One" Or gstrMonsterName(target) = "Cloaked Figure" Or gstrMonsterName(target) = "Adventurer" Or gstrMonsterName(target) = "Knight" Or gstrMonsterName(target) = "Lost Adventurer" Then
                                                    gstrMonsterName(target) = "Werewolf"
                                                    gintMonsterLife(target) = gintMonsterLife(mon)
                                                    gintMonsterHostile(target) = gintMonsterHostile(mon)
                                                    ' A 6–12 range gives 6–11 per hit, because the
                                                    ' damage roll stops one short of the maximum.
                                                    gintMonsterMinDmg(target) = 6
                                                    gintMonsterMaxDmg(target) = 12
                                                    gstrMonsterSkill(target) = "-"
                                                    gstrMonsterWant(target) = ""
                                                    gintMonsterMeet(target) = 1
                                                    gintMonsterRange(target) = 1
                                                ElseIf gstrMonsterName(target) = "Sorceress" Or gstrMonsterName(target) = "Rogue" Then
                                                    gstrMonsterName(target) = "Werewolf"
                                                    gintMonsterLife(target) = gintMonsterLife(mon)
                                                    gintMonsterHostile(target) = gintMonsterHostile(mon)
                                                    gintMonsterMinDmg(target) = 6
                                                    gintMonsterMaxDmg(target) = 12
                                                    gstrMonsterSkill(target) = "-"
                                                    gstrMonsterWant(target) = ""
                                                    gintMonsterMeet(target) = 1
                                                    gintMonsterRange(target) = 1
                                                Else
                                                    gstrMonsterName(target) = ""
                                                    gintMonsterX(target) = 0
                                                    gintMonsterY(target) = 0
                                                End If
                                            Else
                                                ' Kills by any other monster always clear the slot.
                                                ' In this section only Vampire and Werewolf killers
                                                ' convert victims.
                                                gstrMonsterName(target) = ""
                                                gintMonsterX(target) = 0
                                                gintMonsterY(target) = 0
                                            End If
                                            ' And binds tighter than Or, so this reads (exp above
                                            ' next level And Human) Or (exp above next level And
                                            ' Vampire). Other races never level up here.
                                            If gintExp > gintNextLevel And gstrRace = "Human" Or gintExp > gintNextLevel And gstrRace = "Vampire" Then GainLevel()
                                            ' The same four refresh calls follow every kill, in
                                            ' the same order as at the end of the turn.
                                            UpdateStats()
                                            LoadMap()
                                            UpdateUnitsMap()
                                            LoadUnitsOnMap()
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If

                    'MONSTER CAST SPELL
                    chance = Int(Rnd() * 100)
                    ' chance = 1 acts as a veto. It is below 60, so the cast branch (above 59)
                    ' cannot run. The reasons are: target beyond the skill's range, too little
                    ' mana, no target, or the monster is mute (status 5).
                    If dist > gintDataSkillRange(skill) Then chance = 1
                    ' The mana needed is base plus per-level cost times the monster's skill level.
                    ' Base 10 with 2 per level at level 3 needs 16.
                    If gintMonsterMana(mon) < gintDataSkillMana(skill) + (gintDataSkillManaLvl(skill) * gintMonsterSkillLvl(mon)) Then chance = 1
                    ' This veto comes before the Heal target search, which also needs a cast roll.
                    ' A Heal monster with no attack target never heals. A state-2 monster never
                    ' gets a target, so it never casts.
                    If target = 0 Then chance = 1
                    ' Mute blocks casting only. A mute skilled monster still moves or attacks in
                    ' melee in the section below.
                    If gintMonsterStatus(mon, 5) > 0 Then chance = 1
                    'SPECIAL HEAL CASE
                    If gintMonsterLife(mon) < 30 And gstrMonsterSkill(mon) = "Heal" And chance > 59 Then target = mon
                    ' Heal skills choose their own target, and only on a cast roll. Below 30 life
                    ' the caster heals itself (line above). At 30 or more it picks the nearest
                    ' other monster in its own state that is closer than dist.
                    If gintMonsterLife(mon) > 29 And gstrMonsterSkill(mon) = "Heal" And chance > 59 Then
                        ' This search starts from the attack target and may find no one nearer.
                        ' The target then stays the player or an enemy, and the Heal effect below,
                        ' which needs a target in the caster's own state, does not apply.
                        For j = 1 To 50
                            ' Any slot with the same state number counts as an ally. The search
                            ' starts from the current dist, so it replaces the target only with
                            ' someone nearer.
                            If mon <> j And dist > Math.Abs(gintMonsterX(j) - gintMonsterX(mon)) + Math.Abs(gintMonsterY(j) - gintMonsterY(mon)) And gintMonsterHostile(mon) = gintMonsterHostile(j) Then
                                target = j
                                dist = Math.Abs(gintMonsterX(j) - gintMonsterX(mon)) + Math.Abs(gintMonsterY(j) - gintMonsterY(mon))
                            End If
                        Next j
                    End If
                    'CHECK TO SEE IF SKILL WILL BE CAST
                    If target = 51 Then
                        ' A control status already running on the target vetoes the cast, so
                        ' recasting never refreshes its duration.
                        If gstrMonsterSkill(mon) = "Charm" And gintStatus(7) > 0 Then chance = 1
                        ' The player's durations use the same status numbers as the monsters': 7
                        ' charm, 2 web, 1 stun, 4 slow, 5 mute and 6 cripple.
                        If gstrMonsterSkill(mon) = "Web" And gintStatus(2) > 0 Then chance = 1
                        If gstrMonsterSkill(mon) = "Stun" And gintStatus(1) > 0 Then chance = 1
                        If gstrMonsterSkill(mon) = "Slow" And gintStatus(4) > 0 Then chance = 1
                        If gstrMonsterSkill(mon) = "Mute" And gintStatus(5) > 0 Then chance = 1
                        If gstrMonsterSkill(mon) = "Cripple" And gintStatus(6) > 0 Then chance = 1
                    ElseIf target > 0 And target < 51 Then
                        ' The same vetoes apply to a monster target, read from that slot's own
                        ' durations.
                        If gstrMonsterSkill(mon) = "Charm" And gintMonsterStatus(target, 7) > 0 Then chance = 1
                        If gstrMonsterSkill(mon) = "Web" And gintMonsterStatus(target, 2) > 0 Then chance = 1
                        If gstrMonsterSkill(mon) = "Stun" And gintMonsterStatus(target, 1) > 0 Then chance = 1
                        If gstrMonsterSkill(mon) = "Slow" And gintMonsterStatus(target, 4) > 0 Then chance = 1
                        If gstrMonsterSkill(mon) = "Mute" And gintMonsterStatus(target, 5) > 0 Then chance = 1
                        If gstrMonsterSkill(mon) = "Cripple" And gintMonsterStatus(target, 6) > 0 Then chance = 1
                    End If
                    ' Skilled monsters act here instead of in the plain section above, which needs
                    ' skill "-". They are under the same distance, chasing and charm limits.
                    If gintMonsterX(mon) > gintX - 7 And gintMonsterX(mon) < gintX + 7 And gintMonsterY(mon) > gintY - 7 And gintMonsterY(mon) < gintY + 7 And gstrMonsterSkill(mon) <> "-" And chasing = 0 And gintMonsterStatus(mon, 7) = 0 Then
                        'MOVE IF TOO FAR AWAY OR WITHOUT TARGET
                        If (dist > gintMonsterRange(mon) And chance < 60) Or (target = 0) Then
                            ' A skilled monster moves only when it has no target, or when its
                            ' target is beyond melee range and it lost the cast roll. After a cast
                            ' roll it stays put and casts, because the vetoes already ensured the
                            ' target is within skill range.
                            cnt = 10
                            Do
                                cnt = cnt - 1
                                x = gintMonsterX(mon)
                                y = gintMonsterY(mon)
                                ' chance is overwritten here with a direction, so the cast roll is
                                ' lost once the monster moves. The cast branch is an ElseIf of
                                ' this one and cannot run on this pass.
                                chance = Int(Rnd() * 4)
                                sub3 = Int(Rnd() * 2)
                                'MOVE TOWARD TARGET
                                If target > 0 And target < 51 Then
                                    If sub3 = 0 Then
                                        ' These approach tests repeat the plain section's, so a
                                        ' skilled monster closes to within its melee range, not
                                        ' its skill range.
                                        If gintMonsterX(target) > gintMonsterX(mon) + Int(gintMonsterRange(mon) - 1) And (gintLevel(x + 1, y) <> 0 And gintLevel(x + 1, y) <> 4 And gintLevel(x + 1, y) <> 8 And gintLevel(x + 1, y) <> 11 And gintLevel(x + 1, y) <> 12 And gintLevel(x + 1, y) <> 15) Then
                                            chance = 5
                                            x = gintMonsterX(mon) + 1
                                        End If
                                        If gintMonsterX(target) < gintMonsterX(mon) - Int(gintMonsterRange(mon) - 1) And (gintLevel(x - 1, y) <> 0 And gintLevel(x - 1, y) <> 4 And gintLevel(x - 1, y) <> 8 And gintLevel(x - 1, y) <> 11 And gintLevel(x - 1, y) <> 12 And gintLevel(x - 1, y) <> 15) Then
                                            chance = 5
                                            x = gintMonsterX(mon) - 1
                                        End If
                                        If x = gintMonsterX(mon) And gintMonsterY(target) > gintMonsterY(mon) + Int(gintMonsterRange(mon) - 1) And (gintLevel(x, y + 1) <> 0 And gintLevel(x, y + 1) <> 4 And gintLevel(x, y + 1) <> 8 And gintLevel(x, y + 1) <> 11 And gintLevel(x, y + 1) <> 12 And gintLevel(x, y + 1) <> 15) Then
                                            chance = 5
                                            y = gintMonsterY(mon) + 1
                                        End If
                                        If x = gintMonsterX(mon) And gintMonsterY(target) < gintMonsterY(mon) - Int(gintMonsterRange(mon) - 1) And (gintLevel(x, y - 1) <> 0 And gintLevel(x, y - 1) <> 4 And gintLevel(x, y - 1) <> 8 And gintLevel(x, y - 1) <> 11 And gintLevel(x, y - 1) <> 12 And gintLevel(x, y - 1) <> 15) Then
                                            chance = 5
                                            y = gintMonsterY(mon) - 1
                                        End If
                                    Else
                                        If gintMonsterY(target) > gintMonsterY(mon) + Int(gintMonsterRange(mon) - 1) And (gintLevel(x, y + 1) <> 0 And gintLevel(x, y + 1) <> 4 And gintLevel(x, y + 1) <> 8 And gintLevel(x, y + 1) <> 11 And gintLevel(x, y + 1) <> 12 And gintLevel(x, y + 1) <> 15) Then
                                            chance = 5
                                            y = gintMonsterY(mon) + 1
                                        End If
                                        If gintMonsterY(target) < gintMonsterY(mon) - Int(gintMonsterRange(mon) - 1) And (gintLevel(x, y - 1) <> 0 And gintLevel(x, y - 1) <> 4 And gintLevel(x, y - 1) <> 8 And gintLevel(x, y - 1) <> 11 And gintLevel(x, y - 1) <> 12 And gintLevel(x, y - 1) <> 15) Then
                                            chance = 5
                                            y = gintMonsterY(mon) - 1
                                        End If
                                        If y = gintMonsterY(mon) And gintMonsterX(target) > gintMonsterX(mon) + Int(gintMonsterRange(mon) - 1) And (gintLevel(x + 1, y) <> 0 And gintLevel(x + 1, y) <> 4 And gintLevel(x + 1, y) <> 8 And gintLevel(x + 1, y) <> 11 And gintLevel(x + 1, y) <> 12 And gintLevel(x + 1, y) <> 15) Then
                                            chance = 5
                                            x = gintMonsterX(mon) + 1
                                        End If
                                        If y = gintMonsterY(mon) And gintMonsterX(target) < gintMonsterX(mon) - Int(gintMonsterRange(mon) - 1) And (gintLevel(x - 1, y) <> 0 And gintLevel(x - 1, y) <> 4 And gintLevel(x - 1, y) <> 8 And gintLevel(x - 1, y) <> 11 And gintLevel(x - 1, y) <> 12 And gintLevel(x - 1, y) <> 15) Then
                                            chance = 5
                                            x = gintMonsterX(mon) - 1
                                        End If
                                    End If
                                ElseIf target = 51 Then
                                    If sub3 = 0 Then
                                        If gintX > gintMonsterX(mon) + Int(gintMonsterRange(mon) - 1) And (gintLevel(x + 1, y) <> 0 And gintLevel(x + 1, y) <> 4 And gintLevel(x + 1, y) <> 8 And gintLevel(x + 1, y) <> 11 And gintLevel(x + 1, y) <> 12 And gintLevel(x + 1, y) <> 15) Then
                                            chance = 5
                                            x = gintMonsterX(mon) + 1
                                        End If
                                        If gintX < gintMonsterX(mon) - Int(gintMonsterRange(mon) - 1) And (gintLevel(x - 1, y) <> 0 And gintLevel(x - 1, y) <> 4 And gintLevel(x - 1, y) <> 8 And gintLevel(x - 1, y) <> 11 And gintLevel(x - 1, y) <> 12 And gintLevel(x - 1, y) <> 15) Then
                                            chance = 5
                                            x = gintMonsterX(mon) - 1
                                        End If
                                        If x = gintMonsterX(mon) And gintY > gintMonsterY(mon) + Int(gintMonsterRange(mon) - 1) And (gintLevel(x, y + 1) <> 0 And gintLevel(x, y + 1) <> 4 And gintLevel(x, y + 1) <> 8 And gintLevel(x, y + 1) <> 11 And gintLevel(x, y + 1) <> 12 And gintLevel(x, y + 1) <> 15) Then
                                            chance = 5
                                            y = gintMonsterY(mon) + 1
                                        End If
                                        If x = gintMonsterX(mon) And gintY < gintMonsterY(mon) - Int(gintMonsterRange(mon) - 1) And (gintLevel(x, y - 1) <> 0 And gintLevel(x, y - 1) <> 4 And gintLevel(x, y - 1) <> 8 And gintLevel(x, y - 1) <> 11 And gintLevel(x, y - 1) <> 12 And gintLevel(x, y - 1) <> 15) Then
                                            chance = 5
                                            y = gintMonsterY(mon) - 1
                                        End If
                                    Else
                                        If gintY > gintMonsterY(mon) + Int(gintMonsterRange(mon) - 1) And (gintLevel(x, y + 1) <> 0 And gintLevel(x, y + 1) <> 4 And gintLevel(x, y + 1) <> 8 And gintLevel(x, y + 1) <> 11 And gintLevel(x, y + 1) <> 12 And gintLevel(x, y + 1) <> 15) Then
                                            chance = 5
                                            y = gintMonsterY(mon) + 1
                                        End If
                                        If gintY < gintMonsterY(mon) - Int(gintMonsterRange(mon) - 1) And (gintLevel(x, y - 1) <> 0 And gintLevel(x, y - 1) <> 4 And gintLevel(x, y - 1) <> 8 And gintLevel(x, y - 1) <> 11 And gintLevel(x, y - 1) <> 12 And gintLevel(x, y - 1) <> 15) Then
                                            chance = 5
                                            y = gintMonsterY(mon) - 1
                                        End If
                                        If y = gintMonsterY(mon) And gintX > gintMonsterX(mon) + Int(gintMonsterRange(mon) - 1) And (gintLevel(x + 1, y) <> 0 And gintLevel(x + 1, y) <> 4 And gintLevel(x + 1, y) <> 8 And gintLevel(x + 1, y) <> 11 And gintLevel(x + 1, y) <> 12 And gintLevel(x + 1, y) <> 15) Then
                                            chance = 5
                                            x = gintMonsterX(mon) + 1
                                        End If
                                        If y = gintMonsterY(mon) And gintX < gintMonsterX(mon) - Int(gintMonsterRange(mon) - 1) And (gintLevel(x - 1, y) <> 0 And gintLevel(x - 1, y) <> 4 And gintLevel(x - 1, y) <> 8 And gintLevel(x - 1, y) <> 11 And gintLevel(x - 1, y) <> 12 And gintLevel(x - 1, y) <> 15) Then
                                            chance = 5
                                            x = gintMonsterX(mon) - 1
                                        End If
                                    End If
                                End If
                                If chance = 0 Then x = gintMonsterX(mon) - 1
                                If chance = 1 Then x = gintMonsterX(mon) + 1
                                If chance = 2 Then y = gintMonsterY(mon) - 1
                                If chance = 3 Then y = gintMonsterY(mon) + 1
                            Loop Until cnt < 1 Or (gintLevel(x, y) <> 0 And gintLevel(x, y) <> 4 And gintLevel(x, y) <> 8 And gintLevel(x, y) <> 11 And gintLevel(x, y) <> 12 And gintLevel(x, y) <> 15 And gintMapUsed(x, y) = 0)
                            If cnt > 0 Then
                                gintMonsterX(mon) = x
                                gintMonsterY(mon) = y
                            End If
                        ElseIf target > 0 And chance < 60 Then
                            'MONSTER ATTACK ON TARGET
                            dmg = Int(Rnd() * (gintMonsterMaxDmg(mon) - gintMonsterMinDmg(mon))) + gintMonsterMinDmg(mon)
                            ' The same melee rules apply as in the plain section: min to max − 1
                            ' damage, the cripple percentage, flat reductions, then block and
                            ' dodge.
                            If gintMonsterStatus(mon, 6) > 0 Then dmg = dmg * ((100 - gintMonsterStatusNum(mon, 6)) / 100)
                            ' This melee fallback is taken when the target is within melee range
                            ' and the cast roll lost or was vetoed.
                            If target = 51 Then dmg = dmg - gintDmgRes
                            If target < 51 Then dmg = dmg - gintMonsterAbs(target)
                            If target = 51 And gintStatus(10) > 0 Then dmg = dmg - gintStatusNum(10)
                            If dmg < 0 Then dmg = 0
                            chance = Int(Rnd() * 100)
                            If target = 51 Then x = gintBlock
                            If target < 51 Then x = gintMonsterBlock(target)
                            If chance < x Then
                                'MONSTER DAMAGE BLOCKED
                                Messages()
                                lblM1.BackColor = Color.Silver
                                If target < 51 Then lblM1.Text = gstrMonsterName(target) & " blocked " & gstrMonsterName(mon) & "'s attack."
                                If target = 51 Then lblM1.Text = "You blocked " & gstrMonsterName(mon) & "'s attack."
                            Else
                                chance = Int(Rnd() * (gintMonsterDex(mon) + gintFloor))
                                If target < 51 Then y = Int(Rnd() * (gintMonsterDex(target) + gintMonsterDef(target)))
                                If target = 51 Then y = Int(Rnd() * (gintDex + gintDefense))
                                If y > chance Then
                                    'MONSTER DAMAGE AVOIDED
                                    Messages()
                                    lblM1.BackColor = Color.Silver
                                    If target < 51 Then lblM1.Text = gstrMonsterName(target) & " avoided " & gstrMonsterName(mon) & "'s attack."
                                    If target = 51 Then lblM1.Text = "You avoided " & gstrMonsterName(mon) & "'s attack."
                                Else
                                    'MONSTER SUCCESSFULLY DAMAGES TARGET
                                    If target < 51 Then gintMonsterLife(target) = gintMonsterLife(target) - dmg
                                    If target = 51 Then gintLife = gintLife - dmg
                                    If target < 51 Then
                                        Messages()
                                        lblM1.BackColor = Color.PaleGoldenrod
                                        lblM1.Text = gstrMonsterName(mon) & " inflicted " & dmg & " damage on " & gstrMonsterName(target) & "."
                                    End If
                                    If target = 51 Then
                                        Messages()
                                        lblM1.BackColor = Color.LightPink
                                        lblM1.Text = gstrMonsterName(mon) & " inflicted " & dmg & " damage on you."
                                    End If
                                    If gintLife < 1 Then
                                        'MONSTER KILLS PLAYER
                                        If gstrRace = "Human" Then
                                            ' In this section only a Vampire Mage turns a Human
                                            ' into a Vampire, and every Vampire Mage slot becomes
                                            ' state 1.
                                            If gstrMonsterName(mon) = "Vampire Mage" Then
                                                For j = 1 To 50
                                                    If gstrMonsterName(j) = "Vampire Mage" Then gintMonsterHostile(j) = 1
                                                Next j
                                                ' As with the plain-section vampires, the race
                                                ' changes and life refills. No menu or equipment
                                                ' change is made.
                                                gstrRace = "Vampire"
                                                gintLife = gintMaxLife
                                                MessageBox.Show(gstrMonsterName(mon) & " has killed you. Your body falls onto the cold floor below." & vbCrLf & "But soon you rise again. You feel a darkness in you as you stand." & vbCrLf & "Do you have the will to fight it off?" & vbCrLf & vbCrLf & gstrMonsterName(mon) & ": Join us in killing these foolish humans...", "You have been slain!")
                                            Else
                                                ' A Human killed in melee by any skilled monster
                                                ' other than a Vampire Mage restarts here. The
                                                ' skill-kill transformations further down apply only
                                                ' to skill damage.
                                                frmGameOver.ShowDialog()
                                                StartGame()
                                                Exit Sub
                                            End If
                                        Else
                                            'OTHER GAME OVER MESSAGES
                                            frmGameOver.ShowDialog()
                                            StartGame()
                                            Exit Sub
                                        End If
                                    End If
                                    If target > 0 And target < 51 Then
                                        'LEVELUP CHECK
                                        If gintMonsterLife(target) < 1 Then
                                            ' The win check runs before the victim's slot is
                                            ' cleared, so End leaves the slot as it was.
                                            If gstrMonsterName(target) = "Dread Lord" Then
                                                frmWin.ShowDialog()
                                                End
                                            End If
                                            If gintMonsterHostile(mon) = 1 Then gintExp = gintExp + Int(gintMonsterExp(target) / 2)
                                            Messages()
                                            lblM1.BackColor = Color.LightPink
                                            lblM1.Text = gstrMonsterName(target) & " has been slain."
                                            chance = Int(Rnd() * 100)
                                            If chance < 10 Then
                                                If gintFloor < 6 Then gintLevel(gintMonsterX(target), gintMonsterY(target)) = 2
                                                If gintFloor > 5 And gintFloor < 11 Then gintLevel(gintMonsterX(target), gintMonsterY(target)) = 6
                                                If gintFloor > 10 And gintFloor < 16 Then gintLevel(gintMonsterX(target), gintMonsterY(target)) = 10
                                                If gintFloor > 15 Then gintLevel(gintMonsterX(target), gintMonsterY(target)) = 14
                                            End If
                                            ' Unlike the plain melee kill above, this path always
                                            ' clears the victim's slot and never converts it.
                                            gstrMonsterName(target) = ""
                                            ' The victim's coordinates go to 0, 0 after its tile
                                            ' code has been written, the same order the plain
                                            ' section keeps.
                                            gintMonsterX(target) = 0
                                            gintMonsterY(target) = 0
                                            If gintExp > gintNextLevel And gstrRace = "Human" Or gintExp > gintNextLevel And gstrRace = "Vampire" Then GainLevel()
                                            UpdateStats()
                                            LoadMap()
                                            UpdateUnitsMap()
                                            LoadUnitsOnMap()
                                        End If
                                    End If
                                End If
                            End If
                        ElseIf chance > 59 Then
                            'MONSTER CAST SKILL ON TARGET
                            dmg = 0
                            ' Any exception here leaves dmg at 0, and the damage block below is
                            ' then skipped.
                            Try
                                ' The damage is base plus per-level value times the caster's skill
                                ' level. For example, base 20 with 5 per level at level 2 gives
                                ' 30.
                                dmg = gintDataSkillDmg(skill) + (gintDataSkillDmgLvl(skill) * gintMonsterSkillLvl(mon))
                            Catch
                            End Try
                            ' Skills with no damage value skip straight to their status effects.
                            If dmg > 0 Then
                                If target > 0 And target < 51 Then
                                    'RESISTANCE CALCULATIONS
                                    If gstrDataSkillDmgType(skill) = "Fire" Then dmg = Int(dmg * ((100 - gintMonsterFire(target)) / 100))
                                    ' Elemental damage is scaled by (100 − resistance) / 100 and
                                    ' floored. 50 fire against 40 resistance gives 30.
                                    If gstrDataSkillDmgType(skill) = "Ice" Then dmg = Int(dmg * ((100 - gintMonsterIce(target)) / 100))
                                    ' For example, 30 ice damage against 25 ice resistance gives
                                    ' Int(30 × 0.75) = 22.
                                    If gstrDataSkillDmgType(skill) = "Lit" Then dmg = Int(dmg * ((100 - gintMonsterLit(target)) / 100))
                                    If gstrDataSkillDmgType(skill) = "Pois" Then dmg = Int(dmg * ((100 - gintMonsterPois(target)) / 100))
                                    ' All averages fire, ice and lightning only; poison is not
                                    ' counted. Resistances of 30, 60 and 0 average 30, so 50
                                    ' damage becomes 35.
                                    If gstrDataSkillDmgType(skill) = "All" Then dmg = Int(dmg * (((100 - ((gintMonsterFire(target) + gintMonsterIce(target) + gintMonsterLit(target)) / 3)) / 100)))
                                    ' Dmg-type skills subtract flat absorption, the same figure
                                    ' melee uses, instead of applying a percentage.
                                    If gstrDataSkillDmgType(skill) = "Dmg" Then dmg = dmg - gintMonsterAbs(target)
                                ElseIf target = 51 Then
                                    'RESISTANCE CALCULATIONS
                                    If gstrDataSkillDmgType(skill) = "Fire" Then dmg = Int(dmg * ((100 - (gintFireRes + gintStatusNum(9))) / 100))
                                    ' Against the player, status 9's strength adds to each
                                    ' single-element resistance. A total above 100 makes dmg
                                    ' negative, which is cleared to 0 below.
                                    If gstrDataSkillDmgType(skill) = "Ice" Then dmg = Int(dmg * ((100 - (gintIceRes + gintStatusNum(9))) / 100))
                                    ' For example, 40 lightning damage against 20 resistance and a
                                    ' status-9 strength of 10 gives Int(40 × 0.7) = 28.
                                    If gstrDataSkillDmgType(skill) = "Lit" Then dmg = Int(dmg * ((100 - (gintLitRes + gintStatusNum(9))) / 100))
                                    If gstrDataSkillDmgType(skill) = "Pois" Then dmg = Int(dmg * ((100 - (gintPoisRes + gintStatusNum(9))) / 100))
                                    ' Here status 9's strength sits inside the average, so it
                                    ' counts for one third. Resistances of 30, 30 and 30 with
                                    ' strength 15 give (90 + 15) / 3 = 35, and 40 damage becomes
                                    ' 26.
                                    If gstrDataSkillDmgType(skill) = "All" Then dmg = Int(dmg * ((100 - (gintFireRes + gintIceRes + gintLitRes + gintStatusNum(9)) / 3) / 100))
                                    ' Against the player, Dmg-type skill damage subtracts only
                                    ' gintDmgRes. Status 10's reduction applies only to melee hits
                                    ' in this handler.
                                    If gstrDataSkillDmgType(skill) = "Dmg" Then dmg = dmg - gintDmgRes
                                End If
                                If dmg < 0 Then dmg = 0
                                ' Skill damage skips block and dodge. Only resistances or
                                ' absorption reduce it.
                                If target < 51 Then gintMonsterLife(target) = gintMonsterLife(target) - dmg
                                If target = 51 Then gintLife = gintLife - dmg
                                If target < 51 Then
                                    Messages()
                                    lblM1.BackColor = Color.PaleGoldenrod
                                    lblM1.Text = gstrMonsterName(mon) & "'s " & gstrDataSkillName(skill) & " inflicted " & dmg & " damage on " & gstrMonsterName(target) & "."
                                End If
                                If target = 51 Then
                                    Messages()
                                    lblM1.BackColor = Color.LightPink
                                    lblM1.Text = gstrMonsterName(mon) & "'s " & gstrDataSkillName(skill) & " inflicted " & dmg & " damage on you."
                                End If
                                ' Splash only happens when a monster is the target, never around
                                ' the player.
                                If gintDataSkillRadius(skill) = 1 And target < 51 Then
                                    'DAMAGE ENEMIES SURROUNDING TARGET
                                    For x = gintMonsterX(target) - 1 To gintMonsterX(target) + 1
                                        For y = gintMonsterY(target) - 1 To gintMonsterY(target) + 1
                                            For cnt = 1 To 50
                                                ' The test excludes the target's own tile, so a
                                                ' monster sharing that tile with the target is
                                                ' skipped too.
                                                If gintMonsterX(cnt) = x And gintMonsterY(cnt) = y And (x <> gintMonsterX(target) Or y <> gintMonsterY(target)) Then
                                                    ' Splash damage is recomputed from the skill table
                                                    ' for each victim, using that victim's own
                                                    ' resistances. There is no All case in this list, so
                                                    ' an All-type skill splashes its full value.
                                                    dmg = gintDataSkillDmg(skill) + (gintDataSkillDmgLvl(skill) * gintMonsterSkillLvl(mon))
                                                    If gstrDataSkillDmgType(skill) = "Fire" Then dmg = Int(dmg * ((100 - gintMonsterFire(cnt)) / 100))
                                                    If gstrDataSkillDmgType(skill) = "Ice" Then dmg = Int(dmg * ((100 - gintMonsterIce(cnt)) / 100))
                                                    If gstrDataSkillDmgType(skill) = "Lit" Then dmg = Int(dmg * ((100 - gintMonsterLit(cnt)) / 100))
                                                    If gstrDataSkillDmgType(skill) = "Pois" Then dmg = Int(dmg * ((100 - gintMonsterPois(cnt)) / 100))
                                                    If gstrDataSkillDmgType(skill) = "Dmg" Then dmg = dmg - gintMonsterAbs(cnt)
                                                    If dmg < 0 Then dmg = 0
                                                    ' Splash victims lose life here, but this block does
                                                    ' not check them for death. Only the main target
                                                    ' goes through the kill handling below.
                                                    gintMonsterLife(cnt) = gintMonsterLife(cnt) - dmg
                                                    Messages()
                                                    lblM1.BackColor = Color.PaleGoldenrod
                                                    lblM1.Text = gstrMonsterName(mon) & "'s " & gstrDataSkillName(skill) & " inflicted " & dmg & " splash damage on " & gstrMonsterName(cnt) & "."
                                                End If
                                            Next cnt
                                        Next y
                                    Next x
                                End If
                            End If
                            ' Status durations are base plus per-level value times skill level.
                            ' Base 2 with 1 per level at level 3 gives 5 turns.
                            If gstrDataSkillMagic(skill) = "Stun" Or gstrDataSkillMagic(skill) = "Mute" Or gstrDataSkillMagic(skill) = "Charm" Or gstrDataSkillMagic(skill) = "Web" Or gstrDataSkillMagic(skill) = "Cloak" Then
                                ' Cloak is told apart by skill name, and its effect lands on the
                                ' caster, not the target.
                                If gstrDataSkillName(skill) <> "Cloak" Then
                                    ' Int applies to the whole sum, so any fraction from the
                                    ' per-level product is dropped before the duration is stored.
                                    If target < 51 And gstrDataSkillMagic(skill) = "Stun" Then gintMonsterStatus(target, 1) = Int(gintDataSkillMagicNum(skill) + (gintDataSkillMagicNumLvl(skill) * gintMonsterSkillLvl(mon)))
                                    If target < 51 And gstrDataSkillMagic(skill) = "Mute" Then gintMonsterStatus(target, 5) = Int(gintDataSkillMagicNum(skill) + (gintDataSkillMagicNumLvl(skill) * gintMonsterSkillLvl(mon)))
                                    If target < 51 And gstrDataSkillMagic(skill) = "Charm" Then gintMonsterStatus(target, 7) = Int(gintDataSkillMagicNum(skill) + (gintDataSkillMagicNumLvl(skill) * gintMonsterSkillLvl(mon)))
                                    If target < 51 And gstrDataSkillMagic(skill) = "Web" Then gintMonsterStatus(target, 2) = Int(gintDataSkillMagicNum(skill) + (gintDataSkillMagicNumLvl(skill) * gintMonsterSkillLvl(mon)))
                                    ' Against the player, these lines overwrite the duration
                                    ' outright. The veto above already stops a cast while the same
                                    ' status is active.
                                    If target = 51 And gstrDataSkillMagic(skill) = "Stun" Then gintStatus(1) = Int(gintDataSkillMagicNum(skill) + (gintDataSkillMagicNumLvl(skill) * gintMonsterSkillLvl(mon)))
                                    If target = 51 And gstrDataSkillMagic(skill) = "Mute" Then gintStatus(5) = Int(gintDataSkillMagicNum(skill) + (gintDataSkillMagicNumLvl(skill) * gintMonsterSkillLvl(mon)))
                                    If target = 51 And gstrDataSkillMagic(skill) = "Charm" Then gintStatus(7) = Int(gintDataSkillMagicNum(skill) + (gintDataSkillMagicNumLvl(skill) * gintMonsterSkillLvl(mon)))
                                    If target = 51 And gstrDataSkillMagic(skill) = "Web" Then gintStatus(2) = Int(gintDataSkillMagicNum(skill) + (gintDataSkillMagicNumLvl(skill) * gintMonsterSkillLvl(mon)))
                                Else
                                    ' The cloak duration is the caster's own status 3. This
                                    ' handler sets it and counts it down, while the target search
                                    ' reads only the player's status 3.
                                    gintMonsterStatus(mon, 3) = Int(gintDataSkillMagicNum(skill) + (gintDataSkillMagicNumLvl(skill) * gintMonsterSkillLvl(mon)))
                                End If
                                ' The strength of these statuses is zeroed because they act by
                                ' duration alone.
                                If target < 51 And gstrDataSkillMagic(skill) = "Stun" Then gintMonsterStatusNum(target, 1) = 0
                                If target < 51 And gstrDataSkillMagic(skill) = "Mute" Then gintMonsterStatusNum(target, 5) = 0
                                If target < 51 And gstrDataSkillMagic(skill) = "Charm" Then gintMonsterStatusNum(target, 7) = 0
                                If target < 51 And gstrDataSkillMagic(skill) = "Web" Then gintMonsterStatusNum(target, 2) = 0
                                If target < 51 And gstrDataSkillMagic(skill) = "Cloak" Then gintMonsterStatusNum(mon, 3) = 0
                                If target = 51 And gstrDataSkillMagic(skill) = "Stun" Then gintStatusNum(1) = 0
                                If target = 51 And gstrDataSkillMagic(skill) = "Mute" Then gintStatusNum(5) = 0
                                If target = 51 And gstrDataSkillMagic(skill) = "Charm" Then gintStatusNum(7) = 0
                                If target = 51 And gstrDataSkillMagic(skill) = "Web" Then gintStatusNum(2) = 0
                                If target = 51 And gstrDataSkillMagic(skill) = "Cloak" Then gintMonsterStatusNum(mon, 3) = 0
                                Messages()
                                lblM1.BackColor = Color.PaleGoldenrod
                                If target < 51 Then
                                    If gstrDataSkillMagic(skill) = "Stun" Then lblM1.Text = gstrMonsterName(target) & " has been stunned."
                                    If gstrDataSkillMagic(skill) = "Mute" Then lblM1.Text = gstrMonsterName(target) & " has become mute."
                                    If gstrDataSkillMagic(skill) = "Charm" Then lblM1.Text = gstrMonsterName(target) & " has been charmed."
                                    If gstrDataSkillMagic(skill) = "Web" Then lblM1.Text = gstrMonsterName(target) & " has been caught in a web."
                                    If gstrDataSkillMagic(skill) = "Cloak" Then lblM1.Text = gstrMonsterName(mon) & " has cloaked."
                                End If
                                If target = 51 Then
                                    If gstrDataSkillMagic(skill) = "Stun" Then lblM1.Text = "You have been stunned."
                                    If gstrDataSkillMagic(skill) = "Mute" Then lblM1.Text = "You have become mute."
                                    If gstrDataSkillMagic(skill) = "Charm" Then lblM1.Text = "You have been charmed."
                                    If gstrDataSkillMagic(skill) = "Web" Then lblM1.Text = "You have been caught in a web."
                                    If gstrDataSkillMagic(skill) = "Cloak" Then lblM1.Text = gstrMonsterName(mon) & " has cloaked."
                                End If
                            End If
                            ' Slow and Haste share this block. Haste ignores the target and lands
                            ' on the caster.
                            If gstrDataSkillMagic(skill) = "Slow" Or gstrDataSkillMagic(skill) = "Haste" Then
                                If target < 51 Then
                                    If gstrDataSkillMagic(skill) = "Slow" Then gintMonsterStatus(target, 4) = Int(gintDataSkillMagicNum(skill) + (gintDataSkillMagicNumLvl(skill) * gintMonsterSkillLvl(mon)))
                                    ' Slow's strength is set to 1. The move penalty is a flat one
                                    ' whatever this value is.
                                    If gstrDataSkillMagic(skill) = "Slow" Then gintMonsterStatusNum(target, 4) = 1
                                End If
                                If target = 51 Then
                                    If gstrDataSkillMagic(skill) = "Slow" Then gintStatus(4) = Int(gintDataSkillMagicNum(skill) + (gintDataSkillMagicNumLvl(skill) * gintMonsterSkillLvl(mon)))
                                    If gstrDataSkillMagic(skill) = "Slow" Then gintStatusNum(4) = 1
                                End If
                                ' Haste always lands on the caster, whatever the chosen target.
                                If gstrDataSkillMagic(skill) = "Haste" Then gintMonsterStatus(mon, 8) = Int(gintDataSkillMagicNum(skill) + (gintDataSkillMagicNumLvl(skill) * gintMonsterSkillLvl(mon)))
                                If gstrDataSkillMagic(skill) = "Haste" Then gintMonsterStatusNum(mon, 8) = 1
                                Messages()
                                lblM1.BackColor = Color.PaleGoldenrod
                                If target < 51 Then
                                    If gstrDataSkillMagic(skill) = "Slow" Then lblM1.Text = gstrMonsterName(target) & " has been slowed."
                                    If gstrDataSkillMagic(skill) = "Haste" Then lblM1.Text = gstrMonsterName(mon) & " has become hastened."
                                End If
                                If target = 51 Then
                                    If gstrDataSkillMagic(skill) = "Slow" Then lblM1.Text = "You have been slowed."
                                    If gstrDataSkillMagic(skill) = "Haste" Then lblM1.Text = gstrMonsterName(mon) & " has become hastened."
                                End If
                            End If
                            If gstrDataSkillMagic(skill) = "Cripple" Then
                                If target < 51 Then
                                    ' Cripple always lasts 3 turns; the skill level scales only
                                    ' its strength. For monsters, that strength is the percent cut
                                    ' from melee damage in this handler.
                                    gintMonsterStatus(target, 6) = 3
                                    ' The strength is the percent cut from melee damage. Base 10
                                    ' with 5 per level at level 2 gives 20, so a 15-point hit
                                    ' becomes 12.
                                    gintMonsterStatusNum(target, 6) = Int(gintDataSkillMagicNum(skill) + (gintDataSkillMagicNumLvl(skill) * gintMonsterSkillLvl(mon)))
                                End If
                                If target = 51 Then
                                    gintStatus(6) = 3
                                    ' For the player, only the duration affects this handler,
                                    ' where an active cripple takes one move at the end of the
                                    ' turn.
                                    gintStatusNum(6) = Int(gintDataSkillMagicNum(skill) + (gintDataSkillMagicNumLvl(skill) * gintMonsterSkillLvl(mon)))
                                End If
                                Messages()
                                lblM1.BackColor = Color.PaleGoldenrod
                                If target < 51 Then lblM1.Text = gstrMonsterName(target) & " has been crippled."
                                If target = 51 Then lblM1.Text = "You have been crippled."
                            End If
                            If gstrDataSkillMagic(skill) = "Drain" Then
                                If target < 51 Then
                                    ' Drain removes mana from the target but adds none to the
                                    ' caster in this handler.
                                    gintMonsterMana(target) = gintMonsterMana(target) - (gintDataSkillMagicNum(skill) + (gintDataSkillMagicNumLvl(skill) * gintMonsterSkillLvl(mon)))
                                    ' Mana cannot drop below 0, but the message reports the full
                                    ' drain amount.
                                    If gintMonsterMana(target) < 0 Then gintMonsterMana(target) = 0
                                End If
                                If target = 51 Then
                                    ' The player's mana drops by the same amount and stops at 0.
                                    gintMana = gintMana - (gintDataSkillMagicNum(skill) + (gintDataSkillMagicNumLvl(skill) * gintMonsterSkillLvl(mon)))
                                    If gintMana < 0 Then gintMana = 0
                                End If
                                Messages()
                                lblM1.BackColor = Color.PaleGoldenrod
                                If target < 51 Then lblM1.Text = gstrMonsterName(mon) & " has drained " & gintDataSkillMagicNum(skill) + (gintDataSkillMagicNumLvl(skill) * gintMonsterSkillLvl(mon)) & " mana from " & gstrMonsterName(target) & "."
                                If target = 51 Then lblM1.Text = gstrMonsterName(mon) & " has drained " & gintDataSkillMagicNum(skill) + (gintDataSkillMagicNumLvl(skill) * gintMonsterSkillLvl(mon)) & " mana from you."
                            End If
                            ' Heal only lands on the healer's own side.
                            If gstrDataSkillMagic(skill) = "Heal" And target < 51 AndAlso gintMonsterHostile(target) = gintMonsterHostile(mon) Then
                                'HEAL CALC
                                gintMonsterLife(target) = gintMonsterLife(target) + (gintDataSkillMagicNum(skill) + (gintDataSkillMagicNumLvl(skill) * gintMonsterSkillLvl(mon)))
                                ' i ends on the last table entry that matches the target's name. A
                                ' converted monster is therefore capped by its new type's table
                                ' life, not by its old one.
                                For cnt = 1 To 69
                                    If gstrMonsterName(target) = gstrDataMonsterName(cnt) Then i = cnt
                                Next cnt
                                ' The heal cap is the table life times gintDifficulty. This equals
                                ' the life a fresh spawn gets at every difficulty (×1 on 1, ×2,
                                ' ×3, ×4), so healing never raises a monster above its starting
                                ' life. Keep it in step with the spawn scaling.
                                If gintMonsterLife(target) > gintDataMonsterLife(i) * gintDifficulty Then gintMonsterLife(target) = gintDataMonsterLife(i) * gintDifficulty
                                Messages()
                                lblM1.BackColor = Color.LightGreen
                                ' The message reports the full heal amount even when the cap cut
                                ' it.
                                lblM1.Text = gstrMonsterName(mon) & " has restored " & gintDataSkillMagicNum(skill) + (gintDataSkillMagicNumLvl(skill) * gintMonsterSkillLvl(mon)) & " life to " & gstrMonsterName(target) & "."
                            End If
                            ' Possession is tried only against the player. Cast on a monster, this
                            ' skill has no effect of its own.
                            If gstrDataSkillMagic(skill) = "Possess" And target = 51 Then
                                ' Possession needs a 0–24 roll that beats current life, so it can
                                ' only succeed at 23 life or less. At 10 life, rolls 11–24
                                ' succeed, which is 14 in 25.
                                chance = Int(Rnd() * 25)
                                If chance > gintLife Then
                                    ' Possession restarts through StartGame directly, without
                                    ' frmGameOver, and Exit Sub ends the turn.
                                    MessageBox.Show(gstrMonsterName(mon) & " has possessed your body. You lose all control over your self as evil thoughts corrupt your mind.", "You have been possessed!")
                                    StartGame()
                                    Exit Sub
                                Else
                                    Messages()
                                    lblM1.BackColor = Color.PaleGoldenrod
                                    lblM1.Text = gstrMonsterName(mon) & " is attempting to possess you."
                                End If
                            End If
                            'PLAYER FALLS WHEN KILLED BY A SKILL-----EITHER PLAYER CHANGES TO WHAT MONSTER IS OR PLAYER GAME OVER---------
                            If gintLife < 1 Then
                                'PLAYER KILLED BY SKILL
                                If gstrRace = "Human" Then
                                    ' A Human killed by a skill transforms only for Doom,
                                    ' DeathCapture and DemonicCharge. Each flips monster states
                                    ' the same way, so the killer's side becomes the player's
                                    ' allies.
                                    If gstrMonsterSkill(mon) = "Doom" Then
                                        For j = 1 To 50
                                            ' This is the same two-step flip as the werewolf
                                            ' death. Keep the 1 → 2 test before the 3 → 1 test, or
                                            ' every former enemy also ends at 2.
                                            If Not gstrMonsterName(j) = "" And gintMonsterHostile(j) = 1 Then gintMonsterHostile(j) = 2
                                            ' = binds tighter than Not, so Not applies to the
                                            ' whole comparison and the test reads name <> "".
                                            If Not gstrMonsterName(j) = "" And gintMonsterHostile(j) = 3 Then gintMonsterHostile(j) = 1
                                        Next j
                                        ' The killer is set to state 1 after the flip, so it ends
                                        ' on the player's side even if it started in state 2.
                                        gintMonsterHostile(mon) = 1
                                        gstrRace = "Bone Warrior"
                                        gintLife = gintMaxLife
                                        gstrWeapon = "Bone Club"
                                        gstrArmor = "Bone Armor"
                                        gstrHelmet = ""
                                        gstrShield = ""
                                        MessageBox.Show(gstrMonsterName(mon) & " has killed you. Your body falls onto the cold floor below." & vbCrLf & "Your flesh quickly melts away as dark energies twist you into a mindless skeletal warrior." & vbCrLf & "You stand and await something to attack." & vbCrLf & vbCrLf & gstrMonsterName(mon) & ": Another fool for our demonic army...", "You have been slain!")
                                        mnuGameFloor.Enabled = True
                                    ElseIf gstrMonsterSkill(mon) = "DeathCapture" Then
                                        For j = 1 To 50
                                            If Not gstrMonsterName(j) = "" And gintMonsterHostile(j) = 1 Then gintMonsterHostile(j) = 2
                                            If Not gstrMonsterName(j) = "" And gintMonsterHostile(j) = 3 Then gintMonsterHostile(j) = 1
                                        Next j
                                        gintMonsterHostile(mon) = 1
                                        ' DeathCapture picks one of two races at even odds. Mutant
                                        ' Corpse also adds one level to gintSkill(3).
                                        chance = Int(Rnd() * 2)
                                        If chance = 0 Then gstrRace = "Tormented Soul"
                                        If chance = 1 Then gstrRace = "Mutant Corpse"
                                        ' gintSkill(3) gains a level only on the Mutant Corpse
                                        ' outcome, because this line tests the same roll as the
                                        ' race line above it.
                                        If chance = 1 Then gintSkill(3) = gintSkill(3) + 1
                                        gintLife = gintMaxLife
                                        gstrWeapon = "Zombie Claw"
                                        gstrArmor = "Rotten Flesh"
                                        gstrHelmet = ""
                                        gstrShield = ""
                                        MessageBox.Show(gstrMonsterName(mon) & " has killed you. Your body falls onto the cold floor below." & vbCrLf & "Your fallen body quickly mutates into a hideous oozing zombie." & vbCrLf & "You stand and await something to attack." & vbCrLf & vbCrLf & gstrMonsterName(mon) & ": Another fool for our demonic army...", "You have been slain!")
                                        mnuGameFloor.Enabled = True
                                    ElseIf gstrMonsterSkill(mon) = "DemonicCharge" Then
                                        For j = 1 To 50
                                            If Not gstrMonsterName(j) = "" And gintMonsterHostile(j) = 1 Then gintMonsterHostile(j) = 2
                                            If Not gstrMonsterName(j) = "" And gintMonsterHostile(j) = 3 Then gintMonsterHostile(j) = 1
                                        Next j
                                        gintMonsterHostile(mon) = 1
                                        ' The DemonicCharge result depends on gstrSex. M gives
                                        ' Tormenter; F gives Succubus plus one level in
                                        ' gintSkill(22).
                                        If gstrSex = "M" Then
                                            gstrRace = "Tormenter"
                                            gstrWeapon = "Doom Scythe"
                                            gstrArmor = "Demon Suit"
                                            gstrHelmet = "Dread Helm"
                                            gstrShield = ""
                                        End If
                                        If gstrSex = "F" Then
                                            gstrRace = "Succubus"
                                            gstrWeapon = "Succubus Claw"
                                            gstrArmor = "Succubus Hide"
                                            gstrHelmet = ""
                                            gstrShield = ""
                                            gintSkill(22) = gintSkill(22) + 1
                                        End If
                                        ' Life refills to gintMaxLife for both DemonicCharge
                                        ' outcomes.
                                        gintLife = gintMaxLife
                                        If gstrSex = "M" Then MessageBox.Show(gstrMonsterName(mon) & " has killed you." & vbCrLf & "Powerful demonic energies twist your body into that of a Tormenter." & vbCrLf & "Your eyes glow red and your mind fills with thoughts of slaughtering all who would oppose the demonic hordes." & vbCrLf & vbCrLf & gstrMonsterName(mon) & ": You shall now serve me. Go and spread torment to all foolish enough to stand against us.", "You have been slain!")
                                        If gstrSex = "F" Then MessageBox.Show(gstrMonsterName(mon) & " has killed you." & vbCrLf & "Powerful demonic energies twist your body into that of a Succubus." & vbCrLf & "Your wings hover you off the floor as you glance around the chamber looking for foolish men to seduce and murder." & vbCrLf & vbCrLf & gstrMonsterName(mon) & ": You shall now serve me. Go and spread your manipulation amongst all those feebleminded.", "You have been slain!")
                                        mnuGameFloor.Enabled = True
                                    Else
                                        ' A Human killed by any other skill restarts through
                                        ' frmGameOver and StartGame.
                                        frmGameOver.ShowDialog()
                                        StartGame()
                                        Exit Sub
                                    End If
                                Else
                                    'OTHER GAME OVER MESSAGES
                                    frmGameOver.ShowDialog()
                                    StartGame()
                                    Exit Sub
                                End If
                            End If
                            If target > 0 And target < 51 Then
                                'LEVELUP CHECK
                                If gintMonsterLife(target) < 1 Then
                                    ' The same win rule applies to a skill kill: a slain Dread
                                    ' Lord shows frmWin and ends the program.
                                    If gstrMonsterName(target) = "Dread Lord" Then
                                        frmWin.ShowDialog()
                                        End
                                    End If
                                    ' Skill kills share experience by the same rule: half the
                                    ' victim's experience, floored, and only when the caster is in
                                    ' state 1.
                                    If gintMonsterHostile(mon) = 1 Then gintExp = gintExp + Int(gintMonsterExp(target) / 2)
                                    Messages()
                                    lblM1.BackColor = Color.LightPink
                                    lblM1.Text = gstrMonsterName(target) & " has been slain."
                                    chance = Int(Rnd() * 100)
                                    If chance < 10 Then
                                        ' As in the melee sections, the tile code is written while
                                        ' the victim still holds its position, before the slot may
                                        ' be cleared below.
                                        If gintFloor < 6 Then gintLevel(gintMonsterX(target), gintMonsterY(target)) = 2
                                        If gintFloor > 5 And gintFloor < 11 Then gintLevel(gintMonsterX(target), gintMonsterY(target)) = 6
                                        If gintFloor > 10 And gintFloor < 16 Then gintLevel(gintMonsterX(target), gintMonsterY(target)) = 10
                                        If gintFloor > 15 Then gintLevel(gintMonsterX(target), gintMonsterY(target)) = 14
                                    End If
                                    ' Skill kills convert a wider list than vampire kills,
                                    ' including Sorceress and Rogue. They set fixed life values
                                    ' instead of copying the killer's life.
                                    If gstrMonsterName(target) = "Jailer" Or gstrMonsterName(target) = "Magician" Or gstrMonsterName(target) = "Dark Cleric" Or gstrMonsterName(target) = "Death Mage" Or gstrMonsterName(target) = "Black Mage" Or gstrMonsterName(target) = "Red Mage" Or gstrMonsterName(target) = "Corrupt Cleric" Or gstrMonsterName(target) = "Black Wizard" Or gstrMonsterName(target) = "Thief" Or gstrMonsterName(target) = "Thug" Or gstrMonsterName(target) = "Hermit" Or gstrMonsterName(target) = "Assassin" Or gstrMonsterName(target) = "Corrupted One" Or gstrMonsterName(target) = "Cloaked Figure" Or gstrMonsterName(target) = "Adventurer" Or gstrMonsterName(target) = "Knight" Or gstrMonsterName(target) = "Lost Adventurer" Or gstrMonsterName(target) = "Sorceress" Or gstrMonsterName(target) = "Rogue" Then
                                        ' Converted victims keep their position and every stat not
                                        ' set here: dex, defense, block, resistances, experience
                                        ' and moves.
                                        If gstrMonsterSkill(mon) = "Doom" Then
                                            ' Doom raises a Bone Warrior with fixed life 40 and
                                            ' 4–12 damage, which is 4–11 per hit, on the caster's
                                            ' side.
                                            gstrMonsterName(target) = "Bone Warrior"
                                            gintMonsterLife(target) = 40
                                            gintMonsterHostile(target) = gintMonsterHostile(mon)
                                            gintMonsterMinDmg(target) = 4
                                            gintMonsterMaxDmg(target) = 12
                                            gstrMonsterSkill(target) = "-"
                                            gstrMonsterWant(target) = ""
                                            gintMonsterMeet(target) = 1
                                            gintMonsterRange(target) = 1
                                        ElseIf gstrMonsterSkill(mon) = "DeathCapture" Then
                                            ' The convert's form comes from a fresh coin roll,
                                            ' separate from the one that picks the player's race
                                            ' on a DeathCapture death.
                                            chance = Int(Rnd() * 2)
                                            If chance = 0 Then gstrMonsterName(target) = "Tormented Soul"
                                            If chance = 1 Then gstrMonsterName(target) = "Mutant Corpse"
                                            gintMonsterLife(target) = 120
                                            gintMonsterHostile(target) = gintMonsterHostile(mon)
                                            gintMonsterMinDmg(target) = 10
                                            gintMonsterMaxDmg(target) = 25
                                            gstrMonsterSkill(target) = "-"
                                            gstrMonsterWant(target) = ""
                                            gintMonsterMeet(target) = 1
                                            gintMonsterRange(target) = 1
                                        ElseIf gstrMonsterSkill(mon) = "DemonicCharge" Then
                                            ' DemonicCharge splits by the victim's name. Sorceress
                                            ' and Rogue become a Succubus with the Charm skill,
                                            ' 100 mana and 5 moves, and every other listed type
                                            ' becomes a Tormenter.
                                            If gstrMonsterName(target) = "Sorceress" Or gstrMonsterName(target) = "Rogue" Then
                                                gstrMonsterName(target) = "Succubus"
                                                gstrMonsterSkill(target) = "Charm"
                                                gintMonsterHostile(target) = gintMonsterHostile(mon)
                                                gintMonsterMana(target) = 100
                                                gintMonsterMoves(target) = 5
                                                gintMonsterMinDmg(target) = 10
                                                gintMonsterMaxDmg(target) = 25
                                                gintMonsterLife(target) = 165
                                                gstrMonsterWant(target) = ""
                                                gintMonsterMeet(target) = 1
                                                gintMonsterRange(target) = 1
                                            Else
                                                ' The Tormenter convert keeps its old mana and
                                                ' moves. Only the fields set here change.
                                                gstrMonsterName(target) = "Tormenter"
                                                gstrMonsterSkill(target) = "-"
                                                gintMonsterHostile(target) = gintMonsterHostile(mon)
                                                gintMonsterMinDmg(target) = 12
                                                gintMonsterMaxDmg(target) = 28
                                                gintMonsterLife(target) = 180
                                                gstrMonsterWant(target) = ""
                                                gintMonsterMeet(target) = 1
                                                gintMonsterRange(target) = 1
                                            End If
                                        Else
                                            ' A listed victim killed by any other skill is cleared
                                            ' like an unlisted one.
                                            gstrMonsterName(target) = ""
                                            gintMonsterX(target) = 0
                                            gintMonsterY(target) = 0
                                        End If
                                    Else
                                        gstrMonsterName(target) = ""
                                        gintMonsterX(target) = 0
                                        gintMonsterY(target) = 0
                                    End If
                                    If gintExp > gintNextLevel And gstrRace = "Human" Or gintExp > gintNextLevel And gstrRace = "Vampire" Then GainLevel()
                                    ' The same four refresh calls follow a skill kill as follow a
                                    ' melee kill.
                                    UpdateStats()
                                    LoadMap()
                                    UpdateUnitsMap()
                                    LoadUnitsOnMap()
                                End If
                            End If
                        End If
                    End If
                Loop Until moves < 1
            End If
        Next mon
        'END MONSTER SECTION

        'PLAYER SECTION
        If gstrRace = "Vampire" Then
            ' Vampires lose 1 life every turn. At 0 or below the run restarts through StartGame.
            gintLife = gintLife - 1
            ' The Vampire drain runs after every monster has acted, so a hit this turn and the
            ' drain can together end the run.
            If gintLife < 1 Then
                MessageBox.Show("Your body slumps over onto the cold floor below due to lack of nurishment.", "Game Over...")
                ' No Exit Sub follows this StartGame. Regeneration, the move reset, the refresh
                ' calls and the floor-20 event still run afterwards.
                StartGame()
            End If
        End If

        'Regeneration
        If gstrRace <> "Human" And gstrRace <> "Vampire" And gstrRace <> "Succubus" Then gintLife = gintLife + 2
        ' Regeneration: races other than Human, Vampire and Succubus gain 2 life a turn (line
        ' above). Humans with skill 27 gain base plus per-level value times level, and skill 28
        ' restores mana for any race. No upper bound is applied in this handler.
        If gintSkill(27) > 0 And gstrRace = "Human" Then gintLife = gintLife + Int(gintDataSkillMagicNum(27) + (gintDataSkillMagicNumLvl(27) * gintSkill(27)))
        ' Int drops any fraction of the per-level product before the mana is added. For example,
        ' base 2 with 1 per level at level 3 restores 5.
        If gintSkill(28) > 0 Then gintMana = gintMana + Int(gintDataSkillMagicNum(28) + (gintDataSkillMagicNumLvl(28) * gintSkill(28)))
        ' The player's moves are rebuilt each turn from 4 plus gintMovesMagic, and statuses adjust
        ' them next.
        gintMoves = 4 + gintMovesMagic
        'Status effects
        If gintStatus(1) > 0 Then
            gintMoves = 0
            MessageBox.Show("You are stunned and unable to move.", "Uh oh...")
        End If
        ' Charm moves the player up to four random steps. Each step allows ten draws and needs a
        ' passable tile with gintMapUsed 0.
        If gintStatus(7) > 0 Then
            ' Charm sets moves to 0 before the walk, and the four random steps below do not draw
            ' on the move count.
            gintMoves = 0
            MessageBox.Show("You are charmed and unable to control yourself.", "Uh oh...")
            For i = 1 To 4
                cnt = 10
                Do
                    cnt = cnt - 1
                    x = gintX
                    y = gintY
                    chance = Int(Rnd() * 4)
                    If chance = 0 Then x = gintX - 1
                    If chance = 1 Then x = gintX + 1
                    If chance = 2 Then y = gintY - 1
                    If chance = 3 Then y = gintY + 1
                Loop Until cnt = 0 Or (gintLevel(x, y) <> 0 And gintLevel(x, y) <> 4 And gintLevel(x, y) <> 8 And gintLevel(x, y) <> 11 And gintLevel(x, y) <> 12 And gintLevel(x, y) <> 15 And gintMapUsed(x, y) = 0)
                ' Here the loop ends on cnt = 0 instead of cnt < 1. The two agree, because cnt
                ' falls by one from 10. A tile found when cnt has just reached 0 is not used, as
                ' in the monster moves.
                If cnt > 0 Then
                    gintX = x
                    gintY = y
                End If
            Next i
        End If
        If gintStatus(4) > 0 Then gintMoves = gintMoves - 1
        If gintStatus(8) > 0 Then gintMoves = gintMoves + 1
        ' For example, with gintMovesMagic 1 the base is 5, and being slowed and crippled leaves
        ' 3. Stun and charm zero the count before these adjustments, so a stunned but hasted
        ' player ends with 1.
        If gintStatus(6) > 0 Then gintMoves = gintMoves - 1
        ' The moves label goes back to black only when the player has moves left.
        If gintMoves > 0 Then lblMoves.ForeColor = Color.Black
        ' Equipment stats are refreshed first because a transformation this turn may have replaced
        ' gstrWeapon, gstrArmor, gstrHelmet or gstrShield.
        UpdateEquipStats()
        UpdateStats()
        LoadMap()
        UpdateUnitsMap()
        LoadUnitsOnMap()
        'END OF TURN THEME MONSTERS AND EVENTS
        chance = Int(Rnd() * 100)
        ' This summon can fire on floor 20 with a 5% chance each turn (rolls 95–99). It does not
        ' fire while slot 50 already holds entry 64's name, and Werewolf, undead and demon races
        ' never trigger it. Whatever was in slots 48–50 is overwritten.
        If chance > 94 And gintFloor = 20 And gstrMonsterName(50) <> gstrDataMonsterName(64) And gstrRace <> "Werewolf" And gstrRace <> "Bone Warrior" And gstrRace <> "Tormented Soul" And gstrRace <> "Mutant Corpse" And gstrRace <> "Tormenter" And gstrRace <> "Succubus" Then
            ' Entry 64 goes to slot 50, 63 to slot 49 and 62 to slot 48. The guard on slot 50's
            ' name uses the same pairing.
            gstrMonsterName(50) = gstrDataMonsterName(64)
            gstrMonsterName(49) = gstrDataMonsterName(63)
            gstrMonsterName(48) = gstrDataMonsterName(62)
            gintMonsterLife(50) = gintDataMonsterLife(64)
            gintMonsterLife(49) = gintDataMonsterLife(63)
            gintMonsterLife(48) = gintDataMonsterLife(62)
            gintMonsterMana(50) = gintDataMonsterMana(64)
            gintMonsterMana(49) = gintDataMonsterMana(63)
            gintMonsterMana(48) = gintDataMonsterMana(62)
            gintMonsterExp(50) = gintDataMonsterExp(64)
            gintMonsterExp(49) = gintDataMonsterExp(63)
            gintMonsterExp(48) = gintDataMonsterExp(62)
            gintMonsterDex(50) = gintDataMonsterDex(64)
            gintMonsterDex(49) = gintDataMonsterDex(63)
            gintMonsterDex(48) = gintDataMonsterDex(62)
            gintMonsterMinDmg(50) = gintDataMonsterMinDmg(64)
            gintMonsterMaxDmg(50) = gintDataMonsterMaxDmg(64)
            gintMonsterMinDmg(49) = gintDataMonsterMinDmg(63)
            gintMonsterMaxDmg(49) = gintDataMonsterMaxDmg(63)
            gintMonsterMinDmg(48) = gintDataMonsterMinDmg(62)
            gintMonsterMaxDmg(48) = gintDataMonsterMaxDmg(62)
            gintMonsterDef(50) = gintDataMonsterDef(64)
            gintMonsterDef(49) = gintDataMonsterDef(63)
            gintMonsterDef(48) = gintDataMonsterDef(62)
            gintMonsterBlock(50) = gintDataMonsterBlock(64)
            gintMonsterBlock(49) = gintDataMonsterBlock(63)
            gintMonsterBlock(48) = gintDataMonsterBlock(62)
            gintMonsterRange(50) = gintDataMonsterRange(64)
            gintMonsterRange(49) = gintDataMonsterRange(63)
            gintMonsterRange(48) = gintDataMonsterRange(62)
            gintMonsterAbs(50) = gintDataMonsterAbs(64)
            gintMonsterFire(50) = gintDataMonsterFire(64)
            gintMonsterIce(50) = gintDataMonsterIce(64)
            gintMonsterLit(50) = gintDataMonsterLit(64)
            gintMonsterPois(50) = gintDataMonsterPois(64)
            gintMonsterAbs(49) = gintDataMonsterAbs(63)
            gintMonsterFire(49) = gintDataMonsterFire(63)
            gintMonsterIce(49) = gintDataMonsterIce(63)
            gintMonsterLit(49) = gintDataMonsterLit(63)
            gintMonsterPois(49) = gintDataMonsterPois(63)
            gintMonsterAbs(48) = gintDataMonsterAbs(62)
            gintMonsterFire(48) = gintDataMonsterFire(62)
            gintMonsterIce(48) = gintDataMonsterIce(62)
            gintMonsterLit(48) = gintDataMonsterLit(62)
            gintMonsterPois(48) = gintDataMonsterPois(62)
            gintMonsterMoves(50) = gintDataMonsterMoves(64)
            gintMonsterMoves(49) = gintDataMonsterMoves(63)
            gintMonsterMoves(48) = gintDataMonsterMoves(62)
            gstrMonsterSkill(50) = gstrDataMonsterSkill(64)
            gintMonsterSkillLvl(50) = gintDataMonsterSkillLvl(64)
            gstrMonsterSkill(49) = gstrDataMonsterSkill(63)
            gintMonsterSkillLvl(49) = gintDataMonsterSkillLvl(63)
            gstrMonsterSkill(48) = gstrDataMonsterSkill(62)
            gintMonsterSkillLvl(48) = gintDataMonsterSkillLvl(62)
            gintMonsterDropPercent(50) = gintDataMonsterDropPercent(64)
            gstrMonsterDrop(50) = gstrDataMonsterDrop(64)
            gintMonsterDropPercent(49) = gintDataMonsterDropPercent(63)
            gstrMonsterDrop(49) = gstrDataMonsterDrop(63)
            gintMonsterDropPercent(48) = gintDataMonsterDropPercent(62)
            gstrMonsterDrop(48) = gstrDataMonsterDrop(62)
            ' The table states are copied unchanged, and no race mapping follows.
            gintMonsterHostile(50) = gintDataMonsterHostile(64)
            gintMonsterHostile(49) = gintDataMonsterHostile(63)
            gintMonsterHostile(48) = gintDataMonsterHostile(62)
            ' The trio is placed at fixed offsets from the player: slot 50 at y − 2, 49 at x − 2
            ' and 48 at x + 2.
            gintMonsterX(50) = gintX
            ' Unlike ordinary spawns, these positions are not tested against tile codes or clamped
            ' to 1–99.
            gintMonsterY(50) = gintY - 2
            gintMonsterX(49) = gintX - 2
            gintMonsterY(49) = gintY
            gintMonsterX(48) = gintX + 2
            gintMonsterY(48) = gintY
            ' Durations are cleared because the three slots may still hold values from earlier
            ' occupants.
            For i = 1 To 10
                gintMonsterStatus(50, i) = 0
                gintMonsterStatus(49, i) = 0
                gintMonsterStatus(48, i) = 0
            Next i
            ' The trio is marked as met with no wanted item, so its members skip the greeting and
            ' never trade.
            gintMonsterMeet(50) = 1
            ' With meet set and no want, the trio passes the meeting check without a greeting and
            ' never reaches the trade.
            gstrMonsterWant(50) = ""
            gintMonsterMeet(49) = 1
            gstrMonsterWant(49) = ""
            gintMonsterMeet(48) = 1
            gstrMonsterWant(48) = ""
            ' This is the same difficulty scaling as for ordinary spawns. No race mapping is
            ' applied, so the table states stand, or 3 at difficulty 4.
            For i = 48 To 50
                ' The loop covers slots 48–50 only and scales the copies once per summon. The heal
                ' cap's table life times difficulty therefore matches these slots as well.
                If gintDifficulty = 2 Then
                    gintMonsterLife(i) = gintMonsterLife(i) * 2
                    gintMonsterDex(i) = gintMonsterDex(i) + 2
                    gintMonsterMinDmg(i) = Int(gintMonsterMinDmg(i) * 1.5)
                    gintMonsterMaxDmg(i) = Int(gintMonsterMaxDmg(i) * 1.5)
                    gintMonsterDef(i) = Int(gintMonsterDef(i) * 1.5)
                    gintMonsterBlock(i) = gintMonsterBlock(i) + 5
                    gintMonsterAbs(i) = gintMonsterAbs(i) + 1
                    gintMonsterFire(i) = Int(gintMonsterFire(i) * 1.5)
                    gintMonsterIce(i) = Int(gintMonsterIce(i) * 1.5)
                    gintMonsterLit(i) = Int(gintMonsterLit(i) * 1.5)
                    gintMonsterPois(i) = Int(gintMonsterPois(i) * 1.5)
                    If gintMonsterFire(i) > 100 Then gintMonsterFire(i) = 100
                    If gintMonsterIce(i) > 100 Then gintMonsterIce(i) = 100
                    If gintMonsterLit(i) > 100 Then gintMonsterLit(i) = 100
                    If gintMonsterPois(i) > 100 Then gintMonsterPois(i) = 100
                    gintMonsterMoves(i) = gintMonsterMoves(i) + 1
                    gintMonsterSkillLvl(i) = gintMonsterSkillLvl(i) + 1
                ElseIf gintDifficulty = 3 Then
                    gintMonsterLife(i) = gintMonsterLife(i) * 3
                    gintMonsterDex(i) = gintMonsterDex(i) + 4
                    gintMonsterMinDmg(i) = Int(gintMonsterMinDmg(i) * 2)
                    gintMonsterMaxDmg(i) = Int(gintMonsterMaxDmg(i) * 2)
                    gintMonsterDef(i) = Int(gintMonsterDef(i) * 2)
                    gintMonsterBlock(i) = gintMonsterBlock(i) + 10
                    gintMonsterAbs(i) = gintMonsterAbs(i) + 2
                    gintMonsterFire(i) = Int(gintMonsterFire(i) * 2)
                    gintMonsterIce(i) = Int(gintMonsterIce(i) * 2)
                    gintMonsterLit(i) = Int(gintMonsterLit(i) * 2)
                    gintMonsterPois(i) = Int(gintMonsterPois(i) * 2)
                    If gintMonsterFire(i) > 100 Then gintMonsterFire(i) = 100
                    If gintMonsterIce(i) > 100 Then gintMonsterIce(i) = 100
                    If gintMonsterLit(i) > 100 Then gintMonsterLit(i) = 100
                    If gintMonsterPois(i) > 100 Then gintMonsterPois(i) = 100
                    gintMonsterMoves(i) = gintMonsterMoves(i) + 2
                    gintMonsterSkillLvl(i) = gintMonsterSkillLvl(i) + 2
                ElseIf gintDifficulty = 4 Then
                    gintMonsterLife(i) = gintMonsterLife(i) * 4
                    gintMonsterDex(i) = gintMonsterDex(i) + 6
                    gintMonsterMinDmg(i) = Int(gintMonsterMinDmg(i) * 3)
                    gintMonsterMaxDmg(i) = Int(gintMonsterMaxDmg(i) * 3)
                    gintMonsterDef(i) = Int(gintMonsterDef(i) * 3)
                    gintMonsterBlock(i) = gintMonsterBlock(i) + 15
                    gintMonsterAbs(i) = gintMonsterAbs(i) + 4
                    gintMonsterFire(i) = Int(gintMonsterFire(i) * 3)
                    gintMonsterIce(i) = Int(gintMonsterIce(i) * 3)
                    gintMonsterLit(i) = Int(gintMonsterLit(i) * 3)
                    gintMonsterPois(i) = Int(gintMonsterPois(i) * 3)
                    If gintMonsterFire(i) > 100 Then gintMonsterFire(i) = 100
                    If gintMonsterIce(i) > 100 Then gintMonsterIce(i) = 100
                    If gintMonsterLit(i) > 100 Then gintMonsterLit(i) = 100
                    If gintMonsterPois(i) > 100 Then gintMonsterPois(i) = 100
                    gintMonsterMoves(i) = gintMonsterMoves(i) + 3
                    gintMonsterSkillLvl(i) = gintMonsterSkillLvl(i) + 3
                    ' At difficulty 4 the trio is forced into state 3, like every other spawn.
                    gintMonsterHostile(i) = 3
                End If
            Next i
            ' The messages always appear in this order: the demonic voice, the whisper chosen by
            ' gstrSex, the scraping and then the Dread Lord's speech.
            MessageBox.Show("Demonic Voice: Such a pitiful fool. Do you really think you can stop me?", "Evil Lurks...")
            If gstrSex = "M" Then MessageBox.Show("Soft Whisper: He is a persistant one. A delicious fool.", "Evil Lurks...")
            If gstrSex = "F" Then MessageBox.Show("Soft Whisper: She is a persistant one. What fate does she deserve?", "Evil Lurks...")
            MessageBox.Show("You hear sounds of metal scraping.", "Evil Lurks...")
            MessageBox.Show("Demonic Voice: I am the Dread Lord. I was the one who summoned all of you pathetic people here." & vbCrLf & "And here you will all feed and fuel my army of darkness.", "Evil Lurks...")
            ' The same refresh sequence as at the end of the player section runs again, so the
            ' trio's slots are included before the turn ends.
            UpdateEquipStats()
            UpdateStats()
            LoadMap()
            UpdateUnitsMap()
            LoadUnitsOnMap()
        End If
    End Sub


End Class
