' Handles the player's Use command. It asks which of the fifteen inventory slots to use, sorts
' that slot's item code into weapon, armour, spell, potion or other bands, and applies the effect
' to the form's shared player, monster and room arrays. Puzzle items call helpers such as
' CHKEXMID, CHKINVENTORY, REPLACEEXAM and ADDMONSTER, which report back through pblnOption and
' pblnItem. A consumed item is removed by shifting the inventory block paintPlayer(20) to
' paintPlayer(34) down one place. The normal path then runs MONSTERDEAD for any monster with no
' hit points left and refreshes the display.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Move, Take,Drop ITEMs/Monsters "
    '---------------------------------------------------------
    '------------PROCEDURE USE ITEMs-------------------------
    '---------------------------------------------------------
    Sub USEITEM()
        ' The move is counted before any check, so a Use that ends early still advances pintMove.
        ' That covers an empty inventory or a cancelled choice.
        pintMove = pintMove + 1
        Dim pintWhich As Integer, pintStocknum As Integer, pintSWAP As Integer
        Dim pstrDecision As String, pblnItemUsed As Boolean, pintMonster As Integer
        ' The two RandomGenerator objects are created only inside the machine gun and M16
        ' branches, for their damage rolls.
        Dim prdnObject As RandomGenerator, pintValue As Integer, prdnObject2 As RandomGenerator, pintValue2 As Integer
        ' The inventory is kept packed toward paintPlayer(20) by every removal below. A zero in
        ' the first slot therefore means all fifteen slots, paintPlayer(20) to paintPlayer(34),
        ' are empty.
        If paintPlayer(20) = 0 Then   'check whether player is carrying any item
            txtEvent.Text &= "[Use]" & vbNewLine
            txtEvent.Text &= pstrPlayername & " has no item to use!" & vbNewLine
            mintEventLine = mintEventLine + 1
            Call UPDATEDISPLAY()
            Exit Sub
        End If
        ' GETRESPONSE leaves the chosen slot number in pstrResponse, which is read on the next
        ' line.
        GETRESPONSE(3)             'Use which item?
        pintWhich = CInt(pstrResponse)
        ' Slot numbers 1 to 15 map to paintPlayer(20) to paintPlayer(34) through pintWhich + 19.
        ' Any other number becomes 0, which the next test treats as choosing nothing.
        If pintWhich > 15 OrElse pintWhich < 0 Then
            pintWhich = 0
        End If

        ' Example: choosing slot 4 reads paintPlayer(23). If that slot holds 0, or the answer was
        ' cleared to 0, the procedure logs the cancellation and ends without touching any item.
        If pintWhich = 0 Or paintPlayer(pintWhich + 19) = 0 Then  'Does player not use anything?
            txtEvent.Text &= "[Use Nothing]" & vbNewLine
            txtEvent.Text &= pstrPlayername & " decided not to use any item at the moment." & vbNewLine
            mintEventLine = mintEventLine + 1
            Call UPDATEDISPLAY()
            Exit Sub
        End If
        ' Item codes are classed by band: 1-49 weapon, 50-99 armour, 100-149 spell and 150-200
        ' potion. Codes above 200 fall to OTHERS, which logs no "[Use ...]" header here because
        ' its cases write their own.
        Select Case paintPlayer(pintWhich + 19)
            Case 1 To 49
                pstrDecision = "WEAPON"
                ' pastrItem is indexed by the item code itself, so the header shows the name of
                ' the item in the chosen slot.
                txtEvent.Text &= "[Use " & pastrItem(paintPlayer(pintWhich + 19)) & "]" & vbNewLine
            Case 50 To 99
                pstrDecision = "ARMOUR"
                txtEvent.Text &= "[Use " & pastrItem(paintPlayer(pintWhich + 19)) & "]" & vbNewLine
            Case 100 To 149
                pstrDecision = "SPELL"
                txtEvent.Text &= "[Use " & pastrItem(paintPlayer(pintWhich + 19)) & "]" & vbNewLine
            Case 150 To 200
                pstrDecision = "POTION"
                txtEvent.Text &= "[Use " & pastrItem(paintPlayer(pintWhich + 19)) & "]" & vbNewLine
            Case Else
                ' Only a code outside 1 to 200 reaches this case, as the zero case was already
                ' turned away above.
                pstrDecision = "OTHERS"
        End Select
        ' pblnItemUsed stays False unless a branch consumes the item. The block after the main
        ' Select then clears the slot and closes the gap.
        pblnItemUsed = False

        Select Case pstrDecision
            Case "WEAPON"      'what kind of weapon is used?
                pblnWeapon = True
                ' A zero in paintPlayer(3) means no weapon is held, so the item leaves the
                ' inventory instead of being swapped.
                If paintPlayer(3) = 0 Then 'Replace tht empty position with this weapon(if the player is not using any weapon)
                    paintPlayer(3) = paintPlayer(pintWhich + 19)
                    paintPlayer(pintWhich + 19) = 0
                    ' The compaction starts at the slot just emptied.
                    pintStocknum = pintWhich 'update inventory after you used it
                    ' For pintWhich = 3 the loop copies paintPlayer(23..34) into
                    ' paintPlayer(22..33), keeping the slots contiguous so the empty check at the
                    ' top stays valid. For pintWhich = 15 the loop does not run at all.
                    Do Until pintStocknum = 15
                        paintPlayer(pintStocknum + 19) = paintPlayer(pintStocknum + 20)
                        pintStocknum = pintStocknum + 1
                    Loop
                    ' The loop copies from the last slot but nothing refills it. Without clearing
                    ' it, the final item would appear in two slots.
                    paintPlayer(34) = 0
                    ' The name is looked up from paintPlayer(3) after the move, so it reports the
                    ' weapon now held.
                    txtEvent.Text &= pstrPlayername & " is using " & pastrItem(paintPlayer(3)) & " as Weapon now..." & vbNewLine
                    mintEventLine = mintEventLine + 1
                    Call UPDATEDISPLAY()
                    SOUND.WAV("UseWeapon", 1)
                Else 'just to replace the original weapon with the new one
                    ' With a weapon already held, the two codes trade places. The item count does
                    ' not change, so no compaction is needed.
                    pintSWAP = paintPlayer(3) ' Swap these 2 weapons over
                    paintPlayer(3) = paintPlayer(pintWhich + 19)
                    paintPlayer(pintWhich + 19) = pintSWAP
                    txtEvent.Text &= pstrPlayername & " is using " & pastrItem(paintPlayer(3)) & " as Weapon now..." & vbNewLine
                    mintEventLine = mintEventLine + 1
                    SOUND.WAV("UseWeapon", 1)

                End If
            Case "ARMOUR"      'what kind of armour is worn?
                pblnArmour = True
                ' When paintPlayer(4) holds code 50, that code is overwritten rather than returned
                ' to the inventory, and the used slot is compacted away. Any other worn armour is
                ' swapped back into the chosen slot.
                If paintPlayer(4) = 50 Then 'add this piece of armour on the player's body
                    paintPlayer(4) = paintPlayer(pintWhich + 19)
                    paintPlayer(pintWhich + 19) = 0
                    pintStocknum = pintWhich
                    Do Until pintStocknum = 15
                        paintPlayer(pintStocknum + 19) = paintPlayer(pintStocknum + 20)
                        pintStocknum = pintStocknum + 1
                    Loop
                    ' This clears the last slot after the shift, as in the weapon branch.
                    paintPlayer(34) = 0
                    txtEvent.Text &= pstrPlayername & " is wearing " & pastrItem(paintPlayer(4)) & " now..." & vbNewLine
                    mintEventLine = mintEventLine + 1
                    SOUND.WAV("UseArmour", 1)
                Else 'normally solidiers will not take off that is why I just want to swap it if you already wore one...
                    ' The old armour takes the chosen slot, so the inventory stays packed.
                    pintSWAP = paintPlayer(4)  ' Swap these 2 armour over
                    paintPlayer(4) = paintPlayer(pintWhich + 19)
                    paintPlayer(pintWhich + 19) = pintSWAP
                    txtEvent.Text &= pstrPlayername & " is wearing " & pastrItem(paintPlayer(4)) & " now..." & vbNewLine
                    mintEventLine = mintEventLine + 1
                    SOUND.WAV("UseArmour", 1)

                End If
            Case "SPELL"      'spell? Who should you use the spell on?
                ' paintMon is indexed by paintPlayer(15), the room paintPlayer(14) and a monster
                ' slot from 1 to 8. An empty slot 1 means the room holds no monster, so nothing is
                ' cast or consumed.
                If paintMon(paintPlayer(15), paintPlayer(14), 1) = 0 Then 'Uses spell on nothing!?
                    txtEvent.Text &= "There is no Monster here for you use your weapon on it." & vbNewLine
                    mintEventLine = mintEventLine + 1
                    Call UPDATEDISPLAY()
                    Exit Sub
                End If
                ' An empty slot 2 means exactly one monster is present, so slot 1 is chosen
                ' without a prompt.
                If paintMon(paintPlayer(15), paintPlayer(14), 2) = 0 Then 'IF there. is only one monster, the player not bother to examine who to use we assume the first one
                    pstrResponse = "1"
                Else
                    GETRESPONSE(4) 'Who to use spell on?
                End If
                ' The answer from GETRESPONSE(4), or the forced "1", becomes the monster slot.
                pintMonster = CInt(pstrResponse)
                ' Answers outside the slot range, such as 9, become 0 so that the next test
                ' cancels the cast.
                If pintMonster > 8 OrElse pintMonster < 0 Then
                    pintMonster = 0
                End If
                ' Picking a slot with no monster also cancels, for example 3 when only two
                ' monsters are present. The item is kept in both cases.
                If pintMonster = 0 Or paintMon(paintPlayer(15), paintPlayer(14), pintMonster) = 0 Then 'When monster selected no monster at home
                    txtEvent.Text &= "[Use Nothing]" & vbNewLine
                    txtEvent.Text &= pstrPlayername & " decided not to cast any spell on monsters." & vbNewLine
                    mintEventLine = mintEventLine + 1
                    Call UPDATEDISPLAY()
                    Exit Sub
                End If
                ' mintMonSelected is set before any effect, so paintCMon and the monster name
                ' below refer to the same slot.
                mintMonSelected = pintMonster 'Choose which spells
                ' Only codes 100-101 and 103-108 have effects here. Any other spell-band code logs
                ' its "[Use ...]" header and nothing more, and it is not consumed.
                Select Case paintPlayer(pintWhich + 19)
                    Case 100 To 101
                        ' Code 100 is the loaded hand gun and 101 the empty one. The offset from
                        ' 100 picks the case.
                        Select Case paintPlayer(pintWhich + 19) - 100  'Hand gun
                            Case 0  'if it has not run out of bullets yet...
                                txtEvent.Text &= pstrPlayername & " point the hand gun at the creature and pull the trigger." & vbNewLine
                                ' The monster's name comes from pastrMonster, indexed by the
                                ' monster code stored in the chosen paintMon slot.
                                txtEvent.Text &= "The bullet wounded the " & pastrMonster(paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected)) & "... (-25 MON HP)" & vbNewLine
                                mintEventLine = mintEventLine + 3
                                ' Each shot takes a fixed 25 from the selected monster's paintCMon
                                ' hit points. The gun itself is never consumed.
                                paintCMon(mintMonSelected) = paintCMon(mintMonSelected) - 25
                                ' paintSpecial(9) counts shots since the last reload. At the sixth
                                ' shot the slot's code is rewritten in place to 101. Example: a
                                ' counter of 5 becomes 6, this shot still does its 25 damage, and
                                ' the next use reaches the empty case.
                                paintSpecial(9) = paintSpecial(9) + 1
                                If paintSpecial(9) >= 6 Then
                                    paintPlayer(pintWhich + 19) = 101
                                    txtEvent.Text &= "After this shot, your short hand gun is running out of bullet..." & vbNewLine
                                End If
                                SOUND.WAV("UseGun", 0)
                            ' The empty gun does no damage and stays in the inventory until
                            ' cartridge item 226 turns it back into code 100.
                            Case 1  'if hand gun is empty...
                                txtEvent.Text &= pstrPlayername & " point the hand gun at the creature and pull the trigger but nothing happens!" & vbNewLine
                                txtEvent.Text &= "The hand gun runs out of bullet!" & vbNewLine
                                mintEventLine = mintEventLine + 3
                        End Select
                    Case 103 To 104
                        ' Code 103 is the fireball and 104 the hand grenade; both are used up
                        ' after one cast.
                        Select Case paintPlayer(pintWhich + 19) - 103   'Fire ball/Hand grenade
                            Case 0
                                txtEvent.Text &= pstrPlayername & " use the fireball spell..." & vbNewLine
                                ' Damage scales with paintPlayer(13). With paintPlayer(13) = 4,
                                ' both the message and the subtraction give 35 + 12 = 47.
                                txtEvent.Text &= "Multiple fireballs being released and hit the " & pastrMonster(paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected)) & "... (-" & 35 + (paintPlayer(13) * 3) & " MON HP)" & vbNewLine
                                mintEventLine = mintEventLine + 3
                                paintCMon(mintMonSelected) = paintCMon(mintMonSelected) - 35 - (paintPlayer(13) * 3)
                                pblnItemUsed = True
                                SOUND.WAV("Fire1", 0)
                            Case 1
                                txtEvent.Text &= pstrPlayername & " toss the hand grenade to the " & pastrMonster(paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected)) & "... (-125 MON HP)" & vbNewLine
                                mintEventLine = mintEventLine + 2
                                ' The grenade takes a fixed 125 hit points regardless of any
                                ' player stat.
                                paintCMon(mintMonSelected) = paintCMon(mintMonSelected) - 125
                                pblnItemUsed = True
                                SOUND.WAV("Bomb", 0)
                        End Select
                    Case 105 To 108
                        ' The offset from 105 picks among the loaded machine gun (105), the empty
                        ' machine gun (106), the M16 (107) and the empty M16 (108). None of them
                        ' is consumed when fired.
                        Select Case paintPlayer(pintWhich + 19) - 105   'Machine gun/ M16 rifle
                            Case 0   'Machine gun
                                prdnObject = New RandomGenerator
                                ' The burst adds a roll from GenerateValue(1, 18) to 28 plus
                                ' paintPlayer(13). With paintPlayer(13) = 2 and a roll of 10, the
                                ' monster loses 40.
                                prdnObject.GenerateValue(1, 18)
                                pintValue = prdnObject.randomValue
                                txtEvent.Text &= pstrPlayername & " points the machine gun towards the " & pastrMonster(paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected)) & " and pull the trigger..." & vbNewLine
                                txtEvent.Text &= "The monster is wounded by the bullets from the machine gun (-" & 28 + paintPlayer(13) + pintValue & " MON HP)" & vbNewLine
                                ' The subtraction repeats the message's expression, so the logged
                                ' number matches the hit points removed.
                                paintCMon(mintMonSelected) = paintCMon(mintMonSelected) - (28 + paintPlayer(13) + pintValue)
                                ' paintSpecial(7) counts machine-gun bursts. The equality test
                                ' depends on reload item 225 resetting it to 0, after which six
                                ' more bursts are allowed.
                                paintSpecial(7) = paintSpecial(7) + 1
                                If paintSpecial(7) = 6 Then  'IF you reached maximum shot, you need to reload
                                    ' REPLACEINVENTORY swaps code 105 for 106, the empty gun,
                                    ' which the reload item looks for.
                                    Call REPLACEINVENTORY(105, 106)
                                End If
                                SOUND.WAV("UseGun2", 0)
                            Case 1 'when the machine script is empty and no ammunition left
                                ' The empty machine gun only logs a message and does no damage.
                                txtEvent.Text &= "The machine gun runs out of ammunition!" & vbNewLine
                                mintEventLine = mintEventLine + 3
                            Case 2 ' M16 rifle
                                prdnObject2 = New RandomGenerator
                                ' M16 damage is the roll plus nine times paintPlayer(13). With
                                ' paintPlayer(13) = 3 and a roll of 7, the monster loses 7 + 27 =
                                ' 34.
                                prdnObject2.GenerateValue(1, 16)
                                pintValue2 = prdnObject2.randomValue
                                txtEvent.Text &= pstrPlayername & " points the M16 rifle towards the " & pastrMonster(paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected)) & " and pull the trigger..." & vbNewLine
                                txtEvent.Text &= "The monster is wounded by the bullets from the M16 rifle (-" & pintValue2 + (paintPlayer(13) * 9) & " MON HP)" & vbNewLine
                                paintCMon(mintMonSelected) = paintCMon(mintMonSelected) - pintValue2 - (paintPlayer(13) * 9)
                                ' paintSpecial(8) counts M16 shots. On the ninth, the rifle's code
                                ' changes from 107 to 108.
                                paintSpecial(8) = paintSpecial(8) + 1
                                If paintSpecial(8) = 9 Then  'IF you reached maximum shot, you need to reload
                                    Call REPLACEINVENTORY(107, 108)
                                End If
                                SOUND.WAV("UseGun3", 0)
                            Case 3 'when the machine script is empty and no ammunition left
                                txtEvent.Text &= "The m16 rifle catridge is now empty!" & vbNewLine
                                mintEventLine = mintEventLine + 2
                        End Select
                End Select
            Case "POTION"      'what kind of potion or water is consumed?
                ' Only codes 150 to 155 have effects. Other potion-band codes up to 200 log their
                ' header, do nothing and are kept.
                Select Case paintPlayer(pintWhich + 19)
                    Case 150 To 155 'Heal potion/water
                        Select Case paintPlayer(pintWhich + 19) - 150
                            Case 0
                                txtEvent.Text &= pstrPlayername & " applied the " & pastrItem(paintPlayer(pintWhich + 19)) & " on all visible wounds." & vbNewLine
                                txtEvent.Text &= "(+10HP)" & vbNewLine
                                ' Healing is capped at the maximum in paintPlayer(10). Example: 95
                                ' of 100 hit points plus 10 gives 105, which is cut back to 100.
                                paintPlayer(9) = paintPlayer(9) + 10
                                If paintPlayer(9) > paintPlayer(10) Then
                                    paintPlayer(9) = paintPlayer(10)
                                End If
                                pblnItemUsed = True
                                mintEventLine = mintEventLine + 1
                                ' The pbln...Increase flags are raised for each stat a potion
                                ' changes. This procedure never clears them.
                                pblnHpIncrease = True
                                SOUND.WAV("Potion", 1)
                            Case 1
                                txtEvent.Text &= "Mmmm...Delicious although a bit sour...(+3 Strength pt.)" & vbNewLine
                                ' Strength and dexterity have no upper bound in this procedure, so
                                ' repeated potions keep adding 3.
                                paintPlayer(11) = paintPlayer(11) + 3
                                pblnItemUsed = True
                                mintEventLine = mintEventLine + 1
                                pblnStrgIncrease = True
                                SOUND.WAV("Potion", 1)
                            Case 2
                                txtEvent.Text &= "Mmm...Delicious(+3 Strength pt.,+3 Dexterity pt.)" & vbNewLine
                                paintPlayer(11) = paintPlayer(11) + 3
                                paintPlayer(12) = paintPlayer(12) + 3
                                pblnItemUsed = True
                                mintEventLine = mintEventLine + 1
                                pblnStrgIncrease = True
                                pblnDexIncrease = True
                                SOUND.WAV("Potion", 1)
                            Case 3
                                txtEvent.Text &= "Mmm...Delicious(+5 Max pt.)" & vbNewLine
                                ' This raises the maximum in paintPlayer(10) but leaves current
                                ' hit points as they are.
                                paintPlayer(10) = paintPlayer(10) + 5
                                pblnItemUsed = True
                                mintEventLine = mintEventLine + 1
                                pblnMhpIncrease = True
                                SOUND.WAV("Potion", 1)
                            Case 4
                                txtEvent.Text &= "Mmm...very refreshing taste(HP fully restored and +2 Max pt.)" & vbNewLine
                                ' The maximum is raised before the full heal, so the heal uses the
                                ' new value. Example: 80 of 100 becomes 102 of 102.
                                paintPlayer(10) = paintPlayer(10) + 2
                                paintPlayer(9) = paintPlayer(10)
                                pblnItemUsed = True
                                mintEventLine = mintEventLine + 1
                                pblnMhpIncrease = True
                                pblnHpIncrease = True
                                SOUND.WAV("Potion", 1)
                            Case 5
                                txtEvent.Text &= "Mmm...very refreshing taste(HP restored by 20 hit point)" & vbNewLine
                                ' This uses the same cap as code 150. Example: 90 of 100 plus 20
                                ' ends at 100.
                                paintPlayer(9) = paintPlayer(9) + 20
                                If paintPlayer(9) > paintPlayer(10) Then
                                    paintPlayer(9) = paintPlayer(10)
                                End If
                                pblnItemUsed = True
                                mintEventLine = mintEventLine + 1
                                pblnMhpIncrease = True
                                pblnHpIncrease = True
                                SOUND.WAV("Potion", 1)
                        End Select
                End Select
            Case "OTHERS"
                ' Story items act only when paintPlayer(15) is 1. For any other value nothing
                ' under OTHERS runs and the item is kept.
                Select Case paintPlayer(15)
                    Case 1
                        Select Case paintPlayer(pintWhich + 19)
                            Case 201
                                ' pstrMtitle, pstrDisplay and pintSound are filled before each
                                ' frmMessage is shown with ShowDialog, which blocks until the
                                ' dialog closes. The same text is then appended to txtEvent so the
                                ' event log keeps it.
                                pstrMtitle = "Reading the book..."
                                pstrDisplay = "Bermuda Triangle is the place which is beyond current dimension of the earth."
                                pstrDisplay &= "It has strong magnetic field, only those the right brain wave (that's you!) can survive!"
                                pstrDisplay &= "The legend says that five magnetic stones might be able to overcome the mystical force."
                                Dim pfrmMessage1 As New frmMessage
                                pfrmMessage1.ShowDialog()
                                txtEvent.Text &= "[Read book]" & vbNewLine
                                txtEvent.Text &= pstrDisplay & vbNewLine
                                ' pstrDisplay is refilled for the second dialog only after the
                                ' first one's text has been logged.
                                pstrDisplay = "It was said that there is a crystal ball that contains many secrets in this place."
                                pstrDisplay &= "The book then gradually vapourised into the air..." & vbNewLine
                                pstrDisplay &= "You gain more confidence after reading the book (+30Exp)" & vbNewLine
                                pintSound = 6
                                Dim pfrmMessage2 As New frmMessage
                                pfrmMessage2.ShowDialog()
                                txtEvent.Text &= pstrDisplay & vbNewLine
                                ' Reading the book grants 30 experience through ADDEXP and
                                ' consumes the book. It also bumps paintPlayer(16), which each
                                ' completed puzzle step in this procedure increments.
                                ADDEXP(30)
                                paintPlayer(16) = paintPlayer(16) + 1
                                pblnItemUsed = True
                            Case 206
                                ' Both conditions must hold: the player is in room 20 and
                                ' paintWest(1, 20) holds 3. Otherwise only a hint is logged and
                                ' the watermelon is kept.
                                If paintPlayer(14) = 20 AndAlso paintWest(1, 20) = 3 Then  'for special need IF both zombie and watermelon are in this location
                                    pstrMtitle = "Drop the watermelon on the Zombie below"
                                    pintSound = 1
                                    pstrDisplay = "You roll out the very heavy watermelon below the plane and ..."
                                    pstrDisplay &= "Bingo! It landed on the walking zombie below!"
                                    pstrDisplay &= "Now you are seeing the walking zombie with watermelon stucked on his head!! Huh, very funny..."
                                    Dim pfrmMessage3 As New frmMessage
                                    pfrmMessage3.ShowDialog()
                                    txtEvent.Text &= "[Drop the watermelon on the Zombie below]" & vbNewLine
                                    txtEvent.Text &= pstrDisplay & vbNewLine
                                    pblnItemUsed = True
                                    ' This writes straight into slot 1 of room 19, replacing
                                    ' whatever monster code was stored there.
                                    paintMon(1, 19, 1) = 4 '4 means for new zombie, it needs exp/weapon
                                    paintPlayer(16) = paintPlayer(16) + 1
                                Else  'Else if only either watermelon or zombie exist in the same room...
                                    txtEvent.Text &= "[Use Watermelon]" & vbNewLine
                                    txtEvent.Text &= "You are not hungry now, and it is of no use here at the moment..." & vbNewLine
                                End If
                            Case 207
                                ' CHKINVENTORY reports through pblnItem whether the flute, code
                                ' 208, is carried. The score is never consumed, so it can be read
                                ' any number of times.
                                Call CHKINVENTORY(208)
                                If pblnItem = True Then
                                    txtEvent.Text &= "[Read music score]" & vbNewLine
                                    txtEvent.Text &= "Interesting tune, that can be played with the flute you are carrying." & vbNewLine
                                Else
                                    txtEvent.Text &= "[Read music score]" & vbNewLine
                                    txtEvent.Text &= "Interesting tune, if only you have a musical instrument to play it." & vbNewLine
                                End If
                            Case 208
                                ' CHKEXMID reports through pblnOption whether examination entry
                                ' 553 is present in room 33. It is called only in room 33. The
                                ' AndAlso below tests the room first, so a pblnOption left from an
                                ' earlier call is never read elsewhere.
                                If paintPlayer(14) = 33 Then
                                    Call CHKEXMID(33, 553)
                                End If
                                If paintPlayer(14) = 33 AndAlso pblnOption Then
                                    SOUND.MIDI("River", 0)
                                    pstrMtitle = "Play flute in front of the mirror..."
                                    pstrDisplay = "The baby stops crying and the mirror gradually vapourised..."
                                    pstrDisplay &= "You seem to release the trapped spirits of the baby. Well Done! (+400 Exp.Pt.)"
                                    ' The crystal ball reads paintSpecial(13) = 1 later in room 33
                                    ' to show the happy baby.
                                    paintSpecial(13) = 1 'one time get extra exp.pt for every save-game
                                    pintSound = 0
                                    Dim pfrmMessage4 As New frmMessage
                                    pfrmMessage4.ShowDialog()
                                    pstrMtitle = "A monster appears in this room!!"
                                    pstrDisplay = "A monster suddenly appears in this room out of nowhere!!"
                                    txtEvent.Text &= pstrDisplay & vbNewLine
                                    pintSound = 10
                                    Dim pfrmMessage5 As New frmMessage
                                    pfrmMessage5.ShowDialog()
                                    ' Removing entry 553 makes the mirror scene happen once. Later
                                    ' flute playing in room 33 falls to the branches below.
                                    Call REMOVEEXAM(33, 553) 'verify that the following doesn't appear again in this room
                                    ' Room 33's second description becomes 567, and ADDMONSTER
                                    ' then places monster 30 in room 33.
                                    paintRoomDesc2(1, 33) = 567 'destory mirror
                                    Call ADDMONSTER(30, 33) 'release the crying baby from mirror(realease trapped spirits)
                                    paintPlayer(16) = paintPlayer(16) + 1
                                Else
                                    ' Away from the mirror scene, carrying the score (207) decides
                                    ' which tunes can be played.
                                    Call CHKINVENTORY(207)
                                    If pblnItem = True Then
                                        txtEvent.Text &= "[Play flute with the music score]" & vbNewLine
                                        SOUND.MIDI("Flute", 0)
                                        Select Case paintPlayer(14)
                                            Case 10
                                                ' The stone door opens only while paintNorth(1, 10)
                                                ' holds 23. Setting it to 8, with room description
                                                ' 539, makes the change last, so later plays only
                                                ' log the relaxing tune.
                                                If paintNorth(1, 10) = 23 Then
                                                    txtEvent.Text &= "The stone door gradually opened itself up vertically gives way to the forbidding cave!!" & vbNewLine
                                                    paintNorth(1, 10) = 8 'open the closed door
                                                    paintRoomDesc2(1, 10) = 539 'Change the description of the room
                                                    paintPlayer(16) = paintPlayer(16) + 1
                                                Else
                                                    txtEvent.Text &= "Mmmm...The tune sounds very relaxing..." & vbNewLine
                                                End If
                                            Case Else
                                                txtEvent.Text &= "Mmmm...The tune sounds very relaxing..." & vbNewLine
                                        End Select
                                    Else
                                        Select Case paintPlayer(14)
                                            Case 3
                                                SOUND.MIDI("River", 0)
                                                ' Without the score, room 3 uses entry 536. It
                                                ' summons the mud-man (monster 18) and is replaced
                                                ' by 537, the same change the spade makes on 536.
                                                ' Whichever item is used first, the mud-man appears
                                                ' only once.
                                                Call CHKEXMID(3, 536)
                                                If pblnOption = True Then
                                                    pstrMtitle = "Play flute..."
                                                    pstrDisplay = "A mud-man comes out of the mud pond suddenly!!"
                                                    pintSound = 10
                                                    Dim pfrmMessage6 As New frmMessage
                                                    pfrmMessage6.ShowDialog()
                                                    txtEvent.Text &= "[Play Flute]" & vbNewLine
                                                    txtEvent.Text &= pstrDisplay & vbNewLine
                                                    Call ADDMONSTER(18, 3)
                                                    Call REPLACEEXAM(3, 536, 537)
                                                Else
                                                    ' Once 536 is gone, entry 535 in room 3 gives the
                                                    ' sad-bird message, which lasts until the iron key
                                                    ' replaces it.
                                                    Call CHKEXMID(3, 535)
                                                    If pblnOption = True Then
                                                        txtEvent.Text &= "[Play flute]" & vbNewLine
                                                        txtEvent.Text &= "You play a melody which you learned during your childhood..." & vbNewLine
                                                        txtEvent.Text &= "The bird in the cage still looks sad." & vbNewLine
                                                    Else
                                                        txtEvent.Text &= "[Play flute]" & vbNewLine
                                                        txtEvent.Text &= "You play a melody which you learned during your childhood..." & vbNewLine
                                                        txtEvent.Text &= "Mmmm....Sounds good." & vbNewLine
                                                    End If
                                                End If
                                            Case Else
                                                txtEvent.Text &= "[Play flute]" & vbNewLine
                                                txtEvent.Text &= "You play a melody which you learned during your childhood..." & vbNewLine
                                                txtEvent.Text &= "Mmmm....Sounds good." & vbNewLine
                                                SOUND.MIDI("River", 0)
                                        End Select
                                    End If
                                End If
                            Case 209
                                pstrMtitle = "Examining paper note..."
                                pstrDisplay = "This is a note hastily scribbled by 'Joe', one of the passenger you got acquinted on the flight."
                                pstrDisplay &= "It reads like this:'Help!We have been abducted by a strange-looking eight-headed creature who claim to control the order of the universe!'" & vbNewLine
                                pstrDisplay &= "'Crystal ball in the hut shall be your guide!'" & vbNewLine
                                Dim pfrmMessage7 As New frmMessage
                                pfrmMessage7.ShowDialog()
                                txtEvent.Text &= pstrDisplay & vbNewLine
                                ' The note's first dialog always appears. The second appears only
                                ' while paintSpecial(5) is still 0, and the crystal ball (code
                                ' 218) sets it to 1.
                                If paintSpecial(5) = 0 Then
                                    pstrMtitle = "Pondering..."
                                    pstrDisplay = "Abduction? Why were you not been abducted?" & vbNewLine
                                    pstrDisplay &= "What had happened?"
                                    Dim pfrmMessage8 As New frmMessage
                                    pfrmMessage8.ShowDialog()
                                    txtEvent.Text &= pstrDisplay & vbNewLine
                                End If
                                ' Swapping 209 for 210 makes the full reading happen once. Later
                                ' uses of the note log only the short line under code 210.
                                Call REPLACEINVENTORY(209, 210)
                            Case 210
                                txtEvent.Text &= "[Use paper note]" & vbNewLine
                                txtEvent.Text &= "You don't see any usefulness of this paper note that you are carrying with you." & vbNewLine
                            Case 216
                                txtEvent.Text &= "[Wear the gloves]" & vbNewLine
                                txtEvent.Text &= "You wear the gloves on both of your both hands." & vbNewLine
                                ' The gloves toggle in place between 216 and 217, so wearing or
                                ' removing them never frees or fills a slot.
                                Call REPLACEINVENTORY(216, 217)
                                SOUND.WAV("Drop", 0)
                            Case 217
                                txtEvent.Text &= "[Took off the gloves]" & vbNewLine
                                txtEvent.Text &= "You took off the gloves from your both hands." & vbNewLine
                                Call REPLACEINVENTORY(217, 216)
                                SOUND.WAV("Drop", 0)
                            Case 218
                                pstrMtitle = "Shake and Look at the Crystal ball..."
                                pstrDisplay = "From the crystal ball, you see other passengers in the flight but not you!"
                                pstrDisplay &= "Some of them were panic especially those sat near to you. They realise that you had dissappeared and wondering where were you?"
                                pintSound = 12
                                Dim pfrmMessage9 As New frmMessage
                                pfrmMessage9.ShowDialog()
                                txtEvent.Text &= "[Shake and Look at the Crystal ball]" & vbNewLine
                                txtEvent.Text &= pstrDisplay & vbNewLine
                                pstrMtitle = "Looking at crystal ball..."
                                pstrDisplay = "You see that you were the only one asleep and whatever abducted the passenger did not 'see' you as you were in another 'dimension'!?"
                                pstrDisplay &= "You shake your head, could not figure out what had happened, but you must keep moving on to find these passengers or let them find you...!? Or whatever..."
                                Dim pfrmMessage10 As New frmMessage
                                pfrmMessage10.ShowDialog()
                                txtEvent.Text &= pstrDisplay & vbNewLine
                                ' Marking the crystal ball as seen shortens any later reading of
                                ' note 209. Code 218 then becomes 219, so both dialogs play only
                                ' on first use.
                                paintSpecial(5) = 1 'get the crystal ball
                                Call REPLACEINVENTORY(218, 219)
                            Case 219
                                ' Code 219 gives a hint for the current room and is never
                                ' consumed. Most cases test with CHKEXMID whether a puzzle's
                                ' examination entry is still present, and rooms without a case
                                ' show the green face.
                                txtEvent.Text &= "[Shake and Look at the Crystal ball]" & vbNewLine
                                'START OF INFORMATION ON THE CRYSTAL BALL
                                Select Case paintPlayer(14)
                                    Case 3
                                        Call CHKEXMID(3, 535)
                                        If pblnOption Then
                                            txtEvent.Text &= "The crystal ball shows you the sad bird pleading you for its release." & vbNewLine
                                            txtEvent.Text &= "The crystal ball also shows you an iron key hidden somewhere in a wall." & vbNewLine
                                        Else
                                            txtEvent.Text &= "The crystal ball shows nothing at this moment." & vbNewLine
                                        End If
                                    Case 12
                                        ' In room 12 with entry 528 present, the hint depends on
                                        ' whether code 222, the worn gas mask, is carried.
                                        ' Carrying the unworn mask, code 221, gives the choking
                                        ' vision.
                                        Call CHKEXMID(12, 528)
                                        If pblnOption Then
                                            Call CHKINVENTORY(222)
                                            If pblnItem = True Then
                                                txtEvent.Text &= "The crystal ball shows you the happy fairies surrounding you with fragment of broken glasses on the floor." & vbNewLine
                                            Else
                                                txtEvent.Text &= "The crystal ball shows that the purple gas surrounded you and choked you to death!" & vbNewLine
                                            End If
                                        Else
                                            txtEvent.Text &= "There is a face stares back at you from the crystal ball, thats not your face, it is ugly and green!!" & vbNewLine
                                        End If
                                    Case 33
                                        ' While 553 is present the mirror scene has not happened.
                                        ' After it is removed, paintSpecial(13) chooses between
                                        ' the happy and the sad baby.
                                        Call CHKEXMID(33, 553)
                                        If pblnOption Then
                                            txtEvent.Text &= "The crystal ball shows a crying baby appears to plead to you not to break the mirror. " & vbNewLine
                                        Else
                                            If paintSpecial(13) = 1 Then
                                                txtEvent.Text &= "The crystal ball shows a happy baby smiling at you." & vbNewLine
                                            Else
                                                txtEvent.Text &= "There is a face stares back at you from the crystal ball, thats not your face, it is a sad baby!!" & vbNewLine
                                            End If
                                        End If
                                    Case 42
                                        ' Any one of entries 530, 531, 540 or 541 is enough. Each
                                        ' CHKEXMID call overwrites pblnOption, so its result is
                                        ' copied into pblnChecked straight away.
                                        Dim pblnChecked As Boolean
                                        pblnChecked = False
                                        Call CHKEXMID(42, 530)
                                        If pblnOption Then
                                            pblnChecked = True
                                        End If
                                        Call CHKEXMID(42, 531)
                                        If pblnOption Then
                                            pblnChecked = True
                                        End If
                                        Call CHKEXMID(42, 540)
                                        If pblnOption Then
                                            pblnChecked = True
                                        End If
                                        Call CHKEXMID(42, 541)
                                        If pblnOption Then
                                            pblnChecked = True
                                        End If
                                        If pblnChecked Then
                                            txtEvent.Text &= "The crystal ball shows a secret room beyond this room." & vbNewLine
                                        Else
                                            txtEvent.Text &= "The crystal ball shows nothing at this moment." & vbNewLine
                                        End If
                                    Case 50
                                        ' In room 50 the hint appears only while entry 524 is
                                        ' present, the same entry that makes the spade give its
                                        ' closer-look advice.
                                        Call CHKEXMID(50, 524)
                                        If pblnOption Then
                                            txtEvent.Text &= "The crystal ball shows you a thick straw in this hut..." & vbNewLine
                                        Else
                                            txtEvent.Text &= "The crystal ball shows nothing at this moment." & vbNewLine
                                        End If
                                    Case 57
                                        ' pblnStoneHidden starts False and is set if either 515
                                        ' or 516 is present.
                                        Dim pblnStoneHidden As Boolean
                                        Call CHKEXMID(57, 515)
                                        If pblnOption Then
                                            pblnStoneHidden = True
                                        End If
                                        Call CHKEXMID(57, 516)
                                        If pblnOption Then
                                            pblnStoneHidden = True
                                        End If
                                        If pblnStoneHidden Then
                                            txtEvent.Text &= "The crystal ball shows a magnetic stone glowing beneath one of the standing stones." & vbNewLine
                                        Else
                                            txtEvent.Text &= "The crystal ball shows nothing at this moment." & vbNewLine
                                        End If
                                    Case 58
                                        ' Room 58's vision depends only on entry 534 being
                                        ' present.
                                        Call CHKEXMID(58, 534)
                                        If pblnOption Then
                                            txtEvent.Text &= "You see yourself being surrounded by many monsters with the broken gargoyle - definitely not a good sign!" & vbNewLine
                                        Else
                                            txtEvent.Text &= "The crystal ball shows nothing at this moment." & vbNewLine
                                        End If
                                    Case 60
                                        ' Room 60 tests a paintWest value rather than an
                                        ' examination entry.
                                        If paintWest(1, 60) = 213 Then
                                            txtEvent.Text &= "The crystal ball shows something hidden in this room!" & vbNewLine
                                        Else
                                            txtEvent.Text &= "The crystal ball shows nothing at this moment." & vbNewLine
                                        End If
                                    Case 59, 68
                                        ' Rooms 59 and 68 share a hint driven by CHKITEM(200, 69),
                                        ' which reports through pblnItem.
                                        Call CHKITEM(200, 69)
                                        If pblnItem Then
                                            txtEvent.Text &= "The crystal ball shows a glowing magnetic stone in one of the tunnels." & vbNewLine
                                        Else
                                            txtEvent.Text &= "The crystal ball shows nothing at this moment." & vbNewLine
                                        End If
                                    Case 75
                                        txtEvent.Text &= "The crystal ball shows a hut beyond the endless field." & vbNewLine
                                    Case Else
                                        txtEvent.Text &= "There is a face stares back at you from the crystal ball, thats not your face, it is ugly and green!!" & vbNewLine
                                End Select
                                'END OF INFORMATION ON THE CRYSTAL BALL
                            Case 220
                                ' The spade, code 220, is never consumed. Each dig depends on the
                                ' room and on which examination entry is present, so repeated
                                ' digging moves a room through its states one step at a time.
                                Select Case paintPlayer(14)
                                    Case 1
                                        ' In room 1, entry 550 must be present. The dig sets
                                        ' paintDOWN(1, 1) to 32, adds monster 47 and swaps 550 for
                                        ' 551. A second dig there matches no branch and logs
                                        ' nothing.
                                        Call CHKEXMID(1, 550)
                                        If pblnOption Then
                                            pstrMtitle = "Dig the heaps..."
                                            pstrDisplay = "You discovered a hole beneath the heaps!" & vbNewLine
                                            pstrDisplay &= "A rumbling noise is heard at this moment..." & vbNewLine
                                            pintSound = 6
                                            Dim pfrmMessage11 As New frmMessage
                                            pfrmMessage11.ShowDialog()
                                            txtEvent.Text &= "[Dig the heaps]" & vbNewLine
                                            txtEvent.Text &= pstrDisplay & vbNewLine
                                            pstrMtitle = "Eight Headed snake!!"
                                            pstrDisplay = "An Eight-Headed snake suddenly decends from the top of the cave!" & vbNewLine
                                            pstrDisplay &= "The snake looks really strong! You can still escape the snake by jumping into the hole below or retreat outside the cave to the south..." & vbNewLine
                                            pintSound = 9
                                            Dim pfrmMessage12 As New frmMessage
                                            pfrmMessage12.ShowDialog()
                                            txtEvent.Text &= pstrDisplay & vbNewLine
                                            paintDOWN(1, 1) = 32
                                            Call ADDMONSTER(47, 1)
                                            Call REPLACEEXAM(1, 550, 551)
                                            paintPlayer(16) = paintPlayer(16) + 1
                                        End If
                                    Case 3
                                        ' Room 3 steps through entries 536, 537, 538 and then 545.
                                        ' The first dig releases the mud-man, the second calls
                                        ' ADDITEM for 153 and 154, the third for 152, and after
                                        ' that only the emptied message appears.
                                        Call CHKEXMID(3, 536)
                                        If pblnOption Then
                                            pstrMtitle = "Dig the mud from the pond..."
                                            pstrDisplay = "A mud-man cames out of the pond suddenly!!"
                                            pintSound = 10
                                            Dim pfrmMessage13 As New frmMessage
                                            pfrmMessage13.ShowDialog()
                                            txtEvent.Text &= "[Dig out the mud from the pond]" & vbNewLine
                                            txtEvent.Text &= pstrDisplay & vbNewLine
                                            Call ADDMONSTER(18, 3)
                                            Call REPLACEEXAM(3, 536, 537)
                                            paintPlayer(16) = paintPlayer(16) + 1
                                        Else
                                            Call CHKEXMID(3, 537)
                                            If pblnOption Then
                                                txtEvent.Text &= "[Dig out the mud from the pond]" & vbNewLine
                                                txtEvent.Text &= "Wow! you found a strawberry potion and a holy water!!"
                                                SOUND.WAV("Found", 0)
                                                Call ADDITEM(153, 3)
                                                Call ADDITEM(154, 3)
                                                Call REPLACEEXAM(3, 537, 538)
                                                paintPlayer(16) = paintPlayer(16) + 1
                                            Else
                                                Call CHKEXMID(3, 538)
                                                If pblnOption Then
                                                    txtEvent.Text &= "[Dig out the mud from the pond]" & vbNewLine
                                                    txtEvent.Text &= "You found a lemon potion!!" & vbNewLine
                                                    SOUND.WAV("Found", 0)
                                                    Call ADDITEM(152, 3)
                                                    Call REPLACEEXAM(3, 538, 545)
                                                    paintPlayer(16) = paintPlayer(16) + 1
                                                Else
                                                    txtEvent.Text &= "[Dig out the mud from the pond]" & vbNewLine
                                                    txtEvent.Text &= "You emptied the whole mud pond, and there is nothing else left for you to discover!"
                                                    SOUND.WAV("Dig", 0)
                                                End If
                                            End If
                                        End If
                                    Case 50
                                        ' In room 50, entry 524 only gives advice. Digging works
                                        ' once 525 is present, and swapping it for 526 makes the
                                        ' hole a single event.
                                        Call CHKEXMID(50, 524)
                                        If pblnOption Then
                                            txtEvent.Text &= "[Use spade]" & vbNewLine
                                            txtEvent.Text &= "The ground that you are standing on seems to be quite hard." & vbNewLine
                                            txtEvent.Text &= "Perhaps a closer examination would enable you to determine the best spot to dig?" & vbNewLine
                                        Else
                                            Call CHKEXMID(50, 525)
                                            If pblnOption Then
                                                txtEvent.Text &= "[Use spade]" & vbNewLine
                                                txtEvent.Text &= "You start digging the soft ground and very soon you have a big hole - big enough for you to go through." & vbNewLine
                                                Call REPLACEEXAM(50, 525, 526)
                                                ' The new passage is set on both sides: paintDOWN
                                                ' for room 50 and paintUP for room 59 both get 24,
                                                ' and room 50's description becomes 540.
                                                paintDOWN(1, 50) = 24
                                                paintUP(1, 59) = 24
                                                paintRoomDesc2(1, 50) = 540
                                                SOUND.WAV("Dig", 0)
                                                paintPlayer(16) = paintPlayer(16) + 1
                                            Else
                                                txtEvent.Text &= "[Use spade]" & vbNewLine
                                                txtEvent.Text &= "There is nothing else left for you to dig!" & vbNewLine
                                            End If
                                        End If
                                    ' In any room without a case, the spade only logs a fruitless
                                    ' dig.
                                    Case Else
                                        txtEvent.Text &= "[Use spade]" & vbNewLine
                                        txtEvent.Text &= "Dig,dig,dig...You found nothing..." & vbNewLine
                                        SOUND.WAV("Dig", 0)
                                End Select
                            Case 221
                                txtEvent.Text &= "[Wear the Gas mask]" & vbNewLine
                                txtEvent.Text &= "You wear the gas mask on your head." & vbNewLine
                                ' The gas mask toggles in place between 221 and 222. Code 222 is
                                ' what the crystal ball looks for in room 12.
                                Call REPLACEINVENTORY(221, 222)
                                SOUND.WAV("Drop", 0)
                            Case 222
                                txtEvent.Text &= "[Take off the Gas mask]" & vbNewLine
                                txtEvent.Text &= "You take off the gas mask from your head." & vbNewLine
                                Call REPLACEINVENTORY(222, 221)
                                SOUND.WAV("Drop", 0)
                            Case 223
                                Select Case paintPlayer(14)
                                    Case 15
                                        ' In room 15, a monster in slot 2 means at least two are
                                        ' present. The bone is consumed whether or not a dog
                                        ' leaves.
                                        If paintMon(1, 15, 2) <> 0 Then 'if there is a dog inside the room.
                                            txtEvent.Text &= "[Toss the juicy bone to the dogs]" & vbNewLine
                                            txtEvent.Text &= "You toss the juicy bone to the pack of dogs" & vbNewLine
                                            ' With slots 2 and 3 filled, ADDMONSTER moves those
                                            ' monsters to rooms 14 and 6 and their slots are
                                            ' cleared. Only slot 1 is left.
                                            If paintMon(1, 15, 2) <> 0 AndAlso paintMon(1, 15, 3) <> 0 Then
                                                txtEvent.Text &= "One dog grabs the bone and the other follows it and ran off."
                                                txtEvent.Text &= "Now you are left to face the only dog here..." & vbNewLine
                                                Call ADDMONSTER(paintMon(1, 15, 2), 14) 'move the monster at position 2 in room 15 to 14
                                                paintMon(1, 15, 2) = 0 'empty it
                                                Call ADDMONSTER(paintMon(1, 15, 3), 6) 'move the monster at the position 3 in room 15 to 6
                                                paintMon(1, 15, 3) = 0 'empty it
                                                SOUND.WAV("Bark", 0)
                                                paintPlayer(16) = paintPlayer(16) + 1
                                            End If
                                            ' The branch above clears slot 2, so this test fails
                                            ' after it runs, and at most one of the two branches
                                            ' acts. With exactly two dogs, the one in slot 2 goes
                                            ' to room 14.
                                            If paintMon(1, 15, 2) <> 0 AndAlso paintMon(1, 15, 3) = 0 Then
                                                txtEvent.Text &= "One of the dog grabs the bone ran off."
                                                txtEvent.Text &= "Now you are left to face the only dog here..." & vbNewLine
                                                Call ADDMONSTER(paintMon(1, 15, 2), 14)
                                                paintMon(1, 15, 2) = 0
                                                SOUND.WAV("Bark", 0)
                                                paintPlayer(16) = paintPlayer(16) + 1
                                            End If
                                            pblnItemUsed = True
                                        Else
                                            txtEvent.Text &= "[Toss the juicy bone to the dog]" & vbNewLine
                                            ' With one dog or none in room 15, the bone is eaten
                                            ' and nothing moves.
                                            txtEvent.Text &= "You toss the juicy bone to dog, the dog eaten the whole bone and continues looking at you nastily..." & vbNewLine
                                            pblnItemUsed = True
                                            SOUND.WAV("Drop", 0)
                                        End If
                                    ' Outside room 15 the bone is kept.
                                    Case Else
                                        txtEvent.Text &= "[Use juicy bones]" & vbNewLine
                                        txtEvent.Text &= "You are not sure how it can be used here..." & vbNewLine
                                End Select
                            Case 224
                                ' The iron key acts only in room 3. Elsewhere it logs "Nothing
                                ' happens" and is kept.
                                If paintPlayer(14) = 3 Then
                                    Call CHKEXMID(3, 535)
                                    ' With entry 535 present, the bird is freed once. This gives
                                    ' 100 experience, sets paintSpecial(12) = 1 and swaps 535 for
                                    ' 546.
                                    If pblnOption Then
                                        txtEvent.Text &= "[Open the cage with iron key]" & vbNewLine
                                        txtEvent.Text &= "The iron key gradually melts in front of you when it is attached to the keyhole..." & vbNewLine
                                        txtEvent.Text &= "When it is fully melted, the cage opened itself and the bird came out of the cage and fly happily as if thanking you for your good deed!!" & vbNewLine
                                        txtEvent.Text &= "You feel good (+100 exp.pt.)"
                                        Call ADDEXP(100) 'freed the bird
                                        pblnItemUsed = True
                                        SOUND.WAV("Bird", 0)
                                        paintSpecial(12) = 1 'bird is freed
                                        paintPlayer(16) = paintPlayer(16) + 1
                                        Call REPLACEEXAM(3, 535, 546)
                                        pblnItemUsed = True
                                    End If
                                    ' A separate test on entry 547 also consumes the key, with a
                                    ' different message.
                                    Call CHKEXMID(3, 547)
                                    If pblnOption Then
                                        txtEvent.Text &= "[Open the broken cage with iron key]" & vbNewLine
                                        txtEvent.Text &= "The iron key gradually melts in front of you when it is attached to the keyhole..." & vbNewLine
                                        txtEvent.Text &= "The iron key is nowhere to be seen now, leaving behind the broken cage." & vbNewLine
                                        pblnItemUsed = True
                                    End If
                                Else
                                    txtEvent.Text &= "[Use iron key]" & vbNewLine
                                    txtEvent.Text &= "Nothing happens..." & vbNewLine
                                End If
                            Case 225
                                ' Ammunition (225) is refused while a loaded gun, code 105, is
                                ' carried. Only an empty gun, code 106, is turned back into 105;
                                ' the burst counter is reset and the ammunition consumed.
                                Call CHKINVENTORY(105)
                                If pblnItem = True Then
                                    txtEvent.Text &= "[Reload the machine gun with ammunition]" & vbNewLine
                                    txtEvent.Text &= "It is better to finished off existing ammunition first before you reload." & vbNewLine
                                Else
                                    Call CHKINVENTORY(106)
                                    If pblnItem = True Then
                                        txtEvent.Text &= "[Reload the machine gun with ammunition]" & vbNewLine
                                        txtEvent.Text &= "You reload the machine gun you are holding with the ammunition..." & vbNewLine
                                        Call REPLACEINVENTORY(106, 105)
                                        ' Resetting paintSpecial(7) lets the sixth-burst test in
                                        ' the machine gun branch trigger again.
                                        paintSpecial(7) = 0
                                        pblnItemUsed = True
                                        SOUND.WAV("UseArmour", 0)
                                    Else
                                        txtEvent.Text &= "[Use the machine gun with ammunition]" & vbNewLine
                                        txtEvent.Text &= "You need an empty machine gun to reload it with ammunition!" & vbNewLine
                                    End If
                                End If
                            Case 226
                                ' The cartridge (226) works only on the empty hand gun, code 101.
                                ' It restores code 100, resets the shot counter and is consumed.
                                Call CHKINVENTORY(101)
                                If pblnItem = True Then
                                    txtEvent.Text &= "[Replace short hand gun catridge]" & vbNewLine
                                    txtEvent.Text &= "You reload the short hand gun with the new catridge. Now It has 6 shots left." & vbNewLine
                                    Call REPLACEINVENTORY(101, 100)
                                    paintSpecial(9) = 0
                                    pblnItemUsed = True
                                    SOUND.WAV("UseArmour", 0)
                                Else
                                    txtEvent.Text &= "[Replace short hand gun catridge]" & vbNewLine
                                    ' A counter of 5 means one shot remains before the gun empties
                                    ' at 6. Lower counts get the general message.
                                    If paintSpecial(9) <= 4 Then
                                        txtEvent.Text &= "Your hand gun still has some bullets left. Finished it first." & vbNewLine
                                    Else
                                        txtEvent.Text &= "Your hand gun still has one bullet left. Finished it first." & vbNewLine
                                    End If
                                End If
                        End Select
                End Select
        End Select

        ' Consumed items are removed with the same compaction the weapon and armour branches use.
        ' Those branches never set pblnItemUsed, because they already removed or swapped the item.
        If pblnItemUsed Then 'If you used the normal items...
            paintPlayer(pintWhich + 19) = 0 'transfer weapon to BERMUDA triangle if used up
            pintStocknum = pintWhich
            Do Until pintStocknum = 15 'rearrange inventory 20 items
                paintPlayer(pintStocknum + 19) = paintPlayer(pintStocknum + 20)
                pintStocknum = pintStocknum + 1
            Loop
            ' This clears the last slot after the shift, as in the weapon and armour branches.
            paintPlayer(34) = 0
        End If

        ' The sweep checks monster slots 1 to 8 of the current room. It stops at the first empty
        ' slot, or at once when mblnNewRoom is set.
        pintMonster = 1
        Do
            If mblnNewRoom Then Exit Do
            If paintMon(paintPlayer(15), paintPlayer(14), pintMonster) = 0 Then Exit Do
            ' A monster at or below zero hit points is passed to MONSTERDEAD through
            ' mintMonSelected.
            If paintCMon(pintMonster) <= 0 Then
                mintMonSelected = pintMonster
                Call MONSTERDEAD()
                ' Stepping back one before the increment makes the next pass test the same slot
                ' again, so whatever occupies it after MONSTERDEAD is checked too. Example: slot 2
                ' dies, pintMonster goes 2, 1, 2, and slot 2 is tested again.
                pintMonster = pintMonster - 1
            End If
            pintMonster = pintMonster + 1
        Loop Until pintMonster = 9
        ' The display is refreshed once here for every path that did not exit early.
        Call UPDATEDISPLAY()
    End Sub
#End Region

End Class
