' Handles a player's click on one of the four option labels and keeps the per-room slot tables in
' step. OPTIONRESPONSE logs the choice and stops if a monster holds slot 1 of the room. Otherwise
' it maps the clicked slot to the option ID stored for the room and runs that ID's action. The
' actions change exits, options, exam entries, items, monsters, player stats and special counters.
' The helper routines below search, fill or shift the fixed-size slot arrays (5 exam slots, 30
' item slots, 8 monster slots), which are indexed by paintPlayer(15) and a room number.
Option Strict Off
Option Explicit On 
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' vintOption is the clicked label's slot (1 to 4). The action comes from the ID in
	''' paintRoomOption for the current paintPlayer(15) and room paintPlayer(14), so the same slot
	''' does different things in different rooms.
	''' </summary>
	Public Sub OPTIONRESPONSE(ByVal vintOption As Object)
		' The move is counted before the monster check, so a blocked attempt still counts as a
		' move.
		pintMove = pintMove + 1
		
		SOUND.WAV("Clickopt", 1)
		
		  'GENERAL
		Select Case vintOption
			Case 1
				txtEvent.Text = txtEvent.Text & "[" & lblOpt1.Text & "]" & vbCrLf
			Case 2
				txtEvent.Text = txtEvent.Text & "[" & lblOpt2.Text & "]" & vbCrLf
			Case 3
				txtEvent.Text = txtEvent.Text & "[" & lblOpt3.Text & "]" & vbCrLf
			Case 4
				txtEvent.Text = txtEvent.Text & "[" & lblOpt4.Text & "]" & vbCrLf
		End Select
		
		'MONSTERS PROHIBIT ACTIONS
		If paintMon(paintPlayer(15), paintPlayer(14), 1) <> 0 Then
			' Only monster slot 1 is tested, and any non-zero value there blocks every option.
			' This path advances the event line and redraws itself because Exit Sub skips the
			' common tail at the end.
			txtEvent.Text = txtEvent.Text & "The monster in this place prohibit you from doing that..." & vbCrLf
			mintEventLine = mintEventLine + 2
			UPDATEDISPLAY()
			Exit Sub
		End If
		
		' Only the value 1 of paintPlayer(15) has actions; any other value falls to Case Else and
		' gets only the event-line advance and redraw.
		Select Case paintPlayer(15)
			Case 1 ' room 1
				' Many cases swap their own ID for the next with REPLACEOPTIONID, so clicking the
				' same slot again moves a puzzle on. For example, in room 73 knocking (7) becomes
				' poking (8), and 8 then removes both 7 and 8 and turns 9 into 10.
				Select Case paintRoomOption(paintPlayer(15), paintPlayer(14), vintOption)
					Case 1 'PULL LEVER
						REMOVEOPTIONID(20, 1) 'assume the option is visible at room 20
						paintWest(1, 20) = 3
						paintDOWN(1, 20) = 9
						' The title, text and sound number are set before the message dialog
						' opens; afterwards the same text is also appended to the event log.
						pstrMtitle = "Pull lever..."
						pintSound = 2
						pstrDisplay = "The door flings open...but there is no ladder or any escape mechanism accompanying it."
						pstrDisplay = pstrDisplay & "Looking below, you can see a walking zombie awaiting you. Hmmm...Going down or west from here might enable you to land on the zombie without hurting yourself."
						pstrDisplay = pstrDisplay & "''But is this a good option? Would the zombie bite me?'' You continue to ponder..." & vbCrLf
						
						Dim frm As New frmMessage
						frm.ShowDialog()
						txtEvent.Text = txtEvent.Text & pstrDisplay & vbCrLf
						' paintPlayer(16) is raised by one for each milestone action: the lever,
						' each find, the weapon rack, the key, the wall and the final slot.
						paintPlayer(16) = paintPlayer(16) + 1
						
					Case 2 'flush toilet
						txtEvent.Text = txtEvent.Text & "Everything is flushed into the toilet bowl." & vbCrLf
						REPLACEOPTIONID(paintPlayer(14), 2, 3)
						SOUND.WAV("Flush", 0)
						
					Case 3
						txtEvent.Text = txtEvent.Text & "Nothing happened..." & vbCrLf
					Case 4
						' The reply depends on room 28's southeast exit. If it equals 202, exam
						' entry 202 becomes 201. Otherwise option 4 is removed from room 28.
						If paintSE(1, 28) = 202 Then
							txtEvent.Text = txtEvent.Text & "There is no reply. But you notice some movements in the dense bush to the southeast..." & vbCrLf
							REPLACEEXAM(28, 202, 201)
						Else
							txtEvent.Text = txtEvent.Text & "There is no reply other then the wind blowing from the forest seems to be ''welcoming'' you..." & vbCrLf
							REMOVEOPTIONID(28, 4)
						End If
					Case 5 'breath air
						txtEvent.Text = txtEvent.Text & "Mmmm....It refreshes your mind... (+2 Intelligent-Point)." & vbCrLf
						' The bonus can be taken once, because option 5 in room 55 is replaced by
						' option 6, which only prints a message.
						paintPlayer(13) = paintPlayer(13) + 2
						pblnIntelIncrease = True
						REPLACEOPTIONID(55, 5, 6)
						SOUND.WAV("Breath1", 0)
					Case 6
						txtEvent.Text = txtEvent.Text & "Okay, your mind is fresh now, move on..." & vbCrLf
					Case 7
						txtEvent.Text = txtEvent.Text & "Noises coming out from the log...Nasty creature inside?" & vbCrLf
						REPLACEOPTIONID(73, 7, 8)
						SOUND.WAV("Knock", 0)
						
					Case 8 'poke stick..and monster jumpout
						txtEvent.Text = txtEvent.Text & "A monster suddenly springs out from the hollow log!" & vbCrLf
						txtEvent.Text = txtEvent.Text & "A green slimy monster!!" & vbCrLf
						SOUND.WAV("Knock", 0)
						ADDMONSTER(8, 73)
						REPLACEOPTIONID(73, 9, 10)
						REMOVEOPTIONID(73, 8)
						REMOVEOPTIONID(73, 7)
						
					Case 9
						txtEvent.Text = txtEvent.Text & "The log is too heavy to be moved." & vbCrLf
						
					Case 10
						' Cases 10 and 12 give the same two items to room 73 but advance different
						' IDs (10 to 11, 12 to 13), so each path can pay out once.
						txtEvent.Text = txtEvent.Text & "You push the log aside and discover a small hole beneath it holding a music score and a lemon potion!" & vbCrLf
						SOUND.WAV("Found", 0)
						ADDITEM(207, 73)
						ADDITEM(152, 73)
						REPLACEOPTIONID(73, 10, 11)
						paintPlayer(16) = paintPlayer(16) + 1
					Case 11
						txtEvent.Text = txtEvent.Text & "You push the log aside but found nothing unusual." & vbCrLf
					Case 12
						txtEvent.Text = txtEvent.Text & "You push the log aside and discover a small hole beneath it holding a music score and a lemon potion!" & vbCrLf
						SOUND.WAV("Found", 0)
						ADDITEM(207, 73)
						ADDITEM(152, 73)
						REPLACEOPTIONID(73, 12, 13)
						paintPlayer(16) = paintPlayer(16) + 1
					Case 13
						txtEvent.Text = txtEvent.Text & "You push the broken log aside but found nothing unusual." & vbCrLf
					Case 14
						' The poke succeeds only when paintPlayer(3) is non-zero. Otherwise ID 14
						' stays in place and the player can retry.
						If paintPlayer(3) <> 0 Then
							txtEvent.Text = txtEvent.Text & "As you poke in the hole using your weapon, you hear some screeching noise." & vbCrLf
							REPLACEOPTIONID(65, 14, 15)
							SOUND.WAV("Mouse", 0)
						Else
							txtEvent.Text = txtEvent.Text & "You do not hold any weapon!" & vbCrLf
						End If
						
					Case 15
						txtEvent.Text = txtEvent.Text & "Something inside it but it just does not want to come out!" & vbCrLf
						
					Case 16
						' CHKINVENTORY reports through pblnItem. With item 217 the hole gives
						' three items and 16 becomes 17. Without it, paintPlayer(9) drops by 3 and
						' ID 16 stays, so every retry costs 3 more.
						CHKINVENTORY(217)
						If pblnItem Then
							txtEvent.Text = txtEvent.Text & "You found a fireball spell, strawberry potion and a holy water from the hole!" & vbCrLf
							REPLACEOPTIONID(65, 16, 17)
							ADDITEM(103, 65)
							ADDITEM(153, 65)
							ADDITEM(154, 65)
							SOUND.WAV("Found", 0)
							paintPlayer(16) = paintPlayer(16) + 1
						Else 'deduct HP
							txtEvent.Text = txtEvent.Text & "Ouch! Something within it bitten you! (-3HP)" & vbCrLf
							txtEvent.Text = txtEvent.Text & "Perhaps wearing a thick glove would help to prevent this." & vbCrLf
							paintPlayer(9) = paintPlayer(9) - 3
							pblnHpReduce = True
							SOUND.WAV("Ouch", 0)
						End If
						
					Case 17
						txtEvent.Text = txtEvent.Text & "It is a green mouse, you have never seen this in your life!!" & vbCrLf
						ADDMONSTER(10, 65)
						REMOVEOPTIONID(65, 17)
						REPLACEOPTIONID(65, 15, 18)
						REPLACEEXAM(65, 521, 522)
						SOUND.WAV("Mouse", 0)
					Case 18
						txtEvent.Text = txtEvent.Text & "Nothing happens..." & vbCrLf
					Case 19
						' Each bottle costs 200 from paintPlayer(5); with 450 gold the player can
						' buy at 450 and at 250, leaving 50. A refusal leaves through
						' SCROLLTXTEVENT, so the event line is not advanced.
						If paintPlayer(5) < 200 Then
							txtEvent.Text = txtEvent.Text & "You do not have enough gold coins!" & vbCrLf
							SCROLLTXTEVENT()
							Exit Sub
						Else
							' paintSpecial(6) counts purchases. The second purchase removes option
							' 19 from room 12, so at most two bottles are sold.
							Select Case paintSpecial(6)
								Case 0
									paintPlayer(5) = paintPlayer(5) - 200
									txtEvent.Text = txtEvent.Text & "A bottle of holy water appears right in front of you!" & vbCrLf
									ADDITEM(154, 12)
									paintSpecial(6) = paintSpecial(6) + 1
									SOUND.WAV("Drop", 0)
								Case 1
									paintPlayer(5) = paintPlayer(5) - 200
									txtEvent.Text = txtEvent.Text & "A bottle of holy water appears right in front of you!" & vbCrLf
									ADDITEM(154, 12)
									REMOVEOPTIONID(12, 19)
									paintSpecial(6) = paintSpecial(6) + 1
									SOUND.WAV("Drop", 0)
							End Select
						End If
					Case 20 'disturb...for a duration of 5 rounds
						' Option 20 shares the purchase counter, so it does nothing until both
						' bottles are bought. After that each click adds one to the counter: at 2
						' two monsters arrive, at 3 one more, at 4 the quake and spawns, and at 5
						' the game ends. From 6 on, Case Else does nothing.
						Select Case paintSpecial(6)
							Case 0, 1
								txtEvent.Text = txtEvent.Text & "Nothing happens." & vbCrLf
								SOUND.WAV("Lever", 0)
							Case 2 ' EXECUTE ONCE ONLY
								paintSpecial(6) = paintSpecial(6) + 1
								txtEvent.Text = txtEvent.Text & "Two monsters coming into the cave out of nowhere!" & vbCrLf
								ADDMONSTER(3, 12) 'bats
								ADDMONSTER(7, 12)
								SOUND.WAV("Bats", 0)
							Case 3
								paintSpecial(6) = paintSpecial(6) + 1
								txtEvent.Text = txtEvent.Text & "A monster suddenly decends from the top of the cave!" & vbCrLf
								ADDMONSTER(12, 12)
								SOUND.WAV("Fire1", 0)
							Case 4 'start collapsing
								paintSpecial(6) = paintSpecial(6) + 1
								txtEvent.Text = txtEvent.Text & "You heard a rumbling noise within and outside of the cave. This cave seems to be unstable, going to collapse anytime!" & vbCrLf
								SOUND.WAV("Quake", 0)
								
								'ADD 2 MONSTERS TO ROOM 74
								Dim objRnd As New RandomGenerator
								Dim mintRnd As Integer
								Dim intLoop As Integer
								For intLoop = 1 To 2
									'BAT=3 WOLF=4 ELEPHANT=9 CROW=17
									objRnd.GenerateValue(3, 47)
									mintRnd = objRnd.randomValue
Alpha1: 
									If mintRnd = 4 Or mintRnd = 9 Or mintRnd = 17 Then
										objRnd.GenerateValue(3, 47)
										mintRnd = objRnd.randomValue
										GoTo Alpha1
									Else
										ADDMONSTER(mintRnd, 74)
									End If
								Next intLoop
								
								'ADD 2 MONSTERS TO ROOM 75
								For intLoop = 1 To 2
									'BAT=3 WOLF=4 ELEPHANT=9 CROW=17
									objRnd.GenerateValue(3, 47)
									mintRnd = objRnd.randomValue
Alpha2: 
									If mintRnd = 4 Or mintRnd = 9 Or mintRnd = 17 Then
										objRnd.GenerateValue(3, 47)
										mintRnd = objRnd.randomValue
										GoTo Alpha2
									Else
										ADDMONSTER(mintRnd, 75)
									End If
								Next intLoop
								
								'ADD 3 MONSTERS TO ROOM 75
								For intLoop = 1 To 3
									' The third batch draws from the narrower range 10 to 46 and
									' also goes to room 75, so room 75 receives five monsters in
									' all.
									objRnd.GenerateValue(10, 46)
									mintRnd = objRnd.randomValue
Alpha3: 
									If mintRnd = 4 Or mintRnd = 9 Or mintRnd = 17 Then
										objRnd.GenerateValue(10, 46)
										mintRnd = objRnd.randomValue
										GoTo Alpha3
									Else
										ADDMONSTER(mintRnd, 75)
									End If
								Next intLoop
							Case 5
								paintSpecial(6) = paintSpecial(6) + 1
								' Only the game-over text, flag and sound are set here; the
								' counter moves past 5 so this case runs once.
								pstrGameover = "The whole cave collapse and you are buried underneath!" & vbCrLf
								pblnGameover = True
								pintSound = 4
							Case Else
						End Select
					Case 21
						' Both exam entries 532 and 544 become 533, so the room shows the same
						' entry whichever one it held.
						REMOVEOPTIONID(67, 21)
						REPLACEEXAM(67, 532, 533)
						REPLACEEXAM(67, 544, 533)
						
						pstrMtitle = "Pull down the dusty sheet"
						pstrDisplay = "Many weapons are lying neatly on the rack!!"
						pstrDisplay = pstrDisplay & "You take them down one by one..." & vbCrLf
						pstrDisplay = pstrDisplay & "A machine gun ammunitions - not bad, "
						pstrDisplay = pstrDisplay & "a M16 rifle - With fully loaded catridge, "
						pstrDisplay = pstrDisplay & "a hand granede - Better toss it to the monster, "
						pstrDisplay = pstrDisplay & "a Battle Axe - Much better weapon then long and silver sword."
						pintSound = 6
						
						Dim frm As New frmMessage
						frm.ShowDialog()
						txtEvent.Text = txtEvent.Text & pstrDisplay & vbCrLf
						
						' All four items are placed in room 67 through ADDITEM, so a full room may
						' turn them away or into inventory.
						ADDITEM(225, 67) 'machine gun
						ADDITEM(4, 67) 'm16
						ADDITEM(107, 67) 'hand grenade
						ADDITEM(104, 67) 'battle axe
						
						paintPlayer(16) = paintPlayer(16) + 1
					Case 22
						txtEvent.Text = txtEvent.Text & "You took out the loose brick and found an iron key!" & vbCrLf
						ADDITEM(224, 60)
						' Taking the key also sets room 60's west exit to 214.
						paintWest(1, 60) = 214
						REMOVEOPTIONID(60, 22)
						SOUND.WAV("Found", 0)
						paintPlayer(16) = paintPlayer(16) + 1
					Case 23
						txtEvent.Text = txtEvent.Text & "The wall to the north open up vertically giving a way to another room!!" & vbCrLf
						' Opening the wall sets room 42's north exit to 29 and removes option 23,
						' so it happens once.
						paintNorth(1, 42) = 29
						REMOVEOPTIONID(42, 23)
						SOUND.WAV("Wallopen", 0)
						paintPlayer(16) = paintPlayer(16) + 1
					Case 24
						pstrMtitle = "Placing all magnetic stones into the slot..."
						pstrDisplay = "You carefully put all stones into the slot..." & vbCrLf
						pstrDisplay = pstrDisplay & "The room suddenly starts to spin and you feel that the environment surrounding you changes rapidly..." & vbCrLf
						pintSound = 10
						
						Dim frm As New frmMessage
						frm.ShowDialog()
						txtEvent.Text = txtEvent.Text & pstrDisplay & vbCrLf
						' pstrDisplay is cleared after logging, so the later append at the
						' completion step adds only a line break.
						pstrDisplay = ""
						
						'SPECIAL FLAGS - Completes one mission of the game
						CHKINVENTORY(219)
						If pblnItem Then
							paintSpecial(15) = 1
						End If
						
						CHKINVENTORY(218)
						If pblnItem Then
							paintSpecial(15) = 1
						End If
						
						CHKINVENTORY(5)
						If pblnItem Then
							paintSpecial(16) = 1
						End If
						
						If paintPlayer(3) = 5 Then
							paintSpecial(16) = 1
						End If
						
						Dim frm1 As New frmComplete
						frm1.ShowDialog()
						
						paintPlayer(16) = paintPlayer(16) + 1
						txtEvent.Text = txtEvent.Text & pstrDisplay & vbCrLf
						pstrMtitle = "Game Over ... Mission completed!"
						pstrDisplay = "''We're not lost. We are locationally challenged.''" & vbCrLf
						pstrDisplay = pstrDisplay & "By John(M.Ford)"
						pintSound = 11
						
						Dim frm2 As New frmMessage
						frm2.ShowDialog()
						UPDATEDISPLAY()
						' After the final message the buttons are disabled and the game-over MIDI
						' plays, ending the game from this path.
						DISABLEBUTTONS()
						SOUND.MIDI("Gameover", 0)
					' ID 999 is matched and does nothing, so it gets only the common tail.
					Case 999
				End Select
			Case Else
				
		End Select
		
		' Every option that finishes normally moves the event line down two and redraws.
		mintEventLine = mintEventLine + 2
		UPDATEDISPLAY()
	End Sub
	
	''' <summary>
	''' Replaces every one of the five exam slots that holds vintExam, not just the first. If none
	''' matches, nothing happens and no message is shown.
	''' </summary>
	Public Sub REPLACEEXAM(ByVal vintRoom As Integer, ByVal vintExam As Integer, ByVal vintReplace As Integer)
		Dim mblnFREE As Boolean
		Dim intLoop As Integer
		
		mblnFREE = True
		For intLoop = 1 To 5
			If paintRoomExam(paintPlayer(15), vintRoom, intLoop) = vintExam Then
				paintRoomExam(paintPlayer(15), vintRoom, intLoop) = vintReplace
				mblnFREE = False
			End If
		Next intLoop
	End Sub
	
	
	''' <summary>
	''' Writes vintExam into the first empty (zero) exam slot. If all five are taken, a message box
	''' is shown and nothing is added.
	''' </summary>
	Public Sub ADDEXAM(ByVal vintroom As Integer, ByVal vintExam As Integer)
		Dim mblnFREE As Boolean
		Dim intloop As Integer
		
		mblnFREE = True
		For intloop = 1 To 5
			If paintRoomExam(paintPlayer(15), vintroom, intloop) = 0 Then
				paintRoomExam(paintPlayer(15), vintroom, intloop) = vintExam
				mblnFREE = False
				Exit For
			End If
		Next intloop
		
		If mblnFREE Then
			MsgBox("error! can't add " & vintExam & " into room:" & vintroom)
		End If
		
	End Sub
	
	''' <summary>
	''' The list is emptied first so that what TABULATEITEM(4) adds starts from an empty list.
	''' </summary>
	Public Sub UPDATEEXAMINEBOX()
		lstExamine.Items.Clear()
		TABULATEITEM(4)
	End Sub
	
	
	''' <summary>
	''' Reports through pblnOption, which is reset to False and becomes True if any of the five exam
	''' slots equals vintEXMID.
	''' </summary>
	Public Sub CHKEXMID(ByVal vintLoc As Integer, ByVal vintEXMID As Integer)
		Dim intLoop As Integer
		
		pblnOption = False
		
		For intLoop = 1 To 5
			If paintRoomExam(paintPlayer(15), vintLoc, intLoop) = vintEXMID Then
				pblnOption = True
			End If
		Next intLoop
	End Sub
	
	''' <summary>
	''' The last matching slot is cleared and the later slots shift down one, so entries stay packed
	''' at the front where ADDEXAM looks for zeros. For example, [11,12,13,0,0] minus 12 gives
	''' [11,13,0,0,0]. A match in slot 5 is simply cleared.
	''' </summary>
	Public Sub REMOVEEXAM(ByVal vintLoc As Integer, ByVal vintEXAM As Integer)
		Dim mblnFOUND As Boolean
		Dim mintLoc As Integer
		Dim intLoop As Integer
		
		mblnFOUND = False
		
		For intLoop = 1 To 5
			If paintRoomExam(paintPlayer(15), vintLoc, intLoop) = vintEXAM Then
				mintLoc = intLoop
				mblnFOUND = True
			End If
		Next intLoop
		
		If mblnFOUND Then
			paintRoomExam(paintPlayer(15), vintLoc, mintLoc) = 0
			If mintLoc <> 5 Then
				For intLoop = mintLoc To 4
					paintRoomExam(paintPlayer(15), vintLoc, intLoop) = paintRoomExam(paintPlayer(15), vintLoc, intLoop + 1)
				Next intLoop
				paintRoomExam(paintPlayer(15), vintLoc, 5) = 0
			End If
		End If
	End Sub
	
	''' <summary>
	''' Reports through pblnItem, scanning all 30 item slots. The first index is the literal 1, not
	''' paintPlayer(15).
	''' </summary>
	Public Sub CHKITEM(ByVal vintID As Integer, ByVal vintLoc As Integer)
		Dim intLoop As Integer
		
		pblnItem = False
		
		For intLoop = 1 To 30
			If paintRoomItem(1, vintLoc, intLoop) = vintID Then
				pblnItem = True
			End If
		Next intLoop
	End Sub
	
	''' <summary>
	''' Replaces only the first matching item slot. If no slot holds vintItem, a message box is
	''' shown.
	''' </summary>
	Public Sub REPLACEITEM(ByVal vintItem As Integer, ByVal vintReplace As Integer, ByVal vintloc As Integer)
		Dim mblnFREE As Boolean
		Dim intloop As Integer
		
		mblnFREE = True
		For intloop = 1 To 30
			If paintRoomItem(paintPlayer(15), vintloc, intloop) = vintItem Then
				paintRoomItem(paintPlayer(15), vintloc, intloop) = vintReplace
				mblnFREE = False
				Exit For
			End If
		Next intloop
		
		If mblnFREE Then
			MsgBox("Could not add item " & vintItem & " in loc " & vintloc)
		End If
	End Sub
	
	''' <summary>
	''' Puts the item in the first empty of the 30 slots. When all are full and paintPlayer(34) is
	''' non-zero, the item is lost with a message. Otherwise it goes to the inventory through
	''' ADDINVENTORY.
	''' </summary>
	Public Sub ADDITEM(ByVal vintItem As Integer, ByVal vintLoc As Integer)
		Dim mblnFREE As Boolean
		Dim intloop As Integer
		
		mblnFREE = True
		For intloop = 1 To 30
			If paintRoomItem(paintPlayer(15), vintLoc, intloop) = 0 Then
				paintRoomItem(paintPlayer(15), vintLoc, intloop) = vintItem
				mblnFREE = False
				Exit For
			End If
		Next intloop
		
		If mblnFREE Then
			If paintPlayer(34) <> 0 Then
				txtEvent.Text = txtEvent.Text & pastrItem(vintItem) & " vanished from the room. Too many items in the room might attract strange forces!" & vbCrLf
			Else
				txtEvent.Text = txtEvent.Text & "You keep the item as part of your inventory." & vbCrLf
				ADDINVENTORY(vintItem)
			End If
		End If
	End Sub
	
	
	''' <summary>
	''' Clears the first match and shifts the higher slots down to keep items packed. For example,
	''' [5,7,9,0,...] minus 7 gives [5,9,0,...]. Slot 30 is always zeroed at the end.
	''' </summary>
	Public Sub REMOVEITEM(ByVal vintItem As Integer, ByVal vintLoc As Integer)
		Dim mblnFREE As Boolean
		Dim mintLoc As Integer
		Dim intloop As Integer
		
		mblnFREE = True
		For intloop = 1 To 30
			If paintRoomItem(paintPlayer(15), vintLoc, intloop) = vintItem Then
				paintRoomItem(paintPlayer(15), vintLoc, intloop) = 0
				mintLoc = intloop
				mblnFREE = False
				Exit For
			End If
		Next intloop
		
		If mblnFREE Then
			MsgBox("Could not add item " & vintItem & " in loc " & vintLoc)
		End If
		
		For intloop = mintLoc To 30 - 1
			paintRoomItem(paintPlayer(15), vintLoc, intloop) = paintRoomItem(paintPlayer(15), vintLoc, intloop + 1)
		Next intloop
		
		paintRoomItem(paintPlayer(15), vintLoc, 30) = 0
		
	End Sub
	
	
	''' <summary>
	''' Places the monster in the first empty of the eight slots and sets mblnNewRoom on every call.
	''' When all eight slots are taken, a message box is shown.
	''' </summary>
	Public Sub ADDMONSTER(ByVal vintMon As Integer, ByVal vintLoc As Integer)
		Dim mintLoc As Integer
		Dim intLoop As Integer
		
		mintLoc = 0
		
		For intLoop = 1 To 8
			If paintMon(paintPlayer(15), vintLoc, intLoop) = 0 Then
				mintLoc = intLoop
				Exit For
			End If
		Next intLoop
		
		If mintLoc = 0 Then
			MsgBox("Monster more than 8 in room " & vintLoc & ".Error, pls check!! (pls report this error!")
		End If
		
		paintMon(paintPlayer(15), vintLoc, mintLoc) = vintMon
		
		mblnNewRoom = True
		
	End Sub
End Class
