Partial Public Class frmInfopedia
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows one encyclopedia entry in a message box, picked by the checked category and the number
    ''' in lblNumber. The second MessageBox.Show argument is the window caption, which serves as the
    ''' entry's name.
    ''' </summary>
    Private Sub btnDetails_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDetails.Click
        ' Skill and monster numbers are separate lists, so the same number picks a different entry
        ' in each block. For example, 2 is Stun here and Skeleton below.
        If radSkills.Checked = True Then
            ' CInt converts lblNumber.Text again in every test of both blocks. It throws
            ' InvalidCastException on empty or non-numeric text. It rounds decimal text to the
            ' nearest integer with ties to even, so "2.5" selects entry 2 and "3.5" selects entry
            ' 4.
            If CInt(lblNumber.Text) = 1 Then
                ' Entries with no formula show fixed text only, so they read no skill data array
                ' and cannot fail on an index. The caption strings are typed here and are not
                ' taken from gstrDataSkillName, which Timer_Tick shows in lblName. Renaming a
                ' skill in the data therefore leaves this caption unchanged.
                MessageBox.Show("Fires a projectile tipped with poison.", "Poison Dart")
            End If
            ' Eleven skill entries read the skill arrays. Entries 2, 6, 14, 15, 22, 25, 27 and 28
            ' show a base value plus a per-level value. Entries 21, 31 and 32 show only the
            ' per-level value.
            If CInt(lblNumber.Text) = 2 Then
                ' The formula is shown as text, not computed. Entry 2 reads slot 2 of both skill
                ' arrays. With values 3 and 1 the box shows "Turns Length: 3 + (1 x SkillLevel)",
                ' which means 7 turns at skill level 4. The word SkillLevel stays literal.
                MessageBox.Show("Stun an opponent preventing them from doing anything." & vbNewLine & _
                                "Turns Length: " & gintDataSkillMagicNum(2) & " + (" & gintDataSkillMagicNumLvl(2) & " x SkillLevel)", "Stun")
            End If
            ' MessageBox.Show is modal, so the remaining tests in this handler run only after the
            ' box is closed, and each of them converts lblNumber.Text again.
            If CInt(lblNumber.Text) = 3 Then
                MessageBox.Show("Adds poison damage to a weapon.", "Poison Strike")
            End If
            ' Fireball and entries 7, 9, 13, 19 and 24 describe their attacks in text only. Their
            ' damage figures appear on the main page, where Timer_Tick reads gintDataSkillDmg, not
            ' in this box.
            If CInt(lblNumber.Text) = 4 Then
                MessageBox.Show("Fires a ball of fire.", "Fireball")
            End If
            If CInt(lblNumber.Text) = 5 Then
                MessageBox.Show("Stops a target from moving.", "Web")
            End If
            ' Cloak builds its line the same way as Stun. With gintDataSkillMagicNum(6) at 2 and
            ' gintDataSkillMagicNumLvl(6) at 1, the box reads "Turns Length: 2 + (1 x
            ' SkillLevel)", which means 5 turns at skill level 3.
            If CInt(lblNumber.Text) = 6 Then
                ' Formula entries read both arrays at the index equal to the entry number.
                ' Renumbering a skill means moving its data with it. gintDataSkillMagicNumLvl must
                ' accept index 32 and gintDataSkillMagicNum index 28, or only those entries fail,
                ' and only when opened.
                MessageBox.Show("Become invisible to avoid enemies." & vbNewLine & _
                                "Turns Length: " & gintDataSkillMagicNum(6) & " + (" & gintDataSkillMagicNumLvl(6) & " x SkillLevel)", "Cloak")
            End If
            If CInt(lblNumber.Text) = 7 Then
                MessageBox.Show("Fires a ball of ice.", "Ice Blast")
            End If
            If CInt(lblNumber.Text) = 8 Then
                ' Heal, Drain and Teleport show no numbers in their boxes. Their mana cost, range
                ' and radius appear only on the main page, through the skill arrays read in
                ' Timer_Tick.
                MessageBox.Show("Restores life to a target or self.", "Heal")
            End If
            If CInt(lblNumber.Text) = 9 Then
                MessageBox.Show("Fires a ball of lightning.", "Lightning Ball")
            End If
            If CInt(lblNumber.Text) = 10 Then
                ' The breath attacks are entries 10, 12 and 20. Each one shows only its fixed
                ' text, with no data lookup.
                MessageBox.Show("A poisonous breath attack.", "Poison Breath")
            End If
            If CInt(lblNumber.Text) = 11 Then
                ' Possess, entry 11, and Charm, entry 22, both take over a target. Only Charm adds
                ' a duration line.
                MessageBox.Show("Take control of a living being.", "Possess")
            End If
            If CInt(lblNumber.Text) = 12 Then
                MessageBox.Show("A hot steamy breath attack.", "Steam Breath")
            End If
            If CInt(lblNumber.Text) = 13 Then
                MessageBox.Show("Fires a ball of fire that explodes on contact.", "Firebomb")
            End If
            If CInt(lblNumber.Text) = 14 Then
                ' In a duration line both values are joined as plain integers. For example, a base
                ' of 0 with 2 per level reads "Turns Length: 0 + (2 x SkillLevel)", which means 6
                ' turns at level 3.
                MessageBox.Show("Slows target down." & vbNewLine & _
                                "Turns Length: " & gintDataSkillMagicNum(14) & " + (" & gintDataSkillMagicNumLvl(14) & " x SkillLevel)", "Slow")
            End If
            If CInt(lblNumber.Text) = 15 Then
                MessageBox.Show("Prevents target from using skills." & vbNewLine & _
                                "Turns Length: " & gintDataSkillMagicNum(15) & " + (" & gintDataSkillMagicNumLvl(15) & " x SkillLevel)", "Mute")
            End If
            If CInt(lblNumber.Text) = 16 Then
                ' Drain's box states its effect but shows no amount.
                MessageBox.Show("Takes away mana from target and gives it to the caster.", "Drain")
            End If
            If CInt(lblNumber.Text) = 17 Then
                ' The Bone Warrior named in this text is also monster entry 14, which has its own
                ' box in the monster block below. The two texts are separate literals and do not
                ' reference each other.
                MessageBox.Show("A dark spell that inflicts damage to a target." & vbNewLine & _
                                "If target dies it changes into a Bone Warrior to serve its master.", "Doom")
            End If
            ' Blizzard is an area attack, but its box gives no radius. The radius is shown only on
            ' the main page.
            If CInt(lblNumber.Text) = 18 Then
                MessageBox.Show("Fires several shards of ice that rain down on a target area.", "Blizzard")
            End If
            If CInt(lblNumber.Text) = 19 Then
                MessageBox.Show("Fires a ball of lightning that explodes on contact.", "Energy Nova")
            End If
            If CInt(lblNumber.Text) = 20 Then
                MessageBox.Show("A firey breath attack.", "Fire Breath")
            End If
            ' Entry 21 never reads gintDataSkillMagicNum, so whatever that array holds at index 21
            ' is not shown anywhere on this page.
            If CInt(lblNumber.Text) = 21 Then
                ' Cripple shows just the per-level factor with no base term. With
                ' gintDataSkillMagicNumLvl(21) at 2 the line reads "Effectiveness: 2 x
                ' SkillLevel". Magic Shield and Guardian use the same form with their own labels.
                MessageBox.Show("Cripples target slowing it down and lowering its damage." & vbNewLine & _
                                "Effectiveness: " & gintDataSkillMagicNumLvl(21) & " x SkillLevel", "Cripple")
            End If
            If CInt(lblNumber.Text) = 22 Then
                ' Charm reads index 22 of both arrays in the base-plus-level form. With values 4
                ' and 2 the box reads "Turns Length: 4 + (2 x SkillLevel)", which means 10 turns
                ' at level 3.
                MessageBox.Show("Charm target to your side." & vbNewLine & _
                                "Turns Length: " & gintDataSkillMagicNum(22) & " + (" & gintDataSkillMagicNumLvl(22) & " x SkillLevel)", "Charm")
            End If
            If CInt(lblNumber.Text) = 23 Then
                ' Death Capture describes its result only in words. Unlike Doom and Skeleton, it
                ' does not name a monster that has its own entry below.
                MessageBox.Show("A dark spell that inflicts damage to a target." & vbNewLine & _
                                "If target dies it changes into a zombie-like monster to serve its master.", "Death Capture")
            End If
            If CInt(lblNumber.Text) = 24 Then
                MessageBox.Show("Fires a ball of elemental energies that inflict fire, ice, and lightning damage.", "Elements")
            End If
            If CInt(lblNumber.Text) = 25 Then
                ' Haste is the last duration entry. With values 2 and 1 it reads "Turns Length: 2
                ' + (1 x SkillLevel)", which means 5 turns at level 3.
                MessageBox.Show("Speeds target or self up." & vbNewLine & _
                                "Turns Length: " & gintDataSkillMagicNum(25) & " + (" & gintDataSkillMagicNumLvl(25) & " x SkillLevel)", "Haste")
            End If
            If CInt(lblNumber.Text) = 26 Then
                MessageBox.Show("A demonic spell that inflicts damage to a target." & vbNewLine & _
                                "If target dies it morphs into a demon to serve its master.", "Demonic Charge")
            End If
            If CInt(lblNumber.Text) = 27 Then
                ' Same base-plus-per-level form as the duration entries, but the figure is life
                ' gained each turn. Entry 28 gives mana the same way.
                MessageBox.Show("Regenerate some life every turn." & vbNewLine & _
                                "+Life Per Turn: " & gintDataSkillMagicNum(27) & " + (" & gintDataSkillMagicNumLvl(27) & " x SkillLevel)", "Regenerate")
            End If
            If CInt(lblNumber.Text) = 28 Then
                ' Example for the mana line: with values 1 and 1 it reads "+Mana Per Turn: 1 + (1
                ' x SkillLevel)", which gives 6 mana a turn at level 5.
                MessageBox.Show("Regenerate some mana every turn." & vbNewLine & _
                                "+Mana Per Turn: " & gintDataSkillMagicNum(28) & " + (" & gintDataSkillMagicNumLvl(28) & " x SkillLevel)", "Will")
            End If
            ' Skeleton is both skill 29 and monster 2. The checked radio button decides which of
            ' the two boxes a given number opens.
            If CInt(lblNumber.Text) = 29 Then
                MessageBox.Show("A dark spell that inflicts damage to a target." & vbNewLine & _
                                "If target dies it changes into a Skeleton to serve its master.", "Skeleton")
            End If
            If CInt(lblNumber.Text) = 30 Then
                MessageBox.Show("Instantly travel distances with only one move point.", "Teleport")
            End If
            If CInt(lblNumber.Text) = 31 Then
                ' Magic Shield shows its factor on its own. With gintDataSkillMagicNumLvl(31) at 3
                ' the line reads "Resist All: 3 x SkillLevel", which comes to 15 at level 5.
                MessageBox.Show("Gain protection against magical damage." & vbNewLine & _
                                "Resist All: " & gintDataSkillMagicNumLvl(31) & " x SkillLevel", "Magic Shield")
            End If
            ' Guardian is the highest skill number. After btnNext pushes the number to 33, a click
            ' shows nothing until Timer_Tick wraps the number back to 1.
            If CInt(lblNumber.Text) = 32 Then
                MessageBox.Show("Gain protection against physical damage." & vbNewLine & _
                                "Damage Reduction: " & gintDataSkillMagicNumLvl(32) & " x SkillLevel", "Guardian")
            End If
        End If
        ' This is a separate If, not ElseIf. With neither radio button checked the click shows
        ' nothing, and if both were checked both blocks would run.
        If radMonsters.Checked = True Then
            ' Every test is its own If, so all of them run on each click. The numbers are
            ' distinct, so at most one box opens per block.
            If CInt(lblNumber.Text) = 1 Then
                ' Monster boxes contain text only. Life, damage and the other stats for the same
                ' number appear on the main page, read from the gintDataMonster arrays in
                ' Timer_Tick.
                MessageBox.Show("An undead being forced to walk the depths...", "Zombie")
            End If
            If CInt(lblNumber.Text) = 2 Then
                ' This caption is a literal string and is separate from gstrDataMonsterName, which
                ' Timer_Tick shows in lblName for the same number.
                MessageBox.Show("A skeleton reanimated to serve its creator.", "Skeleton")
            End If
            If CInt(lblNumber.Text) = 3 Then
                MessageBox.Show("An unholy rodent.", "Giant Rat")
            End If
            If CInt(lblNumber.Text) = 4 Then
                MessageBox.Show("Vile creature that lurks the shadows.", "Gremlin")
            End If
            If CInt(lblNumber.Text) = 5 Then
                MessageBox.Show("Human always on the lookout for a quick buck.", "Thief")
            End If
            If CInt(lblNumber.Text) = 6 Then
                MessageBox.Show("Human recruited to guard the dark dungeon.", "Jailer")
            End If
            If CInt(lblNumber.Text) = 7 Then
                MessageBox.Show("Petty human looking for things to beat up.", "Thug")
            End If
            If CInt(lblNumber.Text) = 8 Then
                MessageBox.Show("A venomous and large snake.", "Giant Snake")
            End If
            If CInt(lblNumber.Text) = 9 Then
                MessageBox.Show("A mutated bat.", "Giant Bat")
            End If
            If CInt(lblNumber.Text) = 10 Then
                MessageBox.Show("A lonely wanderer.", "Hermit")
            End If
            If CInt(lblNumber.Text) = 11 Then
                MessageBox.Show("Being that lurks in the shadows hoping to lure in prey.", "Giant Spider")
            End If
            If CInt(lblNumber.Text) = 12 Then
                MessageBox.Show("Ugly midget race known to lurk in dark caves and dungeons.", "Goblin")
            End If
            If CInt(lblNumber.Text) = 13 Then
                MessageBox.Show("A zombie with vicious claws.", "Ghoul")
            End If
            If CInt(lblNumber.Text) = 14 Then
                ' Monster 14 is the Bone Warrior that the Doom skill text refers to.
                MessageBox.Show("A skeleton that is intelligent enough to weild a weapon.", "Bone Warrior")
            End If
            If CInt(lblNumber.Text) = 15 Then
                MessageBox.Show("Cousin to the Gremlin but more deadly.", "Death Gremlin")
            End If
            If CInt(lblNumber.Text) = 16 Then
                MessageBox.Show("Human who serves the highest bidder and specializes in killing and hiding.", "Assassin")
            End If
            If CInt(lblNumber.Text) = 17 Then
                ' vbNewLine splits the text into separate lines inside the box.
                MessageBox.Show("Undead race that feasts on humans." & vbNewLine & _
                                "They can change slain humans into vampires.", "Vampire")
            End If
            ' Entries 18 and 33 share the same second line word for word. Only their first lines
            ' and captions differ.
            If CInt(lblNumber.Text) = 18 Then
                MessageBox.Show("Vicious wolves always on the hunt." & vbNewLine & _
                                "They can change slain humans into werewolves.", "Werewolf")
            End If
            If CInt(lblNumber.Text) = 19 Then
                MessageBox.Show("A troubled ghost looking for trouble.", "Wraith")
            End If
            If CInt(lblNumber.Text) = 20 Then
                MessageBox.Show("Magical being created only to fight.", "Golem")
            End If
            If CInt(lblNumber.Text) = 21 Then
                MessageBox.Show("Human magic user.", "Magician")
            End If
            If CInt(lblNumber.Text) = 22 Then
                MessageBox.Show("A giant venomous spider.", "Plague Spider")
            End If
            If CInt(lblNumber.Text) = 23 Then
                MessageBox.Show("A child ogre who can still pack quite a hit.", "Young Ogre")
            End If
            If CInt(lblNumber.Text) = 24 Then
                MessageBox.Show("Vicious bug that eats flesh.", "Scarab")
            End If
            If CInt(lblNumber.Text) = 25 Then
                MessageBox.Show("A corrupted human healer.", "Dark Cleric")
            End If
            If CInt(lblNumber.Text) = 26 Then
                MessageBox.Show("A skeleton trained to use a bow.", "Skeletal Archer")
            End If
            If CInt(lblNumber.Text) = 27 Then
                MessageBox.Show("A more voracious zombie.", "Ghast")
            End If
            If CInt(lblNumber.Text) = 28 Then
                ' Death Mage is monster 28. Its number is unrelated to skill 28, which the skills
                ' block shows.
                MessageBox.Show("A slain magic user brought back as a skeleton who retains some magical abilities.", "Death Mage")
            End If
            If CInt(lblNumber.Text) = 29 Then
                MessageBox.Show("A hell spawned large cat.", "Hellcat")
            End If
            If CInt(lblNumber.Text) = 30 Then
                MessageBox.Show("A giant work that inhabits caverns and spreads disease to its victims.", "Plague Wyrm")
            End If
            If CInt(lblNumber.Text) = 31 Then
                MessageBox.Show("A spectral being that seems to be able to vanish at will.", "Shadow Dancer")
            End If
            If CInt(lblNumber.Text) = 32 Then
                MessageBox.Show("A vampire who is able to use magic.", "Vampire Mage")
            End If
            If CInt(lblNumber.Text) = 33 Then
                MessageBox.Show("The most powerful werewolves." & vbNewLine & _
                                "They can change slain humans into werewolves.", "Greater Werewolf")
            End If
            If CInt(lblNumber.Text) = 34 Then
                MessageBox.Show("A ghostly being who seeks revenge in order to rest in peace.", "Shade")
            End If
            If CInt(lblNumber.Text) = 35 Then
                MessageBox.Show("A golem made of stone.", "Rock Golem")
            End If
            If CInt(lblNumber.Text) = 36 Then
                MessageBox.Show("A dragon that inhabits caverns.", "Dirt Dragon")
            End If
            If CInt(lblNumber.Text) = 37 Then
                MessageBox.Show("A powerful beast that enjoys clubbing any foolish enough to approach.", "Ogre")
            End If
            If CInt(lblNumber.Text) = 38 Then
                MessageBox.Show("A giant worm that enjoys tearing apart the living.", "Flesh Tearer")
            End If
            If CInt(lblNumber.Text) = 39 Then
                MessageBox.Show("A human mage skilled in the black arts.", "Black Mage")
            End If
            If CInt(lblNumber.Text) = 40 Then
                MessageBox.Show("A human mage skilled in many different arts.", "Red Mage")
            End If
            If CInt(lblNumber.Text) = 41 Then
                MessageBox.Show("This she-bird will gladly tear people's eyes out.", "Harpy")
            End If
            If CInt(lblNumber.Text) = 42 Then
                MessageBox.Show("A cleric who has completely lost his soul.", "Corrupt Cleric")
            End If
            If CInt(lblNumber.Text) = 43 Then
                MessageBox.Show("A zombie that sucks the mana out of its target.", "Soul Sucker")
            End If
            If CInt(lblNumber.Text) = 44 Then
                MessageBox.Show("Demon used to torture beings who have been sent to hell.", "Tormenter")
            End If
            If CInt(lblNumber.Text) = 45 Then
                MessageBox.Show("Ethereal being who hunts down people to kill.", "Death Reaper")
            End If
            If CInt(lblNumber.Text) = 46 Then
                MessageBox.Show("Demon who has mastered the element of fire.", "Fire Lord")
            End If
            If CInt(lblNumber.Text) = 47 Then
                MessageBox.Show("Demon who has mastered the element of ice.", "Ice Lord")
            End If
            If CInt(lblNumber.Text) = 48 Then
                MessageBox.Show("Demon who has mastered the element of lightning.", "Energy Lord")
            End If
            If CInt(lblNumber.Text) = 49 Then
                MessageBox.Show("A golem made of solid iron.", "Iron Golem")
            End If
            If CInt(lblNumber.Text) = 50 Then
                MessageBox.Show("A dark dragon who loves burning its victims.", "Black Dragon")
            End If
            If CInt(lblNumber.Text) = 51 Then
                MessageBox.Show("A powerful human magic user.", "Black Wizard")
            End If
            If CInt(lblNumber.Text) = 52 Then
                MessageBox.Show("A zombie that retains their mind. They are forced to suffer with their existance.", "Tormented Soul")
            End If
            If CInt(lblNumber.Text) = 53 Then
                ' Succubus, like entries 17, 18, 33, 62 and 64, uses vbNewLine to show two lines
                ' of text.
                MessageBox.Show("Female demon whos only purpose is to seduce, torment, and consume men." & vbNewLine & _
                                "She can charm almost anyone into doing her bidding.", "Succubus")
            End If
            If CInt(lblNumber.Text) = 54 Then
                MessageBox.Show("An undead foe who lives to change build an undead army for its dark masters.", "Death Knight")
            End If
            If CInt(lblNumber.Text) = 55 Then
                MessageBox.Show("A zombie mutated into a hideous and poisonous monstrosity.", "Mutant Corpse")
            End If
            If CInt(lblNumber.Text) = 56 Then
                MessageBox.Show("A demon who has mastered all of the elements.", "Dark Lord")
            End If
            If CInt(lblNumber.Text) = 57 Then
                MessageBox.Show("A dark unicorn created to heal the evil forces.", "Black Unicorn")
            End If
            If CInt(lblNumber.Text) = 58 Then
                MessageBox.Show("Human in search of adventure.", "Adventurer")
            End If
            If CInt(lblNumber.Text) = 59 Then
                MessageBox.Show("A noble human warrior.", "Knight")
            End If
            If CInt(lblNumber.Text) = 60 Then
                MessageBox.Show("A female magic user.", "Sorceress")
            End If
            If CInt(lblNumber.Text) = 61 Then
                MessageBox.Show("A female who has mastered the bow.", "Rogue")
            End If
            If CInt(lblNumber.Text) = 62 Then
                ' The Siren is monster 62. Her second line refers to charming, which is also the
                ' subject of Succubus, entry 53.
                MessageBox.Show("The Queen and mother of the Succubi." & vbNewLine & _
                                "She can easily charm beings into serving her.", "The Siren")
            End If
            If CInt(lblNumber.Text) = 63 Then
                MessageBox.Show("Demonic General of the forces of hell.", "The Executioner")
            End If
            If CInt(lblNumber.Text) = 64 Then
                ' Dread Lord is entry 64, the last of the monsters whose text has two lines.
                MessageBox.Show("According to legend the Dread Lord is the master of all that is evil." & vbNewLine & _
                                "His demonic powers are great enough to change beings into demons to serve him.", "Dread Lord")
            End If
            If CInt(lblNumber.Text) = 65 Then
                MessageBox.Show("A goblin that is not afraid of the sun. They tend to be less violent than their cousins.", "Sun Goblin")
            End If
            If CInt(lblNumber.Text) = 66 Then
                MessageBox.Show("A female vampire.", "Vampiress")
            End If
            If CInt(lblNumber.Text) = 67 Then
                MessageBox.Show("A corrupted soul.", "Corrupted One")
            End If
            If CInt(lblNumber.Text) = 68 Then
                ' Lost Adventurer is entry 68, directly before the final monster.
                MessageBox.Show("A hardened adventurer who has been lost in the dungeon for some time...", "Lost Adventurer")
            End If
            If CInt(lblNumber.Text) = 69 Then
                ' Skill numbers stop at 32 and monster numbers at 69. Any other value, including
                ' zero or a negative number, fails every test and opens no box, since neither
                ' block has an Else.
                MessageBox.Show("A myserious person.", "Cloaked Figure")
            End If
        End If
    End Sub
End Class
