' Builds and shows a numbered pick list of the things around the player that can be opened, closed
' or broken, or fills lstExamine with everything in the room that can be examined. The player's
' room is located through the two coordinates held in paintPlayer(15) and paintPlayer(14), which
' index the room exit, item, fixture and monster arrays. Candidates are gathered into shared
' arrays (paintTempItem/Itemtype/Itempos for actions, paintExmitem/Exmtype/Exmitempos/pastrExmitem
' for examine), and the list entries are then built from them in the same order. Because those
' arrays live outside the method, their contents stay in place after it returns.
Option Strict Off
Option Explicit On

Imports WMPLib

Partial Public Class frmMain
	Inherits System.Windows.Forms.Form
	
	'Procedure to display an item to examine based online value
	Public Sub TABULATEITEM(ByVal vintType As Integer)
		' x walks the source slots and n counts the entries written to the shared arrays, so n is
		' both the last filled index and the number of choices offered.
		Dim x As Integer
		Dim n As Integer
		
		Dim y As Integer
		Dim intfrmCount As Integer
		Dim strTempItem As String
		
		
		' Only 1 (open), 2 (close), 3 (break) and 4 (examine) do anything; any other value falls
		' through with no Case Else, and nothing is shown or changed.
		Select Case vintType

			Case 1 'open inventory
				n = 0
				' Each exit of the current room is tested in a fixed order (North, South, East,
				' West, NW, NE, SW, SE, Up, Down, In, Out). An exit qualifies only when its entry
				' in paintDirectOpen is exactly 1. The stored position 1 to 12 records which exit
				' it was, and the display loop later turns that position back into a label.
				If paintDirectOpen(paintNorth(paintPlayer(15), paintPlayer(14))) = 1 Then 'North
					n = n + 1
					' The direction value itself is stored rather than the exit position, because
					' the display loop uses it to index pastrDirection.
					paintTempItem(n) = paintNorth(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 1
				End If
				If paintDirectOpen(paintSouth(paintPlayer(15), paintPlayer(14))) = 1 Then 'south
					n = n + 1
					paintTempItem(n) = paintSouth(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 2
				End If
				If paintDirectOpen(paintEast(paintPlayer(15), paintPlayer(14))) = 1 Then 'east
					n = n + 1
					paintTempItem(n) = paintEast(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 3
				End If
				If paintDirectOpen(paintWest(paintPlayer(15), paintPlayer(14))) = 1 Then 'west
					n = n + 1
					paintTempItem(n) = paintWest(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 4
				End If
				If paintDirectOpen(paintNW(paintPlayer(15), paintPlayer(14))) = 1 Then 'northwest
					n = n + 1
					paintTempItem(n) = paintNW(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 5
				End If
				If paintDirectOpen(paintNE(paintPlayer(15), paintPlayer(14))) = 1 Then 'northeast
					n = n + 1
					paintTempItem(n) = paintNE(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 6
				End If
				If paintDirectOpen(paintSW(paintPlayer(15), paintPlayer(14))) = 1 Then 'southest
					n = n + 1
					paintTempItem(n) = paintSW(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 7
				End If
				If paintDirectOpen(paintSE(paintPlayer(15), paintPlayer(14))) = 1 Then 'sotheast
					n = n + 1
					paintTempItem(n) = paintSE(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 8
				End If
				If paintDirectOpen(paintUP(paintPlayer(15), paintPlayer(14))) = 1 Then 'upward
					n = n + 1
					paintTempItem(n) = paintUP(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 9
				End If
				If paintDirectOpen(paintDOWN(paintPlayer(15), paintPlayer(14))) = 1 Then 'downward
					n = n + 1
					paintTempItem(n) = paintDOWN(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 10
				End If
				If paintDirectOpen(paintIN(paintPlayer(15), paintPlayer(14))) = 1 Then 'in
					n = n + 1
					paintTempItem(n) = paintIN(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 11
				End If
				If paintDirectOpen(paintOUT(paintPlayer(15), paintPlayer(14))) = 1 Then 'out
					n = n + 1
					paintTempItem(n) = paintOUT(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 12
				End If
				' Room items are a zero-terminated list of up to 30 slots. The first 0 ends the
				' scan, so anything after a gap is never offered. Entries that qualify get type 2
				' and remember their slot number.
				For x = 1 To 30 'maximum array 30
					If paintRoomItem(paintPlayer(15), paintPlayer(14), x) = 0 Then Exit For
					If paintItemOpen(paintRoomItem(paintPlayer(15), paintPlayer(14), x)) = 1 Then
						n = n + 1
						paintTempItem(n) = paintRoomItem(paintPlayer(15), paintPlayer(14), x)
						paintTempItemtype(n) = 2
						paintTempItempos(n) = x
					End If
				Next x
				' Embedded room entries from paintRoomExam (up to 5, zero-terminated) are checked
				' with the same paintItemOpen flag as room items but are tagged type 3.
				For x = 1 To 5 'max 5 embedded items
					If paintRoomExam(paintPlayer(15), paintPlayer(14), x) = 0 Then Exit For
					If paintItemOpen(paintRoomExam(paintPlayer(15), paintPlayer(14), x)) = 1 Then
						n = n + 1
						paintTempItem(n) = paintRoomExam(paintPlayer(15), paintPlayer(14), x)
						paintTempItemtype(n) = 3
						paintTempItempos(n) = x
					End If
				Next x
				' Inventory occupies paintPlayer slots 20 to 34, which is 15 slots, and also stops
				' at the first empty (0) slot. With every source full, n can reach 12+30+5+15 =
				' 62, so the shared temp arrays must hold at least that many entries.
				For x = 20 To 34 'player inventory
					If paintPlayer(x) = 0 Then Exit For
					If paintItemOpen(paintPlayer(x)) = 1 Then
						n = n + 1
						paintTempItem(n) = paintPlayer(x)
						paintTempItemtype(n) = 4
						paintTempItempos(n) = x
					End If
				Next x
				'show on frmEntry2
				intfrmCount = 0
				' A new frmEntry2 is created on every call. Entry 0 is always the do-nothing
				' choice, so the list is never empty even when n is 0 and the fill loop below is
				' skipped.
				Dim frmSelect As New frmEntry2
				frmSelect.lblDisplay.Text = "SELECT AN ITEM TO OPEN..."
				frmSelect.btnOK.Text = "OK"
				frmSelect.lstItem.Items.Add("0-Do not Open anything")
				' Entry y is shown with the number y, because intfrmCount rises in step with y.
				' This makes the number in front of each line equal to its index in the temp
				' arrays. Example: North and East open, and room item slot 1 does not but slot 2
				' does. The list is then 0-Do not Open anything, 1-North:<name>, 2-East:<name>,
				' 3-<item name>, with the item stored as type 2, position 2.
				For y = 1 To n
					intfrmCount = intfrmCount + 1
					Select Case paintTempItemtype(y)
						Case 1 'DIRECTION
							' The exit position selects the label. The text appended after it
							' comes from pastrDirection, indexed by the stored direction value,
							' not by the position.
							If paintTempItempos(y) = 1 Then pastrTempItem(y) = "North:"
							If paintTempItempos(y) = 2 Then pastrTempItem(y) = "South:"
							If paintTempItempos(y) = 3 Then pastrTempItem(y) = "East:"
							If paintTempItempos(y) = 4 Then pastrTempItem(y) = "West:"
							If paintTempItempos(y) = 5 Then pastrTempItem(y) = "Northwest:"
							If paintTempItempos(y) = 6 Then pastrTempItem(y) = "Northeast:"
							If paintTempItempos(y) = 7 Then pastrTempItem(y) = "Southwest:"
							If paintTempItempos(y) = 8 Then pastrTempItem(y) = "Southeast:"
							If paintTempItempos(y) = 9 Then pastrTempItem(y) = "Up:"
							If paintTempItempos(y) = 10 Then pastrTempItem(y) = "Down:"
							If paintTempItempos(y) = 11 Then pastrTempItem(y) = "In:"
							If paintTempItempos(y) = 12 Then pastrTempItem(y) = "Out:"
							pastrTempItem(y) = pastrTempItem(y) & pastrDirection(paintTempItem(y))
							frmSelect.lstItem.Items.Add(intfrmCount & "-" & pastrTempItem(y))
						Case 2 'roomfixtue
							' Types 2 and 3 both take their display name from pastrItem. Only the
							' type code kept in paintTempItemtype tells a room item apart from an
							' embedded entry.
							pastrTempItem(y) = pastrItem(paintTempItem(y))
							frmSelect.lstItem.Items.Add(intfrmCount & "-" & pastrTempItem(y))
						Case 3 'roomitem
							pastrTempItem(y) = pastrItem(paintTempItem(y))
							frmSelect.lstItem.Items.Add(intfrmCount & "-" & pastrTempItem(y))
						Case 4 'player
							' Inventory entries get an "(Inventory)" suffix so they can be told
							' apart from a room item with the same name.
							pastrTempItem(y) = pastrItem(paintTempItem(y)) & "(Inventory)"
							frmSelect.lstItem.Items.Add(intfrmCount & "-" & pastrTempItem(y))
					End Select
				Next y
				
				' The action word is handed to the dialog through Type, and the description box is
				' blanked. ShowDialog is modal, so this method does not continue until the dialog
				' is closed.
				frmSelect.Type("Open")
				frmSelect.txtDesc.Text = "" 'no description to show just the choice
				frmSelect.ShowDialog()
				
			Case 2 'close inventory
				n = 0
				' Same gathering as the open case, but every source is filtered by
				' paintDirectClose or paintItemClose being 1. Type codes 1 to 4 and positions mean
				' exactly what they meant for open, so whatever reads the shared arrays can treat
				' both alike.
				If paintDirectClose(paintNorth(paintPlayer(15), paintPlayer(14))) = 1 Then 'north
					n = n + 1
					paintTempItem(n) = paintNorth(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 1
				End If
				If paintDirectClose(paintSouth(paintPlayer(15), paintPlayer(14))) = 1 Then 'south
					n = n + 1
					paintTempItem(n) = paintSouth(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 2
				End If
				If paintDirectClose(paintEast(paintPlayer(15), paintPlayer(14))) = 1 Then 'east
					n = n + 1
					paintTempItem(n) = paintEast(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 3
				End If
				If paintDirectClose(paintWest(paintPlayer(15), paintPlayer(14))) = 1 Then 'west
					n = n + 1
					paintTempItem(n) = paintWest(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 4
				End If
				If paintDirectClose(paintNW(paintPlayer(15), paintPlayer(14))) = 1 Then 'northwest
					n = n + 1
					paintTempItem(n) = paintNW(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 5
				End If
				If paintDirectClose(paintNE(paintPlayer(15), paintPlayer(14))) = 1 Then 'northeast
					n = n + 1
					paintTempItem(n) = paintNE(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 6
				End If
				If paintDirectClose(paintSW(paintPlayer(15), paintPlayer(14))) = 1 Then 'southwest
					n = n + 1
					paintTempItem(n) = paintSW(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 7
				End If
				If paintDirectClose(paintSE(paintPlayer(15), paintPlayer(14))) = 1 Then 'southeast
					n = n + 1
					paintTempItem(n) = paintSE(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 8
				End If
				If paintDirectClose(paintUP(paintPlayer(15), paintPlayer(14))) = 1 Then 'up
					n = n + 1
					paintTempItem(n) = paintUP(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 9
				End If
				If paintDirectClose(paintDOWN(paintPlayer(15), paintPlayer(14))) = 1 Then 'down
					n = n + 1
					paintTempItem(n) = paintDOWN(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 10
				End If
				If paintDirectClose(paintIN(paintPlayer(15), paintPlayer(14))) = 1 Then 'in
					n = n + 1
					paintTempItem(n) = paintIN(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 11
				End If
				If paintDirectClose(paintOUT(paintPlayer(15), paintPlayer(14))) = 1 Then 'out
					n = n + 1
					paintTempItem(n) = paintOUT(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 12
				End If
				' Room items again stop at the first zero slot. Only the flag array used to filter
				' changes between the action cases.
				For x = 1 To 30 'maximum array 30
					If paintRoomItem(paintPlayer(15), paintPlayer(14), x) = 0 Then Exit For
					If paintItemClose(paintRoomItem(paintPlayer(15), paintPlayer(14), x)) = 1 Then
						n = n + 1
						paintTempItem(n) = paintRoomItem(paintPlayer(15), paintPlayer(14), x)
						paintTempItemtype(n) = 2
						paintTempItempos(n) = x
					End If
				Next x
				For x = 1 To 5 'max 5 embedded items
					If paintRoomExam(paintPlayer(15), paintPlayer(14), x) = 0 Then Exit For
					If paintItemClose(paintRoomExam(paintPlayer(15), paintPlayer(14), x)) = 1 Then
						n = n + 1
						paintTempItem(n) = paintRoomExam(paintPlayer(15), paintPlayer(14), x)
						paintTempItemtype(n) = 3
						paintTempItempos(n) = x
					End If
				Next x
				For x = 20 To 34 'player inventory
					If paintPlayer(x) = 0 Then Exit For
					If paintItemClose(paintPlayer(x)) = 1 Then
						n = n + 1
						paintTempItem(n) = paintPlayer(x)
						paintTempItemtype(n) = 4
						paintTempItempos(n) = x
					End If
				Next x
				'show on frmEntry2
				intfrmCount = 0
				' The prompt, the zero entry and the Type argument are the only things that tell
				' this list apart from the open and break lists. The numbering rule (entry number
				' equals temp array index) is unchanged.
				Dim frmSelect As New frmEntry2
				frmSelect.lblDisplay.Text = "SELECT AN ITEM TO CLOSE..."
				frmSelect.btnOK.Text = "OK"
				frmSelect.lstItem.Items.Add("0-Do not close anything")
				For y = 1 To n
					intfrmCount = intfrmCount + 1
					Select Case paintTempItemtype(y)
						Case 1 'DIRECTION
							If paintTempItempos(y) = 1 Then pastrTempItem(y) = "North:"
							If paintTempItempos(y) = 2 Then pastrTempItem(y) = "South:"
							If paintTempItempos(y) = 3 Then pastrTempItem(y) = "East:"
							If paintTempItempos(y) = 4 Then pastrTempItem(y) = "West:"
							If paintTempItempos(y) = 5 Then pastrTempItem(y) = "Northwest:"
							If paintTempItempos(y) = 6 Then pastrTempItem(y) = "Northeast:"
							If paintTempItempos(y) = 7 Then pastrTempItem(y) = "Southwest:"
							If paintTempItempos(y) = 8 Then pastrTempItem(y) = "Southeast:"
							If paintTempItempos(y) = 9 Then pastrTempItem(y) = "Up:"
							If paintTempItempos(y) = 10 Then pastrTempItem(y) = "Down:"
							If paintTempItempos(y) = 11 Then pastrTempItem(y) = "In:"
							If paintTempItempos(y) = 12 Then pastrTempItem(y) = "Out:"
							pastrTempItem(y) = pastrTempItem(y) & pastrDirection(paintTempItem(y))
							frmSelect.lstItem.Items.Add(intfrmCount & "-" & pastrTempItem(y))
						Case 2 'roomfixtue
							pastrTempItem(y) = pastrItem(paintTempItem(y))
							frmSelect.lstItem.Items.Add(intfrmCount & "-" & pastrTempItem(y))
						Case 3 'roomitem
							pastrTempItem(y) = pastrItem(paintTempItem(y))
							frmSelect.lstItem.Items.Add(intfrmCount & "-" & pastrTempItem(y))
						Case 4 'player
							pastrTempItem(y) = pastrItem(paintTempItem(y)) & "(Inventory)"
							frmSelect.lstItem.Items.Add(intfrmCount & "-" & pastrTempItem(y))
					End Select
				Next y
				' "Close" is passed so the dialog can tell which action the chosen entry belongs
				' to.
				frmSelect.Type("Close")
				frmSelect.txtDesc.Text = ""
				frmSelect.ShowDialog()
				
			Case 3 'breakinventory
				n = 0
				' The break list follows the same layout, with paintDirectBreak and paintItemBreak
				' as the filters. An exit or item can appear in several of the three lists if more
				' than one of its flags is 1.
				If paintDirectBreak(paintNorth(paintPlayer(15), paintPlayer(14))) = 1 Then 'north
					n = n + 1
					paintTempItem(n) = paintNorth(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 1
				End If
				If paintDirectBreak(paintSouth(paintPlayer(15), paintPlayer(14))) = 1 Then 'south
					n = n + 1
					paintTempItem(n) = paintSouth(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 2
				End If
				If paintDirectBreak(paintEast(paintPlayer(15), paintPlayer(14))) = 1 Then 'east
					n = n + 1
					paintTempItem(n) = paintEast(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 3
				End If
				If paintDirectBreak(paintWest(paintPlayer(15), paintPlayer(14))) = 1 Then 'west
					n = n + 1
					paintTempItem(n) = paintWest(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 4
				End If
				If paintDirectBreak(paintNW(paintPlayer(15), paintPlayer(14))) = 1 Then 'northwest
					n = n + 1
					paintTempItem(n) = paintNW(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 5
				End If
				If paintDirectBreak(paintNE(paintPlayer(15), paintPlayer(14))) = 1 Then 'northeast
					n = n + 1
					paintTempItem(n) = paintNE(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 6
				End If
				If paintDirectBreak(paintSW(paintPlayer(15), paintPlayer(14))) = 1 Then 'southwest
					n = n + 1
					paintTempItem(n) = paintSW(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 7
				End If
				If paintDirectBreak(paintSE(paintPlayer(15), paintPlayer(14))) = 1 Then 'southeast
					n = n + 1
					paintTempItem(n) = paintSE(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 8
				End If
				If paintDirectBreak(paintUP(paintPlayer(15), paintPlayer(14))) = 1 Then 'up
					n = n + 1
					paintTempItem(n) = paintUP(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 9
				End If
				If paintDirectBreak(paintDOWN(paintPlayer(15), paintPlayer(14))) = 1 Then 'down
					n = n + 1
					paintTempItem(n) = paintDOWN(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 10
				End If
				If paintDirectBreak(paintIN(paintPlayer(15), paintPlayer(14))) = 1 Then 'in
					n = n + 1
					paintTempItem(n) = paintIN(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 11
				End If
				If paintDirectBreak(paintOUT(paintPlayer(15), paintPlayer(14))) = 1 Then 'out
					n = n + 1
					paintTempItem(n) = paintOUT(paintPlayer(15), paintPlayer(14))
					paintTempItemtype(n) = 1
					paintTempItempos(n) = 12
				End If
				' Room items: type 2, slot number as position, zero-terminated within 30 slots.
				For x = 1 To 30 'maximum array 30
					If paintRoomItem(paintPlayer(15), paintPlayer(14), x) = 0 Then Exit For
					If paintItemBreak(paintRoomItem(paintPlayer(15), paintPlayer(14), x)) = 1 Then
						n = n + 1
						paintTempItem(n) = paintRoomItem(paintPlayer(15), paintPlayer(14), x)
						paintTempItemtype(n) = 2
						paintTempItempos(n) = x
					End If
				Next x
				For x = 1 To 5 'max 5 embedded items
					If paintRoomExam(paintPlayer(15), paintPlayer(14), x) = 0 Then Exit For
					If paintItemBreak(paintRoomExam(paintPlayer(15), paintPlayer(14), x)) = 1 Then
						n = n + 1
						paintTempItem(n) = paintRoomExam(paintPlayer(15), paintPlayer(14), x)
						paintTempItemtype(n) = 3
						paintTempItempos(n) = x
					End If
				Next x
				' Inventory slots 20 to 34, tagged type 4 with the paintPlayer slot index as
				' position.
				For x = 20 To 34 'player inventory
					If paintPlayer(x) = 0 Then Exit For
					If paintItemBreak(paintPlayer(x)) = 1 Then
						n = n + 1
						paintTempItem(n) = paintPlayer(x)
						paintTempItemtype(n) = 4
						paintTempItempos(n) = x
					End If
				Next x
				'show on frmEntry2
				intfrmCount = 0
				Dim frmSelect As New frmEntry2
				frmSelect.lblDisplay.Text = "SELECT AN ITEM TO BREAK..."
				frmSelect.btnOK.Text = "OK"
				frmSelect.lstItem.Items.Add("0-Do not break anything")
				' The display loop is shared in shape with the other two cases, so a change to
				' labels or numbering has to be repeated in all three.
				For y = 1 To n
					intfrmCount = intfrmCount + 1
					Select Case paintTempItemtype(y)
						Case 1 'DIRECTION
							If paintTempItempos(y) = 1 Then pastrTempItem(y) = "North:"
							If paintTempItempos(y) = 2 Then pastrTempItem(y) = "South:"
							If paintTempItempos(y) = 3 Then pastrTempItem(y) = "East:"
							If paintTempItempos(y) = 4 Then pastrTempItem(y) = "West:"
							If paintTempItempos(y) = 5 Then pastrTempItem(y) = "Northwest:"
							If paintTempItempos(y) = 6 Then pastrTempItem(y) = "Northeast:"
							If paintTempItempos(y) = 7 Then pastrTempItem(y) = "Southwest:"
							If paintTempItempos(y) = 8 Then pastrTempItem(y) = "Southeast:"
							If paintTempItempos(y) = 9 Then pastrTempItem(y) = "Up:"
							If paintTempItempos(y) = 10 Then pastrTempItem(y) = "Down:"
							If paintTempItempos(y) = 11 Then pastrTempItem(y) = "In:"
							If paintTempItempos(y) = 12 Then pastrTempItem(y) = "Out:"
							pastrTempItem(y) = pastrTempItem(y) & pastrDirection(paintTempItem(y))
							frmSelect.lstItem.Items.Add(intfrmCount & "-" & pastrTempItem(y))
						Case 2 'roomfixtue
							pastrTempItem(y) = pastrItem(paintTempItem(y))
							frmSelect.lstItem.Items.Add(intfrmCount & "-" & pastrTempItem(y))
						Case 3 'roomitem
							pastrTempItem(y) = pastrItem(paintTempItem(y))
							frmSelect.lstItem.Items.Add(intfrmCount & "-" & pastrTempItem(y))
						Case 4 'player
							pastrTempItem(y) = pastrItem(paintTempItem(y)) & "(Inventory)"
							frmSelect.lstItem.Items.Add(intfrmCount & "-" & pastrTempItem(y))
					End Select
				Next y
				' The Break list ends the same way as the others: action word, cleared
				' description, modal display.
				frmSelect.Type("Break")
				frmSelect.txtDesc.Text = ""
				frmSelect.ShowDialog()
				
			Case 4 'examine inventory
				n = 0
				' Examine uses a different set of arrays and different type codes from the action
				' cases: 1 = paintRoomExam entry, 2 = room item, 3 = monster, 4 = exit, 5 =
				' inventory. Each entry also stores its examine text in pastrExmitem, taken from
				' pastrItemExam here.
				For x = 1 To 5 'description matrix
					If paintRoomExam(paintPlayer(15), paintPlayer(14), x) = 0 Then Exit For
					n = n + 1
					paintExmitem(n) = paintRoomExam(paintPlayer(15), paintPlayer(14), x)
					paintExmtype(n) = 1 '1-fixture matrix,2-item matrix,
					paintExmitempos(n) = x
					pastrExmitem(n) = pastrItemExam(paintRoomExam(paintPlayer(15), paintPlayer(14), x))
				Next x
				' Room items are added with no flag filter: every non-zero slot up to the first
				' zero is listed.
				For x = 1 To 30 'roomitems matrix
					If paintRoomItem(paintPlayer(15), paintPlayer(14), x) = 0 Then Exit For
					n = n + 1
					paintExmitem(n) = paintRoomItem(paintPlayer(15), paintPlayer(14), x)
					paintExmtype(n) = 2 '1-fixture matrix,2-item matrix,
					paintExmitempos(n) = x
					pastrExmitem(n) = pastrItemExam(paintRoomItem(paintPlayer(15), paintPlayer(14), x))
				Next x
				' Up to 8 monsters in the room, zero-terminated. Their text comes from
				' pastrMonExam, indexed by monster value.
				For x = 1 To 8
					If paintMon(paintPlayer(15), paintPlayer(14), x) = 0 Then Exit For
					n = n + 1
					paintExmitem(n) = paintMon(paintPlayer(15), paintPlayer(14), x)
					paintExmtype(n) = 3 '1-fixture matrix,2-item matrix,
					paintExmitempos(n) = x
					pastrExmitem(n) = pastrMonExam(paintMon(paintPlayer(15), paintPlayer(14), x))
					
					'check if necromancer postion..show monster experience
					CHKINVENTORY(219)
					' CHKINVENTORY(219) is called once per monster, and its result is read from
					' pblnItem right afterwards. When the flag is True, the monster's paintMonExp
					' value is appended to that monster's examine text only.
					If pblnItem = True Then
						pastrExmitem(n) = pastrExmitem(n) & "(Monster Experience:" & paintMonExp(paintMon(paintPlayer(15), paintPlayer(14), x)) & ")"
					End If
					
				Next x
				' The eight compass exits are added with no zero check, so they always fill eight
				' consecutive entries. Their texts come from pastrDirectExam indexed by the exit
				' value.
				n = n + 1
				paintExmitem(n) = paintNorth(paintPlayer(15), paintPlayer(14)) 'direction
				paintExmtype(n) = 4
				paintExmitempos(n) = 1
				pastrExmitem(n) = pastrDirectExam(paintNorth(paintPlayer(15), paintPlayer(14)))
				n = n + 1
				paintExmitem(n) = paintSouth(paintPlayer(15), paintPlayer(14)) 'direction
				paintExmtype(n) = 4
				paintExmitempos(n) = 2
				pastrExmitem(n) = pastrDirectExam(paintSouth(paintPlayer(15), paintPlayer(14)))
				n = n + 1
				paintExmitem(n) = paintEast(paintPlayer(15), paintPlayer(14)) 'direction
				paintExmtype(n) = 4
				paintExmitempos(n) = 3
				pastrExmitem(n) = pastrDirectExam(paintEast(paintPlayer(15), paintPlayer(14)))
				n = n + 1
				paintExmitem(n) = paintWest(paintPlayer(15), paintPlayer(14)) 'direction
				paintExmtype(n) = 4
				paintExmitempos(n) = 4
				pastrExmitem(n) = pastrDirectExam(paintWest(paintPlayer(15), paintPlayer(14)))
				n = n + 1
				paintExmitem(n) = paintNW(paintPlayer(15), paintPlayer(14)) 'direction
				paintExmtype(n) = 4
				paintExmitempos(n) = 5
				pastrExmitem(n) = pastrDirectExam(paintNW(paintPlayer(15), paintPlayer(14)))
				n = n + 1
				paintExmitem(n) = paintNE(paintPlayer(15), paintPlayer(14)) 'direction
				paintExmtype(n) = 4
				paintExmitempos(n) = 6
				pastrExmitem(n) = pastrDirectExam(paintNE(paintPlayer(15), paintPlayer(14)))
				n = n + 1
				paintExmitem(n) = paintSW(paintPlayer(15), paintPlayer(14)) 'direction
				paintExmtype(n) = 4
				paintExmitempos(n) = 7
				pastrExmitem(n) = pastrDirectExam(paintSW(paintPlayer(15), paintPlayer(14)))
				n = n + 1
				paintExmitem(n) = paintSE(paintPlayer(15), paintPlayer(14)) 'direction
				paintExmtype(n) = 4
				paintExmitempos(n) = 8
				pastrExmitem(n) = pastrDirectExam(paintSE(paintPlayer(15), paintPlayer(14)))
				' Up, Down, In and Out are added only when their value is non-zero. So between 8
				' and 12 exit entries appear.
				If paintUP(paintPlayer(15), paintPlayer(14)) <> 0 Then
					n = n + 1
					paintExmitem(n) = paintUP(paintPlayer(15), paintPlayer(14)) 'direction
					paintExmtype(n) = 4
					paintExmitempos(n) = 9
					pastrExmitem(n) = pastrDirectExam(paintUP(paintPlayer(15), paintPlayer(14)))
				End If
				If paintDOWN(paintPlayer(15), paintPlayer(14)) <> 0 Then
					n = n + 1
					paintExmitem(n) = paintDOWN(paintPlayer(15), paintPlayer(14)) 'direction
					paintExmtype(n) = 4
					paintExmitempos(n) = 10
					pastrExmitem(n) = pastrDirectExam(paintDOWN(paintPlayer(15), paintPlayer(14)))
				End If
				If paintIN(paintPlayer(15), paintPlayer(14)) <> 0 Then
					n = n + 1
					paintExmitem(n) = paintIN(paintPlayer(15), paintPlayer(14)) 'direction
					paintExmtype(n) = 4
					paintExmitempos(n) = 11
					pastrExmitem(n) = pastrDirectExam(paintIN(paintPlayer(15), paintPlayer(14)))
				End If
				If paintOUT(paintPlayer(15), paintPlayer(14)) <> 0 Then
					n = n + 1
					paintExmitem(n) = paintOUT(paintPlayer(15), paintPlayer(14)) 'direction
					paintExmtype(n) = 4
					paintExmitempos(n) = 12
					pastrExmitem(n) = pastrDirectExam(paintOUT(paintPlayer(15), paintPlayer(14)))
				End If
				' Inventory slots 20 to 34 are added last, tagged type 5, with the slot index as
				' position. Example: 2 fixtures, 1 room item, no monsters, no vertical or in/out
				' exits and 3 carried items gives n = 2+1+0+8+3 = 14. Fixtures are at 1-2, the
				' item at 3, exits at 4-11 and inventory at 12-14.
				For x = 20 To 34 'player invetory
					If paintPlayer(x) = 0 Then Exit For
					n = n + 1
					paintExmitem(n) = paintPlayer(x)
					paintExmtype(n) = 5 'player
					paintExmitempos(n) = x
					pastrExmitem(n) = pastrItemExam(paintPlayer(x))
				Next x
				'dsiplay to lstExamine
				intfrmCount = 0
				' Entries are added to lstExamine in index order and without a number prefix. So
				' if the list starts empty, list position k corresponds to index k+1 in the
				' paintExm arrays and pastrExmitem.
				For x = 1 To n
					intfrmCount = intfrmCount + 1 'item index
					Select Case paintExmtype(x)
						Case 1 'roomfixtue
							' Only the name goes into the list; the examine text gathered above
							' stays in pastrExmitem.
							strTempItem = pastrItem(paintExmitem(x))
							lstExamine.Items.Add(strTempItem)
						Case 2 'roomitem
							strTempItem = pastrItem(paintExmitem(x))
							lstExamine.Items.Add(strTempItem)
						Case 3 'monster
							strTempItem = pastrMonster(paintExmitem(x))
							lstExamine.Items.Add(strTempItem)
						Case 4 'direction
							' Exit labels come from the stored position 1 to 12. The name after
							' the label comes from pastrDirection, indexed by the exit value.
							If paintExmitempos(x) = 1 Then strTempItem = "North:"
							If paintExmitempos(x) = 2 Then strTempItem = "South:"
							If paintExmitempos(x) = 3 Then strTempItem = "East:"
							If paintExmitempos(x) = 4 Then strTempItem = "West:"
							If paintExmitempos(x) = 5 Then strTempItem = "Northwest:"
							If paintExmitempos(x) = 6 Then strTempItem = "Northeast:"
							If paintExmitempos(x) = 7 Then strTempItem = "Southwest:"
							If paintExmitempos(x) = 8 Then strTempItem = "Southeast:"
							If paintExmitempos(x) = 9 Then strTempItem = "Up:"
							If paintExmitempos(x) = 10 Then strTempItem = "Down:"
							If paintExmitempos(x) = 11 Then strTempItem = "In:"
							If paintExmitempos(x) = 12 Then strTempItem = "Out:"
							strTempItem = strTempItem & pastrDirection(paintExmitem(x))
							lstExamine.Items.Add(strTempItem)
						Case 5 'player
							' Inventory rows carry a " (Inventory)" suffix so they read
							' differently from room items with the same name.
							strTempItem = pastrItem(paintExmitem(x)) & " (Inventory)"
							lstExamine.Items.Add(strTempItem)
					End Select
				Next x
				
		End Select 'END OF CASE inventory
		
	End Sub
End Class
