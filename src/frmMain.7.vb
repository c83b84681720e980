' Handles the player's open and close commands for doors, chests, kits, a cage and a book. Each
' command has the same steps: it adds one to the move counter, then checks that something nearby
' or carried can take the action, then asks TABULATEITEM to pick a target into pintResponse. Next
' it branches on the target's category in paintTempItemtype and its code in paintTempItem, and
' finally refreshes the screen. Opening and closing swap items between paired codes, so the two
' methods must stay in step: 4/5 and 28/29 for doors, 24/25 for the trapdoor, 203/204 for the kit,
' and 213/214 for the chest.
Option Strict Off
Option Explicit On
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Runs the open command from start to finish; ends early with a message if nothing is openable
	''' or the player cancels the choice.
	''' </summary>
	Sub OPENOBJ()
		Dim blnTemp As Boolean
        Dim intCount As Integer
        Dim blnDone As Boolean
		
		
		
		'UPDATE PLAYER MOVEMENT COUNTER
		
		pintMove = pintMove + 1
		
		
		'=====================================================================================
		'CHECK DIRECT OPEN OBJECT
		'=====================================================================================
		blnTemp = False
		
		' Looks up the exit in each of the twelve directions from the player's current position,
		' which is paintPlayer(15) and paintPlayer(14), and counts it when its code is marked
		' openable in paintDirectOpen.
		If paintDirectOpen(paintNorth(paintPlayer(15), paintPlayer(14))) = 1 Then blnTemp = True
		If paintDirectOpen(paintSouth(paintPlayer(15), paintPlayer(14))) = 1 Then blnTemp = True
		If paintDirectOpen(paintEast(paintPlayer(15), paintPlayer(14))) = 1 Then blnTemp = True
		If paintDirectOpen(paintWest(paintPlayer(15), paintPlayer(14))) = 1 Then blnTemp = True
		If paintDirectOpen(paintNW(paintPlayer(15), paintPlayer(14))) = 1 Then blnTemp = True
		If paintDirectOpen(paintNE(paintPlayer(15), paintPlayer(14))) = 1 Then blnTemp = True
		If paintDirectOpen(paintSW(paintPlayer(15), paintPlayer(14))) = 1 Then blnTemp = True
		If paintDirectOpen(paintSE(paintPlayer(15), paintPlayer(14))) = 1 Then blnTemp = True
		If paintDirectOpen(paintUP(paintPlayer(15), paintPlayer(14))) = 1 Then blnTemp = True
		If paintDirectOpen(paintDOWN(paintPlayer(15), paintPlayer(14))) = 1 Then blnTemp = True
		If paintDirectOpen(paintIN(paintPlayer(15), paintPlayer(14))) = 1 Then blnTemp = True
		If paintDirectOpen(paintOUT(paintPlayer(15), paintPlayer(14))) = 1 Then blnTemp = True
		
        ' Room item slots are filled from slot 1, and a 0 marks the end of the list, so the scan
        ' stops there; at most 30 slots are read.
        For intCount = 1 To 30
            If paintRoomItem(paintPlayer(15), paintPlayer(14), intCount) = 0 Then Exit For
		If paintItemOpen(paintRoomItem(paintPlayer(15), paintPlayer(14), intCount)) = 1 Then blnTemp = True
        Next intCount


        ' Scans the room's examine slots 1 to 4 in the same way, stopping at the first empty slot.
        For intCount = 1 To 4
            If paintRoomExam(paintPlayer(15), paintPlayer(14), intCount) = 0 Then Exit For
		If paintItemOpen(paintRoomExam(paintPlayer(15), paintPlayer(14), intCount)) = 1 Then blnTemp = True
        Next intCount

		       ' Inventory sits in paintPlayer slots 20 to 34; an empty slot ends the scan, so
		       ' items after a gap are not checked.
		       For intCount = 20 To 34
            If paintPlayer(intCount) = 0 Then Exit For
            If paintItemOpen(paintPlayer(intCount)) = 1 Then blnTemp = True
        Next intCount
		
		' Nothing qualified, so no choice is offered and the move still counts.
		If blnTemp = False Then
			txtEvent.Text = txtEvent.Text & "[Open ...]" & vbCrLf
			txtEvent.Text = txtEvent.Text & "There is nothing for you to open." & vbCrLf
			Call SCROLLTXTEVENT()
			Exit Sub
		End If
		
		
		'=====================================================================================
		'SELECT VOCABULARY
		'=====================================================================================
		
		Call TABULATEITEM(1)
		' A response of 0 means the player cancelled the choice; any other value indexes the
		' paintTempItemtype and paintTempItem tables that TABULATEITEM filled.
		If pintResponse = 0 Then
			txtEvent.Text = txtEvent.Text & "[Open ...]" & vbCrLf
			txtEvent.Text = txtEvent.Text & "You decided not to open anything at the moment..." & vbCrLf
			Call SCROLLTXTEVENT()
			Exit Sub
		End If
		
		
		
		'=====================================================================================
		'PROCEED WITH THEIR OPEN
		'=====================================================================================
		blnDone = False
		
		
		'=====================================================================================
		'CASE 1 - ROOM ITEMS
		'=====================================================================================
		If paintTempItemtype((pintResponse)) = 1 Then
			' Category 1 covers room fixtures such as doors. The four category blocks compare the
			' same value, so at most one of them runs.
			Select Case paintTempItem((pintResponse))
				
				'==================================================
				'ITEM 2 - EMERGENCY EXIT DOOR (DEAD END)
				'==================================================
				Case 2
					' Only a message and a sound here; blnDone stays False, so the method ends
					' with a scroll instead of a full display refresh.
					txtEvent.Text = txtEvent.Text & "[Open Emergency Exit Door]" & vbCrLf
					txtEvent.Text = txtEvent.Text & "You could not open it, it is too tight." & vbCrLf
					Call SOUND.WAV("OpenChest", 0)
					
					'==================================================
					'ITEM 4 - METAL DOOR
					'==================================================
				Case 4
					txtEvent.Text = txtEvent.Text & "[Open metal door]" & vbCrLf
					txtEvent.Text = txtEvent.Text & "You open the metal door..." & vbCrLf
					Call SOUND.WAV("OpenDoorI", 0)
					' Switches the room's description code to its open version, for example room
					' 29 goes from 501 to 502; CLOSEOBJ writes the closed codes back. The first
					' index is fixed at 1 rather than taken from paintPlayer(15).
					If paintPlayer(14) = 29 Then paintRoomDesc2(1, 29) = 502
					If paintPlayer(14) = 11 Then paintRoomDesc2(1, 11) = 505
					If paintPlayer(14) = 60 Then paintRoomDesc2(1, 60) = 553
					
					' Replaces closed metal door 4 with opened door 5, which is the code
					' CLOSEOBJ's Case 5 looks for.
					REPLACEDOOR(5)
					blnDone = True
					
					
					'================================================
					' ITEM 23 - STONE DOOR
					'================================================
				Case 23
					' Only a message; the door stays as item 23 and there is no sound or display
					' refresh.
					txtEvent.Text = txtEvent.Text & "[Open stone door]" & vbCrLf
					txtEvent.Text = txtEvent.Text & "There is no handle and there is no way you can open it." & vbCrLf
					
					'================================================
					' ITEM 24 - TRAPDOOR
					'================================================
				Case 24
					txtEvent.Text = txtEvent.Text & "[Open trapdoor]" & vbCrLf
					txtEvent.Text = txtEvent.Text & "You open the trapdoor..." & vbCrLf
					Call SOUND.WAV("OpenDoorW", 0)
					If paintPlayer(14) = 50 Then
						' Both ends of the trapdoor link are written together so it reads the same
						' from room 50 and room 59. Opening writes 25 to both ends; CLOSEOBJ
						' writes 24 to both.
						paintDOWN(1, 50) = 25
						paintUP(1, 59) = 25
					End If
					' The exits are rewritten only when the player stands in room 50; in any other
					' room only the message, sound and refresh take place.
					blnDone = True
					
					
					
					
					'================================================
					'ITEM 29 - WOOD DOOR
					'================================================
				Case 29
					txtEvent.Text = txtEvent.Text & "[Open Wood door]" & vbCrLf
					txtEvent.Text = txtEvent.Text & "You open the wood door..." & vbCrLf
					Call SOUND.WAV("OpenDoorW", 0)
					' Room 61 gets its open description 549, and closing writes 548 back.
					If paintPlayer(14) = 61 Then paintRoomDesc2(1, 61) = 549
					' Replaces wood door 29 with opened door 28.
					REPLACEDOOR(28)
					blnDone = True
			End Select
		End If
		
		
		'=========================================================================
		'ITEM TYPE 2 - 'ITEM IN ROOMITEM ONLY
		'=========================================================================
		If paintTempItemtype((pintResponse)) = 2 Then
			' Category 2 covers items that lie in the room.
			Select Case paintTempItem((pintResponse))
				
				'================================================
				' ITEM 201 = BOOK FOR READING !!
				'================================================
				Case 201
					txtEvent.Text = txtEvent.Text & "[Open and read book]" & vbCrLf
					' A book lying on the floor must be picked up first, and then it can be read
					' through the category 4 branch below.
					txtEvent.Text = txtEvent.Text & "Pick it up first..." & vbCrLf
					
					
					'================================================
					' ITEM 202 = KIT-CHEST
					'================================================
				Case 202
					txtEvent.Text = txtEvent.Text & "[Open First Aid Kit]" & vbCrLf
					' There is no line break after this text, so the next message continues on the
					' same line.
					txtEvent.Text = txtEvent.Text & "You open the first aid kit and found a healing lotion in it."
					' The flag is cleared first so that a True afterwards can only come from
					' PROCESSBOXITEM handing over item 150.
					pblnItem = False
					Call PROCESSBOXITEM(150)
					If pblnItem = True Then
						' The kit becomes opened kit 204 only if the lotion was taken; otherwise
						' it stays as full kit 202 and can be opened again.
						Call REPLACEITEM(202, 204, paintPlayer(14))
						blnDone = True
						
					Else
						txtEvent.Text = txtEvent.Text & "You close the first aid kit." & vbCrLf
						blnDone = True
					End If
					Call SOUND.WAV("OpenChest", 0)
					
					
					
					
					'================================================
					' ITEM 203 = KIT-CHEST (EMPTY)
					'================================================
				Case 203
					txtEvent.Text = txtEvent.Text & "[Open First Aid Kit]" & vbCrLf
					txtEvent.Text = txtEvent.Text & "You open the first aid kit and found nothing inside." & vbCrLf
					' An empty closed kit, 203, becomes opened kit 204; CLOSEOBJ turns 204 back
					' into 203.
					Call REPLACEITEM(203, 204, paintPlayer(14))
					blnDone = True
					Call SOUND.WAV("OpenChest", 0)
					
					'================================================
					' ITEM 212 = WOOD CHEST
					'================================================
				Case 212
					txtEvent.Text = txtEvent.Text & "[Open the heavy wooden chest]" & vbCrLf
					txtEvent.Text = txtEvent.Text & "It is not locked, you opened the chest and found a Plum potion!!" & vbCrLf
					' The potion, 151, and the chest swap both use room 64 directly, not the
					' player's current room.
					Call ADDITEM(151, 64)
					' The chest goes through a cycle: full chest 212 opens to 213, closing gives
					' empty chest 214, and opening 214 gives 213 again. The potion can therefore
					' be found only once.
					Call REPLACEITEM(212, 213, 64)
					
					blnDone = True
					Call SOUND.WAV("OpenChest", 0)
					' The counter in paintPlayer(16) goes up by one here and again when the cage
					' is freed.
					paintPlayer(16) = paintPlayer(16) + 1
					
				Case 214
					txtEvent.Text = txtEvent.Text & "[Open the heavy wooden chest]" & vbCrLf
					txtEvent.Text = txtEvent.Text & "It is not locked, you opened the chest and found nothing." & vbCrLf
					' Reopening the empty chest puts the opened chest, 213, back in room 64.
					Call REPLACEITEM(214, 213, 64)
					blnDone = True
					Call SOUND.WAV("OpenChest", 0)
			End Select
		End If
		
		
		'=========================================================================
		'ITEM TYPE 3 - 'ITEM IN STATIC ROOM
		'=========================================================================
		If paintTempItemtype((pintResponse)) = 3 Then
			' Category 3 covers fixed parts of the room; in this branch no case sets blnDone.
			Select Case paintTempItem((pintResponse))
				
				'================================================
				'ITEM 514 - THE HOLE
				'================================================
				Case 514, 515, 521, 522
					' Four hole codes share one refusal message and change nothing.
					txtEvent.Text = txtEvent.Text & "[Open the hole]" & vbCrLf
					txtEvent.Text = txtEvent.Text & "Tear it apart? Too tough!" & vbCrLf
					
					'================================================
					'ITEM 516 = STANDING STONES
					'================================================
				Case 516
					txtEvent.Text = txtEvent.Text & "[Open the standing stones]" & vbCrLf
					txtEvent.Text = txtEvent.Text & "There is no handle or any mechanism for you to open it." & vbCrLf
					txtEvent.Text = txtEvent.Text & "It is also too heavy for you to remove it." & vbCrLf
					
					'================================================
					'ITEM 535 = CAGE 1
					'================================================
				Case 535
					' CHKINVENTORY looks for item 224 and reports the result in pblnItem, which
					' the next line reads.
					Call CHKINVENTORY(224)
					If pblnItem = True Then
						txtEvent.Text = txtEvent.Text & "[Open the cage with iron key]" & vbCrLf
						txtEvent.Text = txtEvent.Text & "The iron key gradually melts in front of you when it is attached to the keyhole..." & vbCrLf
						txtEvent.Text = txtEvent.Text & "When it is fully melted, the cage opened itself and the bird came out of the cage and fly happily as if thanking you for your good deed!!" & vbCrLf
						txtEvent.Text = txtEvent.Text & "You feel good (+100 exp.pt.)"
						
						' Success gives 100 experience, uses up key 224 and bumps paintPlayer(16).
						' The text above it ends without a line break.
						Call ADDEXP(100)
						Call REMOVEINVENTORY(224)
						paintPlayer(16) = paintPlayer(16) + 1
						' Sets special flag 12 to 1 when the cage is opened.
						paintSpecial(12) = 1
						Call SOUND.WAV("Bird", 0)
					Else
						txtEvent.Text = txtEvent.Text & "[Open the cage]" & vbCrLf
						txtEvent.Text = txtEvent.Text & "You could not open the cage. There is a key hole on the cage, perhaps you need the right key!" & vbCrLf
					End If
					
					
			End Select
		End If
		
		
		'=========================================================================
		'ITEM TYPE 4 - INVENTORY ITEM ONLY
		'=========================================================================
		If paintTempItemtype((pintResponse)) = 4 Then
			' Category 4 covers items the player carries.
			Select Case paintTempItem((pintResponse))
				
				'================================================
				' ITEM 201 = BOOK FOR READING !!
				'================================================
				Case 201
					txtEvent.Text = txtEvent.Text & "[Open and read book]" & vbCrLf
					' The three sentences are joined with no separator into pstrDisplay before the
					' first dialog opens.
					pstrDisplay = "Bermuda Triangle is the place which is beyond current dimension of the earth."
					pstrDisplay = pstrDisplay & "It has strong magnetic field, only those with the right brain wave (that's you!) can survive!"
					pstrDisplay = pstrDisplay & "To exit from this devil land, five magnetic stones is required."
					
					Dim newFormMsg As frmMessage
					newFormMsg = New frmMessage
					' pstrMtitle is set before the first dialog only, so the second dialog runs
					' with the same title.
					pstrMtitle = "Reading the book..."
					newFormMsg.ShowDialog()
					
					' Once the modal dialog closes, the same text is added to the event log.
					txtEvent.Text = txtEvent.Text & pstrDisplay
					
					
					pstrDisplay = "To survive this world, some sort of weapon is needed in assisting you in battling the evil monsters."
					pstrDisplay = pstrDisplay & "The book then gradually vapourised into the air..." & vbCrLf
					pstrDisplay = pstrDisplay & "You gain more confidence after reading the book (+30Exp)" & vbCrLf
					
					Dim newFormMsg2 As frmMessage
					newFormMsg2 = New frmMessage
					
					' pstrDisplay was replaced with the second passage before this dialog opens,
					' and the passage is logged after it closes.
					newFormMsg2.ShowDialog()
					txtEvent.Text = txtEvent.Text & pstrDisplay
					
					
					' Reading gives 30 experience and removes book 201, so it can be read only
					' once.
					Call ADDEXP(30)
					Call REMOVEINVENTORY(201)
					blnDone = True
					
					
					
					'================================================
					' ITEM 202 = KIT-CHEST
					'================================================
				Case 202
					txtEvent.Text = txtEvent.Text & "[Open First Aid Kit]" & vbCrLf
					txtEvent.Text = txtEvent.Text & "You open the first aid kit and found a healing lotion in it."
					pblnItem = False
					' This works like the room kit above but swaps the carried item with
					' REPLACEINVENTORY instead of REPLACEITEM.
					Call PROCESSBOXITEM(150)
					If pblnItem = True Then
						Call REPLACEINVENTORY(202, 204)
						blnDone = True
						
					Else
						txtEvent.Text = txtEvent.Text & "Then you close the first aid kit." & vbCrLf
						blnDone = True
					End If
					Call SOUND.WAV("OpenChest", 0)
					
					'================================================
					' ITEM 203 = KIT-CHEST (EMPTY)
					'================================================
				Case 203
					txtEvent.Text = txtEvent.Text & "[Open First Aid Kit]" & vbCrLf
					txtEvent.Text = txtEvent.Text & "You open the first aid kit and found nothing inside." & vbCrLf
					' A carried empty kit, 203, becomes opened kit 204; closing it in CLOSEOBJ
					' gives 203 again.
					Call REPLACEINVENTORY(203, 204)
					blnDone = True
					Call SOUND.WAV("OpenChest", 0)
			End Select
		End If
		
		
		'CHECK UPDATE DIPLAY
		If blnDone = True Then
			' An action that changed something calls UPDATEDISPLAY; a refusal or a message-only
			' action just scrolls the event log.
			Call UPDATEDISPLAY()
		Else
			Call SCROLLTXTEVENT()
		End If
		
	End Sub

    ''' <summary>
    ''' Passes the button click to CLOSEOBJ.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Call CLOSEOBJ()
    End Sub

    ''' <summary>
    ''' Mirrors OPENOBJ for the close command, using paintDirectClose, paintItemClose and
    ''' TABULATEITEM(2) and swapping each item back to its closed code.
    ''' </summary>
    Sub CLOSEOBJ()
		Dim blnTemp As Boolean
        Dim intCount As Integer
        Dim blnDone As Boolean
		
		
		'======================================================================================
		'UPDATE PLAYER MOVEMENT COUNTER
		'======================================================================================
		pintMove = pintMove + 1
		
		
		'=====================================================================================
		'CHECK DIRECT CLOSE OBJECT
		'=====================================================================================
		blnTemp = False
		
		' Counts any neighbouring exit whose code is marked closable in paintDirectClose.
		If paintDirectClose(paintNorth(paintPlayer(15), paintPlayer(14))) = 1 Then blnTemp = True
		If paintDirectClose(paintSouth(paintPlayer(15), paintPlayer(14))) = 1 Then blnTemp = True
		If paintDirectClose(paintEast(paintPlayer(15), paintPlayer(14))) = 1 Then blnTemp = True
		If paintDirectClose(paintWest(paintPlayer(15), paintPlayer(14))) = 1 Then blnTemp = True
		If paintDirectClose(paintNW(paintPlayer(15), paintPlayer(14))) = 1 Then blnTemp = True
		If paintDirectClose(paintNE(paintPlayer(15), paintPlayer(14))) = 1 Then blnTemp = True
		If paintDirectClose(paintSW(paintPlayer(15), paintPlayer(14))) = 1 Then blnTemp = True
		If paintDirectClose(paintSE(paintPlayer(15), paintPlayer(14))) = 1 Then blnTemp = True
		If paintDirectClose(paintUP(paintPlayer(15), paintPlayer(14))) = 1 Then blnTemp = True
		If paintDirectClose(paintDOWN(paintPlayer(15), paintPlayer(14))) = 1 Then blnTemp = True
		If paintDirectClose(paintIN(paintPlayer(15), paintPlayer(14))) = 1 Then blnTemp = True
		If paintDirectClose(paintOUT(paintPlayer(15), paintPlayer(14))) = 1 Then blnTemp = True
		
        For intCount = 1 To 30
            If paintRoomItem(paintPlayer(15), paintPlayer(14), intCount) = 0 Then Exit For
		If paintItemClose(paintRoomItem(paintPlayer(15), paintPlayer(14), intCount)) = 1 Then blnTemp = True
        Next intCount

        ' This scan reads examine slots 1 to 5, while OPENOBJ reads only 1 to 4.
        For intCount = 1 To 5
            If paintRoomExam(paintPlayer(15), paintPlayer(14), intCount) = 0 Then Exit For
		If paintItemClose(paintRoomExam(paintPlayer(15), paintPlayer(14), intCount)) = 1 Then blnTemp = True
        Next intCount


        ' Scans the carried items in slots 20 to 34 and stops at the first empty one.
        For intCount = 20 To 34
            If paintPlayer(intCount) = 0 Then Exit For
		If paintItemClose(paintPlayer(intCount)) = 1 Then blnTemp = True
        Next intCount
		
		' With nothing closable the move is still counted, and the method returns before any
		' choice is offered.
		If blnTemp = False Then
			txtEvent.Text = txtEvent.Text & "[Close ...]" & vbCrLf
			txtEvent.Text = txtEvent.Text & "There is nothing for you to close." & vbCrLf
			Call SCROLLTXTEVENT()
			Exit Sub
		End If
		
		
		'=====================================================================================
		'SELECT VOCABULARY
		'=====================================================================================
		
		Call TABULATEITEM(2)
		' A pintResponse of 0 means the choice was cancelled.
		If pintResponse = 0 Then
			txtEvent.Text = txtEvent.Text & "[Close ...]" & vbCrLf
			txtEvent.Text = txtEvent.Text & "You decided not to close anything at the moment..." & vbCrLf
			Call SCROLLTXTEVENT()
			Exit Sub
		End If
		
		
		'=====================================================================================
		'PROCEED WITH THEIR CLOSE
		'=====================================================================================
		
		blnDone = False
		
		'=====================================================================================
		'CASE 1 - ROOM ITEMS
		'=====================================================================================
		If paintTempItemtype((pintResponse)) = 1 Then
			' Category 1 holds opened fixtures; each case undoes the matching case in OPENOBJ.
			Select Case paintTempItem((pintResponse))
				
				
				
				'================================================
				'ITEM 3 - EMERGENCY EXIT DOOR (DEAD END)
				'================================================
				Case 3
					' Only a message; item 3 stays as it is, and it ends with a scroll.
					txtEvent.Text = txtEvent.Text & "[Close Emergency Exit Door]" & vbCrLf
					txtEvent.Text = txtEvent.Text & "You could not close the door." & vbCrLf
					
					'================================================
					'ITEM 5 - METAL DOOR (OPENED)
					'================================================
				Case 5
					txtEvent.Text = txtEvent.Text & "[Close metal Door]" & vbCrLf
					txtEvent.Text = txtEvent.Text & "You close the metal door." & vbCrLf
					Call SOUND.WAV("CloseDoorI", 0)
					' Writes back the closed description codes, for example 502 back to 501 in
					' room 29.
					If paintPlayer(14) = 29 Then paintRoomDesc2(1, 29) = 501
					If paintPlayer(14) = 11 Then paintRoomDesc2(1, 11) = 504
					If paintPlayer(14) = 60 Then paintRoomDesc2(1, 60) = 552
					
					' Replaces opened metal door 5 with closed door 4.
					REPLACEDOOR(4)
					blnDone = True
					
					
					
					'================================================
					' ITEM 25 - TRAPDOOR (OPENED)
					'================================================
				Case 25
					txtEvent.Text = txtEvent.Text & "[Close trapdoor]" & vbCrLf
					txtEvent.Text = txtEvent.Text & "You close the trapdoor..." & vbCrLf
					Call SOUND.WAV("CloseDoorW", 0)
					If paintPlayer(14) = 50 Then
						' Both ends of the link get 24, keeping room 50 and room 59 in step.
						paintDOWN(1, 50) = 24
						paintUP(1, 59) = 24
					End If
					' As in OPENOBJ, the exits change only when the player is in room 50.
					blnDone = True
					
					
					
					
					'================================================
					'ITEM 28 - WOOD DOOR (OPENED)
					'================================================
				Case 28
					txtEvent.Text = txtEvent.Text & "[Close Wood door]" & vbCrLf
					txtEvent.Text = txtEvent.Text & "You close the wood door..." & vbCrLf
					Call SOUND.WAV("CloseDoorW", 0)
					' Restores the closed description of room 61 and turns door 28 back into 29.
					If paintPlayer(14) = 61 Then paintRoomDesc2(1, 61) = 548
					REPLACEDOOR(29)
					blnDone = True
					
					
			End Select
		End If
		
		
		'=========================================================================
		'ITEM TYPE 2 - 'ITEM IN ROOMITEM ONLY
		'=========================================================================
		If paintTempItemtype((pintResponse)) = 2 Then
			' Category 2 holds opened containers that lie in the room.
			Select Case paintTempItem((pintResponse))
				
				'================================================
				' ITEM 204 = KIT-CHEST (OPENED)
				'================================================
				Case 204
					txtEvent.Text = txtEvent.Text & "[Close First Aid Kit]" & vbCrLf
					txtEvent.Text = txtEvent.Text & "You close the first aid kit." & vbCrLf
					' An opened kit in the room closes as empty kit 203, so the lotion cannot be
					' found again.
					Call REPLACEITEM(204, 203, paintPlayer(14))
					blnDone = True
					Call SOUND.WAV("CloseChest", 0)
					
					'================================================
					' ITEM 213 = WOOD CHEST (OPENED)
					'================================================
				Case 213
					txtEvent.Text = txtEvent.Text & "[Close the heavy wooden chest]" & vbCrLf
					txtEvent.Text = txtEvent.Text & "You close the chest." & vbCrLf
					' The opened chest in room 64 becomes the empty closed chest, 214.
					Call REPLACEITEM(213, 214, 64)
					
					blnDone = True
					Call SOUND.WAV("CloseChest", 0)
			End Select
		End If
		
		
		'=========================================================================
		'ITEM TYPE 3 - 'ITEM IN STATIC ROOM
		'=========================================================================
		If paintTempItemtype((pintResponse)) = 3 Then
			' This branch has no cases, so closing any fixed room part leaves blnDone False and
			' just scrolls the log.
			Select Case paintTempItem((pintResponse))
				
			End Select
		End If
		
		
		'=========================================================================
		'ITEM TYPE 4 - INVENTORY ITEM ONLY
		'=========================================================================
		If paintTempItemtype((pintResponse)) = 4 Then
			Select Case paintTempItem((pintResponse))
				
				'================================================
				' ITEM 204 = KIT-CHEST (OPENED)
				'================================================
				Case 204
					txtEvent.Text = txtEvent.Text & "[Close First Aid Kit]" & vbCrLf
					txtEvent.Text = txtEvent.Text & "You close the first aid kit." & vbCrLf
					' A carried opened kit becomes empty kit 203.
					Call REPLACEINVENTORY(204, 203)
					blnDone = True
					Call SOUND.WAV("CloseChest", 0)
					
			End Select
		End If
		
		
		'CHECK UPDATE DIPLAY
		If blnDone = True Then
			' The display is refreshed only after a real change; otherwise the log is just
			' scrolled.
			Call UPDATEDISPLAY()
		Else
			Call SCROLLTXTEVENT()
		End If
	End Sub

    ''' <summary>
    ''' Passes the button click to BREAKITEM.
    ''' </summary>
    Private Sub btnBreak_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBreak.Click
        Call BREAKITEM()
    End Sub
End Class
