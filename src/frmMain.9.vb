' Handles the pick up, drop and rest commands of frmMain, each reached from a button handler or
' called directly. Each command first adds one to pintMove and then checks its refusal cases in
' order. When a command stops early, it writes a bracketed header and a message to txtEvent,
' advances mintEventLine and calls UPDATEDISPLAY. The shared arrays are indexed the same way
' throughout: paintPlayer(15) and paintPlayer(14) pick the current place in paintRoomItem and
' paintMon, and paintPlayer slots 20 to 34 hold the carried items.
Option Strict Off
Option Explicit On
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form
	
	Private Sub btnPick_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPick.Click
		PICKITEM()
	End Sub
	''' <summary>
	''' Moves one item from the current place's item list (slots 1 to 30) into the inventory through
	''' ADDINVENTORY, except for a few item codes that have their own handling.
	''' </summary>
	Public Sub PICKITEM()
		
		Dim pintResponse As Integer
		Dim mintCount1 As Integer
		Dim mintCount2 As Integer
		' The move is counted before any check, so a refused pick up still uses a move.
		pintMove = pintMove + 1
		' An empty slot 1 means the place has no items, since the list is packed toward slot 1.
		If paintRoomItem(paintPlayer(15), paintPlayer(14), 1) = 0 Then
			txtEvent.Text = txtEvent.Text & "[Pick up ...]" & vbCrLf
			txtEvent.Text = txtEvent.Text & "There is nothing in this place that can be picked up!!" & vbCrLf
			
			mintEventLine = mintEventLine + 2
			
			UPDATEDISPLAY()
			Exit Sub
		End If
		If paintMon(paintPlayer(15), paintPlayer(14), 1) <> 0 Then
			txtEvent.Text = txtEvent.Text & "[Pick up ...]" & vbCrLf
			txtEvent.Text = txtEvent.Text & "The monster blocked the way..." & vbCrLf
			txtEvent.Text = txtEvent.Text & pstrPlayername & " could not pick up any item in this place!" & vbCrLf
			
			mintEventLine = mintEventLine + 2
			
			UPDATEDISPLAY()
			Exit Sub
		End If
		' A nonzero last inventory slot (34) means every inventory slot is in use.
		If paintPlayer(34) <> 0 Then
			txtEvent.Text = txtEvent.Text & "[Pick up ...]" & vbCrLf
			txtEvent.Text = txtEvent.Text & pstrPlayername & " are holding too many items!" & vbCrLf
			txtEvent.Text = txtEvent.Text & pstrPlayername & " unable to pick up any more item..." & vbCrLf
			
			mintEventLine = mintEventLine + 2
			
			UPDATEDISPLAY()
			Exit Sub
		End If
		
		GETRESPONSE(1) 'Pick
		
		pintResponse = CInt(pstrResponse)
		
		' Any choice outside 0 to 30 becomes 0, so it is handled as a cancel by the next check.
		If pintResponse > 30 Or pintResponse < 0 Then pintResponse = 0
		If pintResponse = 0 Or paintRoomItem(paintPlayer(15), paintPlayer(14), pintResponse) = 0 Then
			txtEvent.Text = txtEvent.Text & "[Pick up ...]" & vbCrLf
			txtEvent.Text = txtEvent.Text & pstrPlayername & " decided not to pick up anything at the moment." & vbCrLf
			
			mintEventLine = mintEventLine + 1
			
			UPDATEDISPLAY()
			Exit Sub
		End If
		
		' The item code itself, not the slot number, selects the handling.
		Select Case paintRoomItem(paintPlayer(15), paintPlayer(14), pintResponse) 'which item
			
			' Item 200 is never passed to ADDINVENTORY; it raises paintPlayer(7) and
			' paintPlayer(16) by one, adds experience and sets two flags.
			Case 200
				'Special pick process for Mstone)
				txtEvent.Text = txtEvent.Text & "[Pick up " & pastrItem(paintRoomItem(paintPlayer(15), paintPlayer(14), pintResponse)) & "]" & vbCrLf
				txtEvent.Text = txtEvent.Text & pstrPlayername & " picks up " & pastrItem(paintRoomItem(paintPlayer(15), paintPlayer(14), pintResponse)) & "." & vbCrLf
				txtEvent.Text = txtEvent.Text & "A sudden rush of confidence is filled within you as you pick up the magnetic stone...(+300 Exp.Point)" & vbCrLf
				
				paintPlayer(7) = paintPlayer(7) + 1
				paintPlayer(16) = paintPlayer(16) + 1
				SOUND.WAV("Magicring", 1)
				ADDEXP(250)
				pblnMringIncrease = True
				pblnScoreIncrease = True
				
				' This closes the gap left by the item. For example, picking slot 3 copies slots 4
				' to 30 into 3 to 29, and slot 30 is then cleared.
				If pintResponse < 30 Then
					For mintCount1 = pintResponse To 29
						paintRoomItem(paintPlayer(15), paintPlayer(14), mintCount1) = paintRoomItem(paintPlayer(15), paintPlayer(14), mintCount1 + 1)
					Next mintCount1
				End If
				
				paintRoomItem(paintPlayer(15), paintPlayer(14), 30) = 0
				UPDATEDISPLAY()
			' Codes 212 to 214 stay in the room untouched, and only the text is scrolled.
			Case 212, 213, 214
				txtEvent.Text = txtEvent.Text & "[Pick up " & pastrItem(paintRoomItem(paintPlayer(15), paintPlayer(14), pintResponse)) & "]" & vbCrLf
				txtEvent.Text = txtEvent.Text & "You could not pick up the chest as it is too heavy! It may be heavier than yourself!" & vbCrLf & vbCrLf
				
				
				SCROLLTXTEVENT()
			Case Else
				txtEvent.Text = txtEvent.Text & "[Pick up " & pastrItem(paintRoomItem(paintPlayer(15), paintPlayer(14), pintResponse)) & "]" & vbCrLf
				txtEvent.Text = txtEvent.Text & pstrPlayername & " picks up " & pastrItem(paintRoomItem(paintPlayer(15), paintPlayer(14), pintResponse)) & "." & vbCrLf
				ADDINVENTORY(paintRoomItem(paintPlayer(15), paintPlayer(14), pintResponse))
				
				If pintResponse < 30 Then
					For mintCount2 = pintResponse To 29
						paintRoomItem(paintPlayer(15), paintPlayer(14), mintCount2) = paintRoomItem(paintPlayer(15), paintPlayer(14), mintCount2 + 1)
					Next mintCount2
				End If
				
				paintRoomItem(paintPlayer(15), paintPlayer(14), 30) = 0
				SOUND.WAV("Pick", 1)
				UPDATEDISPLAY()
		End Select
	End Sub
	
	Private Sub btnDrop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDrop.Click
		DROPITEM()
	End Sub
	''' <summary>
	''' Removes one inventory slot, chosen by a number from 1 to 15, and passes its item with
	''' paintPlayer(14) to ADDITEM.
	''' </summary>
	Public Sub DROPITEM()
		
		Dim pintResponse As Integer
		Dim mintReplaceNo As Integer = 1
		Dim mintTemp As Integer = 1
		Dim mintCount As Integer
		pintMove = pintMove + 1
		' Slot 20 is the first inventory slot, so a zero there means nothing is carried.
		If paintPlayer(20) = 0 Then
			txtEvent.Text = txtEvent.Text & "[Drop...]" & vbCrLf
			txtEvent.Text = txtEvent.Text & pstrPlayername & " has nothing to drop!" & vbCrLf
			
			mintEventLine = mintEventLine + 1
			
			UPDATEDISPLAY()
			Exit Sub
		End If
		' Dropping is refused once room slot 26 is occupied.
		If paintRoomItem(paintPlayer(15), paintPlayer(14), 26) <> 0 Then
			txtEvent.Text = txtEvent.Text & "[Drop...]" & vbCrLf
			txtEvent.Text = txtEvent.Text & "This place is unable to occupy more items..." & vbCrLf
			txtEvent.Text = txtEvent.Text & "Please try other places..." & vbCrLf
			
			mintEventLine = mintEventLine + 2
			
			UPDATEDISPLAY()
			Exit Sub
		End If
		
		GETRESPONSE(2) 'Drop
		
		pintResponse = CInt(pstrResponse)
		
		' Choice n maps to paintPlayer(n + 19), so 1 to 15 covers slots 20 to 34, and anything
		' else is treated as a cancel.
		If pintResponse > 15 Or pintResponse < 0 Then pintResponse = 0
		If pintResponse = 0 Or paintPlayer(pintResponse + 19) = 0 Then
			txtEvent.Text = txtEvent.Text & "[Drop...]" & vbCrLf
			txtEvent.Text = txtEvent.Text & pstrPlayername & " decided not to drop anything at the moment." & vbCrLf
			
			mintEventLine = mintEventLine + 1
			
			UPDATEDISPLAY()
			Exit Sub
		ElseIf paintPlayer(pintResponse + 19) = 0 Then 
			txtEvent.Text = txtEvent.Text & "[Drop...]" & vbCrLf
			txtEvent.Text = txtEvent.Text & pstrPlayername & " decided not to drop any items." & vbCrLf
			
			mintEventLine = mintEventLine + 1
			
			UPDATEDISPLAY()
			Exit Sub
		Else
			txtEvent.Text = txtEvent.Text & "[Drop " & pastrItem(paintPlayer(pintResponse + 19)) & "]" & vbCrLf
			txtEvent.Text = txtEvent.Text & pstrPlayername & " dropped " & pastrItem(paintPlayer(pintResponse + 19)) & vbCrLf
			mintEventLine = mintEventLine + 1
		End If
		
		' These replacements run before ADDITEM, which reads the slot only after them.
		If paintPlayer(pintResponse + 19) = 217 Then REPLACEINVENTORY(217, 216)
		If paintPlayer(pintResponse + 19) = 222 Then REPLACEINVENTORY(222, 221)
		
		ADDITEM(paintPlayer(pintResponse + 19), paintPlayer(14))
		
		paintPlayer(pintResponse + 19) = 0
		' This closes the gap left by the dropped item. For example, dropping choice 2 (slot 21)
		' copies slots 22 to 34 down into 21 to 33, and slot 34 is then cleared so the inventory
		' has room again.
		For mintCount = pintResponse + 19 To 33
			paintPlayer(mintCount) = paintPlayer(mintCount + 1)
		Next mintCount
		paintPlayer(34) = 0
		
		UPDATEDISPLAY()
		SOUND.WAV("Drop", 0)
	End Sub
	
	Private Sub btnRest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRest.Click
		REST()
	End Sub
	''' <summary>
	''' Restores health only when no monster is in the place, health is below its maximum and
	''' paintSpecial(10) has reached 5.
	''' </summary>
	Public Sub REST()
		
		pintMove = pintMove + 1
		If paintMon(paintPlayer(15), paintPlayer(14), 1) <> 0 Then
			txtEvent.Text = txtEvent.Text & "[Rest...]" & vbCrLf
			txtEvent.Text = txtEvent.Text & "Monster(s) in this room, your can't rest now!" & vbCrLf
			
			mintEventLine = mintEventLine + 2
			
			UPDATEDISPLAY()
			Exit Sub
		End If
		' paintPlayer(9) equal to paintPlayer(10) is taken as full health.
		If paintPlayer(9) = paintPlayer(10) Then
			txtEvent.Text = txtEvent.Text & "[Rest...]" & vbCrLf
			pblnHpIncrease = False
			txtEvent.Text = txtEvent.Text & pstrPlayername & " is currently full of energy..." & vbCrLf
			
			mintEventLine = mintEventLine + 1
			
			UPDATEDISPLAY()
			Exit Sub
		End If
		txtEvent.Text = txtEvent.Text & "[Rest...]" & vbCrLf
		txtEvent.Text = txtEvent.Text & pstrPlayername & " took a nap..." & vbCrLf
		
		mintEventLine = mintEventLine + 1
		
		'resting music
		SOUND.WAV("Rest", 0)
		
		' With paintSpecial(10) at 7, for example, paintPlayer(9) gains 5 and the counter goes
		' back to 0. Below 5, the nap does nothing beyond scrolling the text.
		If paintSpecial(10) >= 5 Then
			paintPlayer(9) = paintPlayer(9) + 5
			txtEvent.Text = txtEvent.Text & pstrPlayername & " feels very refreshing after some rest (+5HP)..." & vbCrLf
			paintSpecial(10) = 0
		Else
			SCROLLTXTEVENT()
			Exit Sub
		End If
		pblnHpIncrease = True
		UPDATEDISPLAY()
		' WANDERMONSTER is reached only after a rest that restored health.
		WANDERMONSTER(1)
	End Sub
	Private Sub btnUseItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUseItem.Click
		USEITEM()
	End Sub
End Class
