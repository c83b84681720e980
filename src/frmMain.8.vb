' Handles the player's Break command. It first counts a move, then scans the exits, the room
' items, the examinable entries and the player's slots at the location held in paintPlayer(15) and
' paintPlayer(14) for any code that paintDirectBreak or paintItemBreak flags with 1. It stops
' early if nothing qualifies or if the first monster slot there is occupied. TABULATEITEM(3) then
' lets the player choose, and pintResponse indexes paintTempItemtype and paintTempItem; the type
' code selects one of four Select blocks, whose cases write text, play sounds, rewrite world
' arrays, add monsters or end the game. pblnContinue records whether anything changed and chooses
' between UPDATEDISPLAY and SCROLLTXTEVENT at the end.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing; all input and output go through form-level arrays,
    ''' flags and txtEvent.
    ''' </summary>
    Public Sub BREAKITEM()
        ' Set True as soon as any scan below finds a breakable code; it is never reset inside the
        ' method, so one hit is enough.
        Dim blnHasItemAvailable As Boolean
        Dim counter As Integer
        ' True only when a case changed game state or ended the game; it decides at the end
        ' between a full UPDATEDISPLAY and a plain scroll.
        Dim pblnContinue As Boolean


        'Check if there is something to be broken.
        pintMove += 1
        ' The move counter has already been bumped above, so even a refused or cancelled break
        ' costs a move. All twelve exit checks run with no early exit, and any exit code whose
        ' paintDirectBreak entry is 1 counts.
        If paintDirectBreak(paintNorth(paintPlayer(15), paintPlayer(14))) = 1 Then blnHasItemAvailable = True
        If paintDirectBreak(paintSouth(paintPlayer(15), paintPlayer(14))) = 1 Then blnHasItemAvailable = True
        If paintDirectBreak(paintEast(paintPlayer(15), paintPlayer(14))) = 1 Then blnHasItemAvailable = True
        If paintDirectBreak(paintWest(paintPlayer(15), paintPlayer(14))) = 1 Then blnHasItemAvailable = True
        If paintDirectBreak(paintNW(paintPlayer(15), paintPlayer(14))) = 1 Then blnHasItemAvailable = True
        If paintDirectBreak(paintNE(paintPlayer(15), paintPlayer(14))) = 1 Then blnHasItemAvailable = True
        If paintDirectBreak(paintSW(paintPlayer(15), paintPlayer(14))) = 1 Then blnHasItemAvailable = True
        If paintDirectBreak(paintSE(paintPlayer(15), paintPlayer(14))) = 1 Then blnHasItemAvailable = True
        If paintDirectBreak(paintUP(paintPlayer(15), paintPlayer(14))) = 1 Then blnHasItemAvailable = True
        If paintDirectBreak(paintDOWN(paintPlayer(15), paintPlayer(14))) = 1 Then blnHasItemAvailable = True
        If paintDirectBreak(paintIN(paintPlayer(15), paintPlayer(14))) = 1 Then blnHasItemAvailable = True
        If paintDirectBreak(paintOUT(paintPlayer(15), paintPlayer(14))) = 1 Then blnHasItemAvailable = True

        ' Room items are packed from slot 1 and a 0 ends the list, so later slots are never read.
        ' Example: items in slots 1 and 2 with slot 3 zero mean only two paintItemBreak lookups.
        For counter = 1 To 30 'Item which can be seen in the room can be broken
            If paintRoomItem(paintPlayer(15), paintPlayer(14), counter) = 0 Then Exit For
            If paintItemBreak(paintRoomItem(paintPlayer(15), paintPlayer(14), counter)) = 1 Then blnHasItemAvailable = True
        Next

        ' Same zero-terminated scan over the five examinable slots, checked against the same
        ' paintItemBreak table as items.
        For counter = 1 To 5 'Examine of the room thing which can break
            If paintRoomExam(paintPlayer(15), paintPlayer(14), counter) = 0 Then Exit For
            If paintItemBreak(paintRoomExam(paintPlayer(15), paintPlayer(14), counter)) = 1 Then blnHasItemAvailable = True
        Next

        ' Slots 20 to 34 of paintPlayer are scanned the same way, so a 0 in slot 20 skips all
        ' fifteen.
        For counter = 20 To 34 'Player's equipment and weapon
            If paintPlayer(counter) = 0 Then Exit For
            If paintItemBreak(paintPlayer(counter)) = 1 Then blnHasItemAvailable = True
        Next

        ' Refuses before any chooser is shown; nothing else changes except the move already
        ' counted.
        If blnHasItemAvailable = False Then
            'If there is nothing to break in the room
            txtEvent.Text += "[Break ...]" & vbCrLf
            txtEvent.Text += "There is nothing for you to break here." & vbCrLf
            SCROLLTXTEVENT()
            Exit Sub
        End If

        ' A non-zero first monster slot blocks the break even though breakable things exist. Only
        ' this refusal bumps mintEventLine and calls UPDATEDISPLAY; the other early exits only
        ' scroll.
        If paintMon(paintPlayer(15), paintPlayer(14), 1) <> 0 Then
            'if there is a monster preventing the player from breaking, means the monster survive the player's attack
            txtEvent.Text += "[Break ...]" & vbCrLf
            txtEvent.Text += "The monster blocked the way..." & vbCrLf
            txtEvent.Text += pstrPlayername & " could not break any item in this place!" & vbCrLf
            mintEventLine += 2
            UPDATEDISPLAY()
            Exit Sub
        End If

        ' The code below treats pintResponse 0 as a cancel and any other value as an index into
        ' paintTempItemtype and paintTempItem, as filled for this call.
        TABULATEITEM(3)
        If pintResponse = 0 Then
            'No break
            txtEvent.Text += "[Break ...]" & vbCrLf
            txtEvent.Text += "You decided not to break anything at the moment..." & vbCrLf
            SCROLLTXTEVENT()
            Exit Sub
        End If

        ' Reset before dispatch, so a case that only prints a message, or a code no case matches,
        ' ends with a scroll and no redraw.
        pblnContinue = False

        'Then goes to break if there is anything available
        If paintTempItemtype(pintResponse) = 1 Then
            ' Type 1 entries are matched against the same codes this method writes into
            ' paintNorth, paintDOWN and paintUP, so they stand for exits rather than objects.
            Select Case paintTempItem(pintResponse)
                ' Door codes 2 to 5 cannot be broken; only text and a sound result, so
                ' pblnContinue stays False.
                Case 2, 3 'Break emergency exit doors
                    txtEvent.Text += "[Break Emergency Exit door]" & vbCrLf
                    txtEvent.Text += "You could not break the door." & vbCrLf
                    SOUND.WAV("BreakWhack", 0)
                Case 4, 5 'Break metal doors
                    txtEvent.Text += "[Break metal door]" & vbCrLf
                    txtEvent.Text += "You could not break the door." & vbCrLf
                    SOUND.WAV("BreakWhack", 0)
                ' The hut codes 15 here and 523 under type 3 only give a hint and play no sound.
                Case 15 'Break a hut
                    txtEvent.Text += "[Break the Hut]" & vbCrLf
                    txtEvent.Text += "Trying to tear down the hut? There may be some secrets hidden within it that you might be interested..." & vbCrLf
                Case 16 'Break a flowing river
                    txtEvent.Text += "[Hit on the flowing river]" & vbCrLf
                    txtEvent.Text += "You merely create some water splashes." & vbCrLf
                    SOUND.WAV("Splash", 0)
                Case 23 'Break stone Door
                    txtEvent.Text += "[Break stone door]" & vbCrLf
                    txtEvent.Text += "It is still solidly stood there. May be there are is other way to open the door?" & vbCrLf
                    SOUND.WAV("BreakWhack", 0)
                Case 24, 25 'Break Trapdoor
                    ' The trapdoor breaks only at location 50; anywhere else this case prints
                    ' nothing and leaves pblnContinue False. On success, the down exit of 50
                    ' becomes 26 and the up exit of 59 becomes 27, so both sides of the opening
                    ' change together.
                    If paintPlayer(14) = 50 Then
                        txtEvent.Text += "[Break wooden trapdoor]" & vbCrLf
                        txtEvent.Text += "You break the trapdoor with ease." & vbCrLf
                        paintDOWN(1, 50) = 26
                        paintUP(1, 59) = 27
                        pblnContinue = True
                        SOUND.WAV("BreakHard", 0)
                    End If
                Case 28, 29 ' break wooden doors
                    txtEvent.Text += "[Break wooden door]" & vbCrLf
                    txtEvent.Text += "You break the wooden door with ease." & vbCrLf
                    ' REPLACEDOOR receives only the new code, 30; which exit it rewrites is left
                    ' to that routine.
                    REPLACEDOOR(30)
                    pblnContinue = True
                    SOUND.WAV("BreakHard", 0)

                    ' At location 61, breaking the wooden door also switches the second
                    ' description to 549.
                    If paintPlayer(14) = 61 Then paintRoomDesc2(1, 61) = 549
                Case 34 'break Endless feild
                    txtEvent.Text += "[Break 'Endless field']" & vbCrLf
                    txtEvent.Text += "That direction is actually protected by a strange force field. It is lucky that you don't get yourself electrocuted!" & vbCrLf
                    SOUND.WAV("Electrocute", 0)
                Case 203 'Break the tall stone
                    txtEvent.Text += "[Break tall stones]" & vbCrLf
                    txtEvent.Text += "You could not break any of the stones here, they are too solid." & vbCrLf
                    SOUND.WAV("BreakWhack", 0)
                Case 206 'Break thick bush
                    txtEvent.Text += "[Break the thick bush]" & vbCrLf
                    txtEvent.Text += "You hack through the thick bush and find a cave entrance which is blocked by a stone door!!" & vbCrLf
                    ' Sets the north exit of location 10 to code 23, which is the stone door case
                    ' above, so another break there only reports that the door stands firm.
                    ' paintPlayer(16) rises by one here, as it does for the chest, the inscribed
                    ' stone, the rack and the glass container.
                    paintNorth(1, 10) = 23
                    pblnContinue = True
                    SOUND.WAV("BreakSoft", 0)
                    paintPlayer(16) += 1
                Case 208, 209 'Break the cave wall
                    txtEvent.Text += "[Break the cave wall]" & vbCrLf
                    txtEvent.Text += "Trying as hard as you could, you could not break the wall." & vbCrLf
                    SOUND.WAV("BreakWhack", 0)
                Case 210 'Break wooden wall
                    ' Fatal outcome: the text goes to pstrGameover instead of txtEvent,
                    ' pblnGameover is raised, and pintSound 4 is set instead of calling SOUND.WAV.
                    ' pblnContinue sends the end of the method down the UPDATEDISPLAY path.
                    pstrGameover = "[Break Wooden wall]" & vbCrLf
                    pstrGameover += "Aaarrgh...The unstable structure of this hut suddenly collapse and buried you alive!!" & vbCrLf
                    pblnGameover = True
                    pblnContinue = True
                    pintSound = 4
            End Select
        End If

        ' Type 2 cases act through REPLACEITEM and REMOVEITEM with a location, so they handle
        ' entries tied to a location. Codes 202 to 204, 209, 210, 218 and 219 appear again under
        ' type 4 for carried copies.
        If paintTempItemtype(pintResponse) = 2 Then
            Select Case paintTempItem(pintResponse)
                Case 202, 203, 204  'First aid box
                    txtEvent.Text += "[Break First aid kit]" & vbCrLf
                    txtEvent.Text += "It is broken down into useless junk now." & vbCrLf
                    ' Each of the three first aid codes becomes 205 at the player's location in
                    ' one step.
                    REPLACEITEM(paintTempItem(pintResponse), 205, paintPlayer(14))
                    SOUND.WAV("BreakSoft", 0)
                    pblnContinue = True
                Case 209 'Paper Note
                    txtEvent.Text += "[Tear paper note]" & vbCrLf
                    txtEvent.Text += "You tear the paper note into pieces without reading it..." & vbCrLf
                    pblnContinue = True
                    REMOVEITEM(209, paintPlayer(14))
                    SOUND.WAV("BreakTear", 0)
                Case 210 'Paper Note
                    txtEvent.Text += "[Tear paper note]" & vbCrLf
                    txtEvent.Text += "You tear the paper note into pieces..." & vbCrLf
                    pblnContinue = True
                    REMOVEITEM(210, paintPlayer(14))
                    SOUND.WAV("BreakTear", 0)
                Case 212, 213, 214 'break the heavy chest
                    txtEvent.Text += "[Break the heavy chest]" & vbCrLf
                    txtEvent.Text += "You reduce the heavy chest into a useless pile of woods..." & vbCrLf
                    txtEvent.Text += "Then you find a Silver sword lying beneath the pile of wood!!!" & vbCrLf
                    ' Both calls name location 64 explicitly; the new item 2 is added before the
                    ' chest code is replaced by 215.
                    ADDITEM(2, 64)
                    REPLACEITEM(paintTempItem(pintResponse), 215, 64)
                    pblnContinue = True
                    SOUND.WAV("BreakHard", 0)
                    paintPlayer(16) += 1
                ' The crystal ball cases change nothing, so only a scroll follows.
                Case 218, 219 'break crystal ball
                    txtEvent.Text += "[Break the crystal ball]" & vbCrLf
                    txtEvent.Text += "You try to break the crystal ball but unsuccessful, it is too solid!" & vbCrLf
                    txtEvent.Text += "(Anyway why do you want to break such an useful item?)" & vbCrLf
                    SOUND.WAV("BreakGlass", 0)
            End Select
        End If

        ' Type 3 cases work through REPLACEEXAM, REMOVEEXAM and the option lists, so they act on
        ' the examinable entries scanned by the second loop. Several cases swap the entry's code
        ' so that a second break hits a different, harmless case.
        If paintTempItemtype(pintResponse) = 3 Then
            Select Case paintTempItem(pintResponse)
                Case 500, 501, 507, 508 'Passanger seats
                    txtEvent.Text += "[Break passenger seats]" & vbCrLf
                    txtEvent.Text += "They are securely bolted on the airplane, you could neither break it nor move it." & vbCrLf
                    SOUND.WAV("BreakWhack", 0)
                Case 509 'Control Panel
                    ' Electrocution ends the game the same way as the wooden wall, but with
                    ' pintSound 3.
                    pstrGameover = "[Break Control Panel]" & vbCrLf
                    pstrGameover += "You get yourself electrocuted!! Aarrrgh..." & vbCrLf
                    pblnGameover = True
                    pintSound = 3
                    pblnContinue = True
                Case 510, 511
                    txtEvent.Text += "[Break pilot seat]" & vbCrLf
                    txtEvent.Text += "You whack the pilot seat hard but nothing happened!" & vbCrLf
                    SOUND.WAV("BreakWhack", 0)
                Case 512, 513 'Brak Tree
                    txtEvent.Text += "[Break the brak tree]" & vbCrLf
                    txtEvent.Text += "Too tough! You could not break it!" & vbCrLf
                    SOUND.WAV("BreakWhack", 0)
                Case 515 'Break the standing stones
                    txtEvent.Text += "[Break standing stones]" & vbCrLf
                    txtEvent.Text += "You whack the one of the stones hard but nothing happened!" & vbCrLf
                    txtEvent.Text += "Hmmm...Are all of them really that tough? Perhaps you need a closer examination..." & vbCrLf
                    SOUND.WAV("BreakWhack", 0)
                Case 516 'break the stone with inscription
                    txtEvent.Text += "[Break standing stones]" & vbCrLf
                    txtEvent.Text += "You break the stone with inscription into pieces!!" & vbCrLf
                    txtEvent.Text += "You find a magnetic stone amongst the broken stones!!" & vbCrLf
                    ' The inscribed stone 516 becomes plain stone 518, which the next case only
                    ' whacks. Entry 517 is removed from location 57 before item 200 is dropped
                    ' there.
                    REPLACEEXAM(57, 516, 518)
                    REMOVEEXAM(57, 517)
                    ADDITEM(200, 57)
                    pblnContinue = True
                    SOUND.WAV("BreakHard", 0)
                    paintPlayer(16) += 1
                Case 518 'break the standing stone
                    txtEvent.Text += "[Break standing stones]" & vbCrLf
                    txtEvent.Text += "You whack the one of the stone hard but nothing happened!" & vbCrLf
                    SOUND.WAV("BreakWhack", 0)
                Case 519 'Break small log
                    ' CHKOPTIONID answers through pblnOption. Option 7 or option 8 at location 73
                    ' means the creature is still inside: either branch spawns monster 9, removes
                    ' both options and turns options 9, 10 and 11 into 12. Exit Select stops the
                    ' second check and the fallback from running after a success.
                    CHKOPTIONID(73, 7)
                    If pblnOption = True Then
                        txtEvent.Text += "[Break the log]" & vbCrLf
                        txtEvent.Text += "You break the log with great force." & vbCrLf
                        txtEvent.Text += "An ugly green slimy monster which is slightly hurt comes out from the broken log." & vbCrLf
                        ADDMONSTER(9, 73)
                        REPLACEEXAM(73, 519, 520)
                        REMOVEOPTIONID(73, 7)
                        REMOVEOPTIONID(73, 8)
                        REPLACEOPTIONID(73, 9, 12)
                        REPLACEOPTIONID(73, 10, 12)
                        REPLACEOPTIONID(73, 11, 12)
                        ' Second description 537 for location 73 is set on all three paths through
                        ' this case.
                        paintRoomDesc2(1, 73) = 537
                        pblnContinue = True
                        SOUND.WAV("BreakHard", 0)
                        Exit Select
                    End If
                    CHKOPTIONID(73, 8)
                    If pblnOption = True Then
                        txtEvent.Text += "[Break the logs]" & vbCrLf
                        txtEvent.Text += "You break the logs with great force." & vbCrLf
                        txtEvent.Text += "An ugly green slimy monster which is slightly hurt comes out from the broken log." & vbCrLf
                        ADDMONSTER(9, 73)
                        REPLACEEXAM(73, 519, 520)
                        REMOVEOPTIONID(73, 7)
                        REMOVEOPTIONID(73, 8)
                        REPLACEOPTIONID(73, 9, 12)
                        REPLACEOPTIONID(73, 10, 12)
                        REPLACEOPTIONID(73, 11, 12)
                        paintRoomDesc2(1, 73) = 537
                        pblnContinue = True
                        SOUND.WAV("BreakHard", 0)
                        Exit Select
                    End If
                    ' With neither option present, no monster appears; only the entry, option 11
                    ' (which becomes 13) and the description change.
                    txtEvent.Text += "[Break the logs]" & vbCrLf
                    txtEvent.Text += "You break the logs with great force." & vbCrLf
                    REPLACEEXAM(73, 519, 520)
                    REPLACEOPTIONID(73, 11, 13)
                    paintRoomDesc2(1, 73) = 537
                    pblnContinue = True
                    SOUND.WAV("BreakHard", 0)
                Case 523 'Break a hut
                    txtEvent.Text += "[Break the Hut]" & vbCrLf
                    txtEvent.Text += "Trying to tear down the hut? There may be some secrets hidden within it that you might be interested..." & vbCrLf
                Case 528 'Break the glass contianer containing weapon and enemy inside
                    ' CHKINVENTORY answers through pblnItem. Only item 222 protects the player
                    ' here; holding 221 still ends the game and just appends a hint to the game
                    ' over text.
                    CHKINVENTORY(222)
                    If pblnItem = True Then
                        pstrDisplay = "You broke the glass container with ease. The purple gas rushes out from the container and covers your head." & vbCrLf
                        pstrDisplay += "Your gas mask prevented you from chocking to death..."
                        pstrMtitle = "Break the glass container..."
                        pintSound = 7
                        ' pstrDisplay, pstrMtitle and pintSound are set before each ShowDialog,
                        ' and pstrDisplay is copied to txtEvent after the dialog returns. The
                        ' second dialog reuses the same variables, so the first text must be
                        ' logged before they are overwritten.
                        Dim frmMsg3 As New frmMessage
                        frmMsg3.ShowDialog()
                        txtEvent.Text += pstrDisplay & vbCrLf

                        pstrMtitle = "Faries to the rescue!!!"
                        pstrDisplay = "The grateful faries sprinkle some magical dust on you and clear the purple gas lingering around your head..."
                        pstrDisplay += "Before you realise what is happening, the gas is gone and the fairies are nowhere to be seen. "
                        pstrDisplay += "Your mind feels very fresh, possibly as a result of the positive effect of magical dust. (+200ExpPt.,+2 Intelligence,dexterity and strength point)"
                        pintSound = 6
                        Dim frmMsg4 As New frmMessage
                        frmMsg4.ShowDialog()
                        txtEvent.Text += pstrDisplay & vbCrLf
                        ' Adds 200 experience through ADDEXP and +2 to paintPlayer slots 11, 12
                        ' and 13, raising the three matching increase flags, as the dialog text
                        ' announces.
                        ADDEXP(200)
                        paintPlayer(11) += 2
                        paintPlayer(12) += 2
                        paintPlayer(13) += 2
                        pblnStrgIncrease = True
                        pblnDexIncrease = True
                        pblnIntelIncrease = True

                        ' Entry 528 becomes 527 at location 12, so the container cannot be broken
                        ' twice, and paintSpecial(14) is set to 1 to mark the event.
                        REPLACEEXAM(12, 528, 527)
                        paintRoomDesc2(1, 12) = 541
                        paintSpecial(14) = 1
                        pblnContinue = True
                        paintPlayer(16) += 1
                    Else
                        pstrGameover = "[Break the Glass Container]" & vbCrLf
                        pstrGameover += "The purple gas coming out from the container immediately covers your head and you are chocked to death..." & vbCrLf
                        CHKINVENTORY(221)
                        pintSound = 7
                        If pblnItem = True Then pstrGameover += "Why are you merely holding the gas mask? You should wear it!" & vbCrLf
                        pblnGameover = True
                        pblnContinue = True
                        pintSound = 4
                    End If
                ' All three painting codes become 541 at location 42. Case 541 answers with
                ' Nothing happened, so this dialog plays once per painting entry.
                Case 530, 531, 540 'Break pale paintings on the wall
                    txtEvent.Text += "[Break the pale paintings on the wall]" & vbCrLf
                    pstrDisplay = "You whack the faces with your weapon..." & vbCrLf
                    pstrDisplay += "You kick the faces..." & vbCrLf
                    pstrDisplay += "You smack on the faces of paintings..."
                    pstrMtitle = "Break pale paintings on the wall..."
                    pintSound = 5
                    Dim frmMsg5 As New frmMessage
                    frmMsg5.ShowDialog()
                    txtEvent.Text += pstrDisplay & vbCrLf
                    REPLACEEXAM(42, paintTempItem(pintResponse), 541)
                    pblnContinue = True
                Case 533 'Find a hidden door in north
                    txtEvent.Text += "[Break the rack]" & vbCrLf
                    SOUND.WAV("BreakHard", 0)
                    ' Option 21 at location 67 decides whether the rack still holds weapons. If it
                    ' does, items 105, 3, 100 and 104 drop at 67 and paintPlayer(16) rises by 2;
                    ' otherwise it rises by 1. Either way the north exit of 67 becomes 29, a
                    ' wooden door that type 1 case 28/29 can then break.
                    CHKOPTIONID(67, 21)
                    If pblnOption = True Then
                        txtEvent.Text += "The weapons on the rack falls out as you break the whole rack." & vbCrLf
                        txtEvent.Text += "You discover a closed wooden door (previously covered by the rack) to the north!" & vbCrLf
                        ADDITEM(105, 67)
                        ADDITEM(3, 67)
                        ADDITEM(100, 67)
                        ADDITEM(104, 67)
                        paintPlayer(16) += 2
                    Else
                        txtEvent.Text += "You break the rack into pieces and discover a closed wood door to the north!" & vbCrLf
                        paintPlayer(16) += 1
                    End If
                    paintNorth(1, 67) = 29
                    ' Location 67 gets description 558 and loses rack entry 533, so the rack
                    ' cannot be broken again.
                    paintRoomDesc2(1, 67) = 558
                    REMOVEEXAM(67, 533)
                    pblnContinue = True
                Case 534 'Stone Gargoyle
                    txtEvent.Text += "[Break the stone gargoyle]" & vbCrLf
                    pstrDisplay = "You break the stone gargoyle with ease, it is soon reduced into fragments of stone." & vbCrLf
                    pstrMtitle = "Breaking the stone gargoyle..."
                    pintSound = 5
                    Dim frmMsg6 As New frmMessage
                    frmMsg6.ShowDialog()
                    txtEvent.Text += pstrDisplay & vbCrLf
                    pstrDisplay = "A sudden rush of sense of evil fills the place..." & vbCrLf
                    pstrMtitle = "..."
                    pintSound = 9
                    Dim frmMsg7 As New frmMessage
                    frmMsg7.ShowDialog()
                    txtEvent.Text += pstrDisplay & vbCrLf

                    ' The gargoyle is removed from location 58 before monsters are spread. The
                    ' four loops below each add two monsters, to locations 50, 59, 69 and 49 in
                    ' that order, for eight in all.
                    REMOVEEXAM(58, 534)
                    paintRoomDesc2(1, 58) = 569
                    Dim objRandom As New RandomGenerator
                    Dim intMonster As Integer
                    objRandom.GenerateValue(1, 16)
                    Dim pintTemp1 As Integer
                    For pintTemp1 = 1 To 2
                        ' Rejection loop: a draw of 4, 9 or 47 falls into the empty case and is
                        ' drawn again, while any other value is added and ends the Do. Example:
                        ' draws of 9 then 12 add monster 12 to location 50 once.
                        Do
                            objRandom.GenerateValue(3, 47)
                            intMonster = objRandom.randomValue
                            Select Case intMonster
                                Case 4, 9, 47
                                Case Else
                                    ADDMONSTER(intMonster, 50)
                                    Exit Do
                            End Select
                        Loop
                    Next pintTemp1
                    ' Same draw and rejection as above, but each loop passes its own upper
                    ' argument to GenerateValue: 47, 67, 59 and 68 in turn.
                    For pintTemp1 = 1 To 2
                        Do
                            objRandom.GenerateValue(3, 67)
                            intMonster = objRandom.randomValue
                            Select Case intMonster
                                Case 4, 9, 47
                                Case Else
                                    ADDMONSTER(intMonster, 59)
                                    Exit Do
                            End Select
                        Loop
                    Next pintTemp1
                    For pintTemp1 = 1 To 2
                        Do
                            objRandom.GenerateValue(3, 59)
                            intMonster = objRandom.randomValue
                            Select Case intMonster
                                Case 4, 9, 47
                                Case Else
                                    ADDMONSTER(intMonster, 69)
                                    Exit Do
                            End Select
                        Loop
                    Next pintTemp1
                    For pintTemp1 = 1 To 2
                        Do
                            objRandom.GenerateValue(3, 68)
                            intMonster = objRandom.randomValue
                            Select Case intMonster
                                Case 4, 9, 47
                                Case Else
                                    ADDMONSTER(intMonster, 49)
                                    Exit Do
                            End Select
                        Loop
                    Next pintTemp1
                    pblnContinue = True
                Case 535 'Break the poultry cage in room
                    txtEvent.Text += "[Break the cage]" & vbCrLf
                    txtEvent.Text += "You break the cage, killing the bird within it..." & vbCrLf
                    ' Both cage codes, 535 and 546, at location 3 become 547; only the text
                    ' differs between them.
                    REPLACEEXAM(3, 535, 547)
                    pblnContinue = True
                    SOUND.WAV("BreakSoft", 0)
                Case 546
                    txtEvent.Text += "[Break the cage]" & vbCrLf
                    txtEvent.Text += "You break the cage with great force..." & vbCrLf
                    REPLACEEXAM(3, 546, 547)
                    pblnContinue = True
                    SOUND.WAV("BreakSoft", 0)
                Case 541 'Paintings
                    txtEvent.Text += "[Break the pale paintings on the wall]" & vbCrLf
                    txtEvent.Text += "Nothing happened." & vbCrLf
                    SOUND.WAV("BreakWhack", 0)
                Case 542 'Paintings
                    txtEvent.Text += "[Break the pale paintings on the wall]" & vbCrLf
                    pstrMtitle = "Break the pale paintings on the wall"
                    pstrDisplay = "You whack the faces with your weapon..." & vbCrLf
                    pstrDisplay += "A monster suddenly appears!!! Better be careful that your heart is not ''stolen'' by the monster!"
                    pintSound = 5
                    Dim frmMsg8 As New frmMessage
                    frmMsg8.ShowDialog()
                    txtEvent.Text += pstrDisplay & vbCrLf

                    pblnContinue = True
                    ' Monster 14 appears at location 42 and entry 542 becomes 543, which the next
                    ' case answers with Nothing happened.
                    ADDMONSTER(14, 42)
                    REPLACEEXAM(42, 542, 543)
                    pblnContinue = True
                Case 543
                    txtEvent.Text += "[Break the pale paintings on the wall]" & vbCrLf
                    txtEvent.Text += "Nothing happened." & vbCrLf
                    SOUND.WAV("BreakWhack", 0)
                Case 548, 549 'Control Panel
                    txtEvent.Text += "[Break the huge control panel]" & vbCrLf
                    ' paintSpecial(11) makes the monster release a one-time event. The first break
                    ' sets it to 1 and adds two monsters each to locations 1, 10, 19 and 28; later
                    ' breaks only print Nothing happened. pblnContinue is not set in this case, so
                    ' even the spawning break ends with a scroll.
                    If paintSpecial(11) >= 1 Then
                        txtEvent.Text += "Nothing happened." & vbCrLf
                    Else
                        paintSpecial(11) += 1
                        txtEvent.Text += "You are lucky not to get yourself electrocuted. You heard some noises of movement of creature above you..." & vbCrLf
                        Dim objRandom As New RandomGenerator
                        Dim intMonster As Integer
                        objRandom.GenerateValue(1, 16)
                        Dim pintTemp1 As Integer
                        For pintTemp1 = 1 To 2
                            ' Every loop in this branch draws with the same arguments, 3 and 47,
                            ' and rejects 4, 9 and 47 as in the gargoyle case.
                            Do
                                objRandom.GenerateValue(3, 47)
                                intMonster = objRandom.randomValue
                                Select Case intMonster
                                    Case 4, 9, 47
                                    Case Else
                                        ADDMONSTER(intMonster, 1)
                                        Exit Do
                                End Select
                            Loop
                        Next pintTemp1
                        For pintTemp1 = 1 To 2
                            Do
                                objRandom.GenerateValue(3, 47)
                                intMonster = objRandom.randomValue
                                Select Case intMonster
                                    Case 4, 9, 47
                                    Case Else
                                        ADDMONSTER(intMonster, 10)
                                        Exit Do
                                End Select
                            Loop
                        Next pintTemp1
                        For pintTemp1 = 1 To 2
                            Do
                                objRandom.GenerateValue(3, 47)
                                intMonster = objRandom.randomValue
                                Select Case intMonster
                                    Case 4, 9, 47
                                    Case Else
                                        ADDMONSTER(intMonster, 19)
                                        Exit Do
                                End Select
                            Loop
                        Next pintTemp1
                        For pintTemp1 = 1 To 2
                            Do
                                objRandom.GenerateValue(3, 47)
                                intMonster = objRandom.randomValue
                                Select Case intMonster
                                    Case 4, 9, 47
                                    Case Else
                                        ADDMONSTER(intMonster, 28)
                                        Exit Do
                                End Select
                            Loop
                        Next pintTemp1
                    End If
                    ' The whack sound plays on both the first break and later breaks of the panel.
                    SOUND.WAV("BreakWhack", 0)
                Case 553 'Mirrors
                    txtEvent.Text += "[Break the mirror]" & vbCrLf
                    txtEvent.Text += "You break the mirror with ease, although you are not sure if you have done a right thing..." & vbCrLf
                    txtEvent.Text += "A group of monsters suddenly appear in this room!!" & vbCrLf
                    ' Adds monsters 42, 36 and 30 to location 33 and removes mirror entry 553, so
                    ' this spawn cannot repeat.
                    ADDMONSTER(42, 33)
                    ADDMONSTER(36, 33)
                    ADDMONSTER(30, 33)
                    REMOVEEXAM(33, 553)
                    paintRoomDesc2(1, 33) = 567
                    SOUND.WAV("BreakGlass", 0)
                    pblnContinue = True
            End Select
        End If

        ' Type 4 cases mirror the type 2 ones but call REPLACEINVENTORY and REMOVEINVENTORY with
        ' no location, so they act on what the player carries.
        If paintTempItemtype(pintResponse) = 4 Then
            Select Case paintTempItem(pintResponse)
                Case 202, 203, 204 'First aid box
                    txtEvent.Text += "[Break First aid kit]" & vbCrLf
                    txtEvent.Text += "It is broken down into a useless junk now." & vbCrLf
                    REPLACEINVENTORY(paintTempItem(pintResponse), 205)
                    SOUND.WAV("BreakSoft", 0)
                    pblnContinue = True
                Case 209 'Paper Note
                    txtEvent.Text += "[Tear paper note]" & vbCrLf
                    txtEvent.Text += "You tear the paper note into pieces without reading it..." & vbCrLf
                    REMOVEINVENTORY(209)
                    pblnContinue = True
                    SOUND.WAV("BreakTear", 0)
                Case 210 'Paper Note
                    txtEvent.Text += "[Tear paper note]" & vbCrLf
                    txtEvent.Text += "You tear the paper note into pieces..." & vbCrLf
                    REMOVEINVENTORY(210)
                    pblnContinue = True
                    SOUND.WAV("BreakTear", 0)
                Case 218, 219 'break crystal ball
                    txtEvent.Text += "[Break the crystal ball]" & vbCrLf
                    txtEvent.Text += "You try to break the crystal ball but unsuccessful, it is too solid!" & vbCrLf
                    txtEvent.Text += "(Anyway why do you want to break such an useful item?)" & vbCrLf
                    SOUND.WAV("BreakGlass", 0)
            End Select
        End If
        ' Any case that set pblnContinue, including the game-over ones, gets a full UPDATEDISPLAY.
        ' Unchanged outcomes, unmatched codes and trapdoor attempts away from location 50 only
        ' scroll.
        If pblnContinue = True Then
            UPDATEDISPLAY()
        Else
            SCROLLTXTEVENT()
        End If
    End Sub

End Class
