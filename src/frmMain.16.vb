Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region


    ''' <summary>
    ''' Each call counts as one move, even when the player cannot go out.
    ''' </summary>
    Public Sub GOOUT()
        pintMove += 1
        pblnUpdate = False
        Dim vblnCanGo As Boolean
        With txtEvent
            .Text += "[Go Out]" & vbNewLine
        End With
        vblnCanGo = False
        ' A zero in paintOUT for the current area and room means there is no way out; any other
        ' value allows leaving.
        Select Case paintOUT(paintPlayer(15), paintPlayer(14))
            Case 0
                vblnCanGo = False
            Case Else
                vblnCanGo = True
        End Select
        If vblnCanGo Then
            mblnNewRoom = True
            ' Only area 1, room 50 has a destination here, which is room 49. Any other allowed
            ' exit sets mblnNewRoom but leaves paintPlayer(14) unchanged.
            Select Case paintPlayer(15)
                Case 1 ' Large Southern Jungle
                    Select Case paintPlayer(14)
                        Case 50 ' is in Cottage
                            With txtEvent
                                .Text += pstrPlayername & " goes out of the hut..." & vbNewLine
                            End With
                            paintPlayer(14) = 49
                            SOUND.WAV("Walk", 0)
                    End Select
            End Select
        Else
            With txtEvent
                .Text += "You cannot go out." & vbNewLine
            End With
        End If
        ' This runs after both branches, so a refused exit also takes up an event line.
        mintEventLine += 1
        UPDATEDISPLAY()
    End Sub


    ''' <summary>
    ''' An empty pstrDisplay on return means the move is allowed. Codes not listed here, such as 9
    ''' to 15 or 35 to 199, also leave it empty and so count as passable.
    ''' </summary>
    Public Sub VALIDATEDIRECTION(ByVal vintDirection)
        pstrDisplay = "" ' Initialise error/warning status to nothing
        Select Case vintDirection
            Case 0 ' can't move
                pstrDisplay = "You cannot go that way!"
            Case 1, 3, 5, 6, 7, 8 ' no obstruction
            Case 2 ' door is closed N
                pstrDisplay = "You cannot go through the door without first opening it! Remember you are in physical form!"
            Case 4 ' door is closed E
                pstrDisplay = "You cannot go through the door without first opening it! Remember you are in physical form!"
            ' This code also costs 1 HP and plays a sound, so each attempt costs another point.
            Case 16 ' Deep River (cant do that)
                pstrDisplay = "You could not swim well in this fast flowing river (-1HP), you manage to scramble back to the river bank. Next time better don't try something dangerous!" & vbNewLine
                paintPlayer(9) -= 1
                pblnHpReduce = True 'Reduce Player's HP
                pblnUpdate = True
                SOUND.WAV("Splash", 0)
            Case 23 ' Wood Door (closed)
                pstrDisplay = "You cannot go through the door without first opening it with whatever means you have."
            Case 24 ' Trap Door (closed)
                pstrDisplay = "You need to open the trap door first."
            Case 29 ' Wood Door Closed
                pstrDisplay = "You need to open the wood door first."
            ' This code moves the player to room 50 even though pstrDisplay is not empty.
            Case 34 ' To Endless Field
                pstrDisplay = "As you walk towards the endless field, you find that the environment surrounding you changes gradually..." & vbNewLine
                pstrDisplay += "You found yourself in a small hut! Wow, this seems like a transporter." & vbNewLine
                paintPlayer(14) = 50
                mblnNewRoom = True
                pblnUpdate = True
            Case Is >= 200
                pstrDisplay = "You cannot go that way!"
        End Select
    End Sub


    ''' <summary>
    ''' The door is written on both sides of the wall so the two rooms always agree. For example,
    ''' opening east from room 49 also sets the west side of room 50.
    ''' </summary>
    Public Sub REPLACEDOOR(ByVal vintDoortype As Integer)
        ' This is basically Open (D)oor. But instead of just open the door it changes the terrain of the room
        ' both open/close the door only get updated by this subroutine ONLY.
        ' Rooms' with a double doors for a room will comprise of two sub-room. For example, 
        ' Biro's pub is in grid (5,4) and (6,4) So if you open a door in Grid (5,19) to enter the room,
        ' than you must also open the door in grid (6,19) respectively to complete it, if not, you would be able to travel from
        ' grid (5,19) and go direct to the right into (7,19) as both sub-rooms are already connected unless the door is closed.
        Select Case paintTempItempos(pintResponse) ' which direction where the item is being used on (like lock/unlock)
            ' Direction codes are 1 N, 2 S, 3 E, 4 W, 5 NW, 6 NE, 7 SW and 8 SE. These differ from
            ' the terrain codes used in VALIDATEDIRECTION. Any other value changes nothing.
            Case 1 ' when open the door to the North
                ' Only column 1 of each direction array is written.
                paintNorth(1, paintPlayer(14)) = vintDoortype
                paintSouth(1, paintPlayer(14) - pintNorthval) = vintDoortype
            Case 2
                paintSouth(1, paintPlayer(14)) = vintDoortype
                paintNorth(1, paintPlayer(14) + pintSouthval) = vintDoortype
            Case 3
                paintEast(1, paintPlayer(14)) = vintDoortype
                paintWest(1, paintPlayer(14) + 1) = vintDoortype
            Case 4
                paintWest(1, paintPlayer(14)) = vintDoortype
                paintEast(1, paintPlayer(14) - 1) = vintDoortype
            Case 5
                paintNW(1, paintPlayer(14)) = vintDoortype
                paintSE(1, paintPlayer(14) - pintSEval) = vintDoortype
            Case 6
                paintNE(1, paintPlayer(14)) = vintDoortype
                paintSW(1, paintPlayer(14) - pintSWval) = vintDoortype
            Case 7
                paintSW(1, paintPlayer(14)) = vintDoortype
                paintNE(1, paintPlayer(14) + pintNEval) = vintDoortype
            Case 8
                paintSE(1, paintPlayer(14)) = vintDoortype
                paintNW(1, paintPlayer(14) + pintNWval) = vintDoortype
        End Select
    End Sub


    ''' <summary>
    ''' Both flags are set even when vintExp is 0, and a negative value lowers experience.
    ''' </summary>
    Public Sub ADDEXP(ByVal vintExp As Integer)
        ' This subroutine handles the addition of experience
        paintPlayer(2) += vintExp
        pblnExpIncrease = True ' Animate Experience increase and check for level up
        pblnScoreIncrease = True
    End Sub


    Public Sub GETRESPONSE(ByVal vintType As Integer)
        ' This Sub handles all response required to process most of the commands
        ' Eg. Use Item asks the Player "Which Item do you wish to Use"
        ' A Talk to a monster asks "Which monster do you wish to talk to"
        ' So on and so forth

        Select Case vintType
            ' Entry 0 is always Cancel, so each list position equals the slot number the player
            ' picks.
            Case 1 ' Pick Up Item
                Dim dlg As New frmInput()
                dlg.lblAction.Text = "PICK UP AN ITEM. . ."
                dlg.lblLstdesc.Text = "ITEMS IN THIS PLACE..."
                dlg.lstItem.Items.Add("0 - Don't pick up any item (Cancel)")
                Dim vintCount As Integer = 1
                While vintCount <= 8
                    ' Slots are filled from 1 upward, so the first zero ends the list and at most
                    ' 8 items are shown.
                    If paintRoomItem(paintPlayer(15), paintPlayer(14), vintCount) = 0 Then Exit While 'list all items within this grid
                    dlg.lstItem.Items.Add(CStr(vintCount) & " - " & pastrItem(paintRoomItem(paintPlayer(15), paintPlayer(14), vintCount)))
                    vintCount += 1
                End While
                dlg.ShowDialog()
                dlg.Dispose()
            Case 2 ' Drop An Item
                Dim dlg As New frmInput()
                dlg.lblAction.Text = "DROP AN ITEM . . ."
                dlg.lblLstdesc.Text = "CURRENT INVENTORY..."
                dlg.lstItem.Items.Add("0 - Don't drop up any item (Cancel)")
                Dim vintCount As Integer = 1
                While vintCount <= 15
                    ' Inventory slots 1 to 15 are stored in paintPlayer(20) to paintPlayer(34).
                    ' For example, slot 1 is index 20 and slot 15 is index 34.
                    If paintPlayer(vintCount + 19) = 0 Then Exit While
                    dlg.lstItem.Items.Add(CStr(vintCount) & " - " & pastrItem(paintPlayer(vintCount + 19)))
                    vintCount += 1
                End While
                dlg.ShowDialog()
                dlg.Dispose()
            Case 3 ' Use Item
                Dim dlg As New frmInput()
                dlg.lblAction.Text = "USE AN ITEM . . ."
                dlg.lblLstdesc.Text = "CURRENT INVENTORY ..."
                dlg.lstItem.Items.Add("0 - Don't use any item (Cancel)")
                Dim vintCount As Integer = 1 'use all items in inventory
                While vintCount <= 15
                    If paintPlayer(vintCount + 19) = 0 Then Exit While
                    dlg.lstItem.Items.Add(CStr(vintCount) & " - " & pastrItem(paintPlayer(vintCount + 19)))
                    vintCount += 1
                End While
                dlg.ShowDialog()
                dlg.Dispose()
            Case 4 ' Cast spell on Monster
                Dim dlg As New frmInput()
                dlg.lblAction.Text = "SELECT A MONSTER TO CAST SPELL ON..."
                dlg.lblLstdesc.Text = "MONSTER IN THE ROOM"
                dlg.lstItem.Items.Add("0 - Don't use any item (Cancel)")
                Dim vintCount As Integer = 1
                While vintCount <= 8
                    ' Monster slots follow the same rule as room items: they are packed, and the
                    ' list stops at the first zero.
                    If paintMon(paintPlayer(15), paintPlayer(14), vintCount) = 0 Then Exit While 'cast spell on all monsters within this grid
                    dlg.lstItem.Items.Add(CStr(vintCount) & " - " & pastrMonster(paintMon(paintPlayer(15), paintPlayer(14), vintCount)))
                    vintCount += 1
                End While
                dlg.ShowDialog()
                dlg.Dispose()
            Case 5
                ' nothing.
            Case 6 ' Examine Item
                Dim dlg As New frmInput()
                dlg.lblAction.Text = "SELECT AN ITEM TO EXAMINE..."
                dlg.lblLstdesc.Text = "EXAMINABLE ITEMS..."
                dlg.lstItem.Items.Add("0 - Don't Examine (Cancel)")
                For i As Integer = 1 To lstExamine.Items.Count
                    dlg.lstItem.Items.Add(CStr(i) & " - " & lstExamine.Items(i - 1))
                Next
                dlg.ShowDialog()
                dlg.Dispose()
                ' As we will go back bycick the menu, subtract 1 from the position number as it is listed 
                ' from the teller "actual number"
                lstExamine.SelectedIndex = pstrResponse - 1
            Case Else
        End Select
    End Sub


    Private Sub txtKeypress_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKeypress.KeyUp
        Dim vblnDone As Boolean
        ' Trimming and upper-casing make the keyword match ignore case and surrounding spaces.
        Dim pstrCommand As String = Trim(txtKeypress.Text).ToUpper()
        vblnDone = False
        ' Enter hands the full text to PROCESSCOMMAND and returns before the keyword match, so the
        ' box is not cleared here.
        If e.KeyCode = Keys.Return Then
            PROCESSCOMMAND(pstrCommand)
            Exit Sub
        End If
        ' This match runs on every key release, so a command fires as soon as its word is
        ' complete, without Enter. For example, typing EXAMINE fires at EXAM.
        Select Case pstrCommand
            Case "ATTACK", "FIGHT", "BASH", "KILL"
                ' Monster slots are packed, so an empty slot 1 means there is no monster here. In
                ' that case the text is left in the box.
                If paintMon(paintPlayer(15), paintPlayer(14), 1) <> 0 Then
                    ATTACK()
                    vblnDone = True
                End If
            Case "USE", "DRINK", "EAT"
                ' An empty first inventory slot means the inventory is empty.
                If paintPlayer(20) <> 0 Then
                    USEITEM()
                    vblnDone = True
                End If
            Case "PICK", "TAKE", "GET"
                If paintRoomItem(paintPlayer(15), paintPlayer(14), 1) <> 0 Then
                    PICKITEM()
                    vblnDone = True
                End If
            Case "DROP", "DISPOSE", "PUT DOWN"
                If paintPlayer(20) <> 0 Then
                    DROPITEM()
                    vblnDone = True
                End If
            Case "BREAK", "SMASH"
                BREAKITEM()
                vblnDone = True
            Case "OPEN"
                OPENOBJ()
                vblnDone = True
            Case "CLOSE", "SHUT"
                CLOSEOBJ()
                vblnDone = True
            Case "LOOK", "EXAM", "STUDY", "BROWSE", "INVESTIGATE"
                ' The examine selection is made before EXAMINE runs, so EXAMINE sees the chosen
                ' item.
                GETRESPONSE(6)
                EXAMINE()
                vblnDone = True
            Case "RUN", "ESCAPE"
                With txtEvent
                    .Text += "[" & pstrCommand & "]" & vbNewLine
                End With
                With txtEvent
                    .Text += "If you wish to escape from this place, just click or key in the direction you want to go." & vbNewLine
                End With
                SCROLLTXTEVENT()
                vblnDone = True
            Case "WALKTHRU", "WALKTHROUGH", "SOLUTION"
                With txtEvent
                    .Text += "[" & pstrCommand & "]" & vbNewLine
                End With
                With txtEvent
                    .Text += "The walktrhu is contained in the 'Solution' folder when you first downloaded the files." & vbNewLine
                End With
                With txtEvent
                    .Text += "Just take note that the walkthru is not the most comprehensive one, but will enable you to complete the game." & vbNewLine
                End With
                With txtEvent
                    .Text += "In order to score maximum score, you need to do more than what is provided in the walkthru." & vbNewLine
                End With
                SCROLLTXTEVENT()
                vblnDone = True
            Case "HELP", "I AM STUCK", "INSTRUCTION"
                With txtEvent
                    .Text += "[" & pstrCommand & "]" & vbNewLine
                End With
                With txtEvent
                    .Text += "The walktrhu is contained in the 'Solution' folder when you first downloaded the files." & vbNewLine
                End With
                With txtEvent
                    .Text += "Solution folder contains walkthru file and maps. Other than that general help is available at the game title screen, just click on the appropriate button." & vbNewLine
                End With
                SCROLLTXTEVENT()
                vblnDone = True
            Case "INVENTORY"
                With txtEvent
                    .Text += "[" & pstrCommand & "]" & vbNewLine
                End With
                With txtEvent
                    .Text += "Your current inventory(if any) can be viewed at the bottom left of the screen." & vbNewLine
                End With
                With txtEvent
                    .Text += "You may click on it to examine them as well." & vbNewLine
                End With
                SCROLLTXTEVENT()
                vblnDone = True
            Case "READ"
                With txtEvent
                    .Text += "[" & pstrCommand & "]" & vbNewLine
                End With
                With txtEvent
                    .Text += "Use examine(shortcut: x,exm) and/or directly click on the list of items available for you to examine." & vbNewLine
                End With
                With txtEvent
                    .Text += "or pick up the item, if allowable, and use it." & vbNewLine
                End With
                SCROLLTXTEVENT()
                vblnDone = True
            Case Else
        End Select
        ' Text is cleared only when a command was handled; unmatched or blocked input stays for
        ' further typing.
        If vblnDone Then
            txtKeypress.Text = ""
        End If
    End Sub
End Class
