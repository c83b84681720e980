' Runs the scripted effects of examining the scene, a direction or an inventory item. Each
' PROCESSEXM routine reads an examine code from paintExmitem at the given index. A Select Case on
' that code then adds items, monsters, options or new examine codes, changes player values, plays
' a sound and logs text to txtEvent. Most cases in PROCESSEXMENV replace their own code, so each
' examination moves a chain on one stage, such as 530, 531, 540, 541, 542 in room 42. A case that
' changes state sets blnUpdate, and UPDATEDISPLAY runs once after the Select. LstInventory_Click
' logs the clicked item's name and description and handles the paper note 209 itself.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region

#Region "Private Code - Examine map pointers"
    '***Examine map pointers***

    Public Sub PROCESSEXMENV(ByVal vintIndex As Integer)
        ' Only cases that change game state set this flag; 528 and the failing branch of 548 leave
        ' it False and so cause no refresh.
        Dim blnUpdate As Boolean = False

        ' vintIndex selects an entry of paintExmitem, and the code stored there picks the case; a
        ' code with no case here has no effect.
        Select Case paintExmitem(vintIndex)

                'GREEN - BLUE ROOM (ELECTRICITES)
            Case 501 'Green - Blue
                ' The item goes to the room whose number is then passed to REPLACEEXAM. Swapping
                ' 501 for 500 means later examinations no longer reach this case, so the item and
                ' the point added to paintPlayer(16) are given once.
                ADDITEM(201, 29)
                REPLACEEXAM(29, 501, 500)
                SOUND.WAV("Found")
                blnUpdate = True
                paintPlayer(16) += 1


            Case 502 'Green room
                ' Stage one in room 38: 502 is retired as 503, and a new examine code 506 and
                ' option 2 are added. Code 504, below, gives item 1 when it is replaced by 505.
                REPLACEEXAM(38, 502, 503)
                ADDEXAM(38, 506)
                ADDOPTIONID(38, 2)
                blnUpdate = True

            Case 504 'Green - Blue
                REPLACEEXAM(38, 504, 505)
                ADDITEM(1, 38)
                SOUND.WAV("Found")
                blnUpdate = True
                paintPlayer(16) += 1

            Case 507 'Blue
                txtEvent.Text += "You found a first aid kit on one of the passenger seat." & vbCrLf
                ADDITEM(202, 11)
                REPLACEEXAM(11, 507, 508)
                SOUND.WAV("Found")
                blnUpdate = True
                paintPlayer(16) += 1

            Case 510 'Red
                ADDITEM(100, 2) 'Pistol
                paintSpecial(9) = 2 'pistol has 4 bullets
                ADDITEM(206, 2) 'Baggage tags belong to the cold darkness spirit
                REPLACEEXAM(2, 510, 511)
                SOUND.WAV("Found")
                blnUpdate = True
                paintPlayer(16) += 1

            Case 515
                ' Room 57: 515 becomes 516 and a new code 517 is added, so the next examination
                ' there offers a different target.
                ADDEXAM(57, 517)
                REPLACEEXAM(57, 515, 516)
                blnUpdate = True
                paintPlayer(16) += 1

            Case 512
                ' Room 65 chain: 512 becomes 513 and opens code 514. Examining 514 then turns it
                ' into 521 and adds options 14 and 16, with a score point at each stage.
                REPLACEEXAM(65, 512, 513)
                ADDEXAM(65, 514)
                blnUpdate = True
                paintPlayer(16) += 1

            Case 514
                REPLACEEXAM(65, 514, 521)
                ADDOPTIONID(65, 14)
                ADDOPTIONID(65, 16)
                blnUpdate = True
                paintPlayer(16) += 1

            Case 524
                REPLACEEXAM(50, 524, 525)
                ADDITEM(218, 50)
                blnUpdate = True
                SOUND.WAV("Found")
                paintPlayer(16) += 1

            ' Only text is logged. No code is replaced and blnUpdate stays False, so each
            ' examination of 528 repeats the same two lines.
            Case 528
                'Green blue room
                'Blue - faries
                txtEvent.Text += "The faries look harmless and pleading you to release them. But you noticed there is some unknown purple gas lingering below the container." & vbCrLf
                txtEvent.Text += "The faries seem to be immuned from the gas, but you are not sure if the gas can harm you?..." & vbCrLf

            Case 530 '***** Group One Quest *** GREY or Yellow -  Paintings in the Impressionist gallery
                ' The title, text and sound number are stored in shared fields before the modal
                ' frmMessage is shown. ShowDialog blocks until the player closes it, and only then
                ' is the same text appended to txtEvent.
                pstrMtitle = "Examining paintings..."
                pstrDisplay = "The pale stone colour of the faces changes as you look at them." & vbCrLf
                pstrDisplay = pstrDisplay & "You sense that something bad might happen if you continue looking at it..."
                pintSound = 9
                Dim OBJMSG530 As New frmMessage
                OBJMSG530.ShowDialog()
                txtEvent.Text += pstrDisplay & vbCrLf
                ' Room 42 moves one step per examination: 530 warns, 531 releases monster 13, 540
                ' costs stats, and 541 reveals the button and ends at 542.
                REPLACEEXAM(42, 530, 531)
                blnUpdate = True

            Case 531 'Leviathan appears
                pstrMtitle = "Examining paintings..."
                pstrDisplay = "The pale stone colour of the faces continue to change as you look at it..." & vbCrLf
                pstrDisplay = pstrDisplay & "A monster suddenly came out from the paintings!! A Face hunters!!"
                pintSound = 10
                Dim OBJMSG531 As New frmMessage
                OBJMSG531.ShowDialog()
                txtEvent.Text += pstrDisplay & vbCrLf

                REPLACEEXAM(42, 531, 540)
                ' Monster 13 is placed in room 42, whose code was just advanced past 531, so this
                ' encounter cannot repeat through this case.
                ADDMONSTER(13, 42)
                blnUpdate = True

            Case 532 'To get the cloth that can make flammable liqud 2008-11-06
                'Grey
                ADDOPTIONID(67, 21)
                ' Option 21 is added to room 67 and code 532 is retired as 544. No item is given
                ' here, and the sound played is "Drop" rather than "Found".
                REPLACEEXAM(67, 532, 544)
                blnUpdate = True
                SOUND.WAV("Drop")
                paintPlayer(16) += 1

            Case 540 'Faceless hunters
                pstrMtitle = "Examining paintings..."
                pstrDisplay = "The texture of the faces continue to change as you look at it!" & vbCrLf
                pstrDisplay = pstrDisplay & "The begin to whisper a demonic incantation..." & vbCrLf
                pstrDisplay = pstrDisplay & "You are feeling headache...(-1 Intelligence point, -5 hit points)"
                pintSound = 9
                Dim OBJ401 As New frmMessage
                OBJ401.ShowDialog()
                txtEvent.Text += pstrDisplay & vbCrLf

                REPLACEEXAM(42, 540, 541)
                ' For example, paintPlayer(13) = 5 and paintPlayer(9) = 30 become 4 and 25. No
                ' lower bound is applied in this method.
                paintPlayer(13) = paintPlayer(13) - 1 'Intelligence point reduce
                paintPlayer(9) = paintPlayer(9) - 5
                pblnIntelDecrease = True
                pblnHpReduce = True
                blnUpdate = True

            Case 541 'The button
                pstrMtitle = "Examining paintings..."
                pstrDisplay = "You found a button on one of the eyes of amongst the faces."
                pintSound = 6
                Dim OBJ402 As New frmMessage
                OBJ402.ShowDialog()
                txtEvent.Text += pstrDisplay & vbCrLf

                REPLACEEXAM(42, 541, 542)
                ' Option 23 is what this chain finally unlocks in room 42. Code 542 has no case
                ' here, so later examinations do nothing in this routine.
                ADDOPTIONID(42, 23)
                blnUpdate = True
                paintPlayer(16) += 1

            Case 548  'Fish carrying the ship pieces 2008-12-19
                ' The option is unlocked only when paintPlayer(7) equals exactly 5. Any other
                ' value logs the message and leaves 548 in place, so the player can examine again
                ' later.
                If paintPlayer(7) = 5 Then
                    ADDOPTIONID(81, 24)
                    REPLACEEXAM(81, 548, 549)
                    blnUpdate = True
                    paintPlayer(16) += 1 'Add score
                Else
                    txtEvent.Text += "But you only holding less than 5 magnetic stones!" & vbCrLf
                End If

        End Select

        If blnUpdate = True Then UPDATEDISPLAY()

    End Sub

    ''' <summary>
    ''' Handles the paper note the same way as PROCESSEXMINV, but swaps it through REPLACEITEM with
    ''' 47 as the third argument.
    ''' </summary>
    Public Sub PROCESSEXMRITEM(ByVal vintIndex As Integer)
        'Examine inventory items
        Dim blnUpdate As Boolean = False

        Select Case paintExmitem(vintIndex)

            Case 209 'Missing passenger-RED
                ' 210 has no case here, so the story and pop-ups below run only on the first
                ' examination of the note.
                REPLACEITEM(209, 210, 47)
                blnUpdate = True

                pstrMtitle = "Examining paper note..."
                pstrDisplay = "This is a note hastily scribbled by 'Joe', one of the passenger you got acquinted on the flight."
                pstrDisplay = pstrDisplay & "It reads like this:'Help!We have been abducted by a strange-looking eight-headed creature who claim to control the order of the universe!'" & vbCrLf
                pstrDisplay = pstrDisplay & "'Crystal ball in the hut shall be your guide!'" & vbCrLf

                Dim OBJMSG513 As New frmMessage
                OBJMSG513.ShowDialog()
                txtEvent.Text += pstrDisplay & vbCrLf
                ' The second pop-up appears only while paintSpecial(5) is 0; this routine reads
                ' that value but never changes it.
                If paintSpecial(5) = 0 Then
                    pstrMtitle = "Pondering..."
                    pstrDisplay = "Abduction? Why were you not been abducted?" & vbCrLf
                    pstrDisplay = pstrDisplay & "What had happened?"
                    Dim OBJMSG514 As New frmMessage
                    OBJMSG514.ShowDialog()
                    txtEvent.Text += pstrDisplay & vbCrLf
                End If
        End Select

        If blnUpdate = True Then UPDATEDISPLAY()

    End Sub

    Public Sub PROCESSEXMDIR(ByVal vintIndex As Integer)
        Dim blnUpdate As Boolean = False

        ' Several cases also test the current room in paintPlayer(14) and the view position in
        ' paintExmitempos(vintIndex), because the same code, such as 202, is handled differently
        ' in different places.
        Select Case paintExmitem(vintIndex)
            Case 2 'RED ROOM - there is no lever for first time
                ' paintSpecial(4) works as a one-time flag: it is set to 1 once the lever is
                ' reported, so later examinations of code 2 do nothing.
                If paintSpecial(4) = 0 Then
                    txtEvent.Text += "There is a lever at the side of the emergency exit door." & vbCrLf
                    ' paintPlayer(14) is passed as the room number; the other cases compare the
                    ' same value against room numbers such as 10, 12 and 28.
                    ADDOPTIONID(CInt(paintPlayer(14)), 1)
                    paintSpecial(4) = 1
                    blnUpdate = True
                    paintPlayer(16) += 1
                    SOUND.WAV("Found")
                End If

            Case 202 'BLUE
                Select Case paintPlayer(14)
                    Case 10 'Alien green
                        If paintExmitempos(vintIndex) = 3 Then 'bushA
                            pstrMtitle = "Examining bush..."
                            pstrDisplay = "Suddenly something came out from the bush!! Oh no, a little green alien!!"
                            pintSound = 8
                            Dim OBJMSG201 As New frmMessage
                            OBJMSG201.ShowDialog()
                            txtEvent.Text += pstrDisplay & vbCrLf

                            ADDMONSTER(5, 10) 'alien green 
                            ' Setting room 10's east view to 201, a code with no case here, stops
                            ' this bush from spawning the alien again; the west view and the SE
                            ' view of room 28 get the same treatment below.
                            paintEast(1, 10) = 201 'Become undiscovered
                            blnUpdate = True
                        End If

                        If paintExmitempos(vintIndex) = 4 Then 'bushB
                            ADDMONSTER(6, 10) 'alien red
                            paintWest(1, 10) = 201 'become undiscovered
                            pstrMtitle = "Examining bush..."
                            pstrDisplay = "Suddenly something came out from the bush!! Oh no, a little red alien!!"
                            pintSound = 8
                            Dim OBJMSG201A As New frmMessage
                            OBJMSG201A.ShowDialog()
                            txtEvent.Text += pstrDisplay & vbCrLf

                            blnUpdate = True
                        End If

                    Case 28 'True Gold
                        If paintExmitempos(vintIndex) = 8 Then 'bushDE
                            ADDMONSTER(7, 28) 'alien Purple
                            paintSE(1, 28) = 201 'Become undiscovered
                            'GREEN PURPLE
                            pstrMtitle = "Examining bush..."
                            pstrDisplay = "Suddenly something jumps out from the bush!! Oh no, a little purple alien!!"
                            pintSound = 8
                            Dim OBJMSG204B As New frmMessage
                            OBJMSG204B.ShowDialog()
                            txtEvent.Text += pstrDisplay & vbCrLf

                            blnUpdate = True
                        End If
                End Select

            Case 205 'GRAY PLAIN A - crystal ball
                If paintPlayer(14) = 10 Then
                    If paintExmitempos(vintIndex) = 1 Then 'position Bush/view
                        ' Two-step reveal on room 10's north view: examining 205 turns it into
                        ' 206, and examining 206 then sets it to 23 and changes the room
                        ' description to 538.
                        paintNorth(1, 10) = 206
                        blnUpdate = True
                        paintPlayer(16) += 1
                    End If
                End If

            Case 206 'GRAY PLAIN B - crystal ball
                If paintPlayer(14) = 10 Then
                    If paintExmitempos(vintIndex) = 1 Then
                        paintNorth(1, 10) = 23
                        paintRoomDesc2(1, 10) = 538 'room description
                        blnUpdate = True
                        SOUND.WAV("Found")
                        paintPlayer(16) += 1
                    End If
                End If

            Case 209 '209 - RUINED SHED - LEVER
                If paintPlayer(14) = 12 Then
                    If paintExmitempos(vintIndex) = 4 Then 'View - west
                        ' Setting room 12's west view to 211 sends later examinations to the case
                        ' below, which repeats the whisper without adding options 19 and 20 or the
                        ' score again.
                        paintWest(1, 12) = 211
                        ADDOPTIONID(12, 19) 'add pull lever
                        ADDOPTIONID(12, 20) 'insert 200 gold coins
                        txtEvent.Text += "There is a whisper:''Pull the lever, you will get a holy water, you can only do this twice!''" & vbCrLf
                        txtEvent.Text += "You must have at least 200 gold coins to do so..." & "You notice there is a slot for you to insert the gold coins." & vbCrLf
                        blnUpdate = True
                        SOUND.WAV("Found")
                        paintPlayer(16) += 1
                    End If
                End If

            Case 211
                txtEvent.Text += "There is a whisper:''Pull the lever, you will get a holy water, you can only do this twice!''" & vbCrLf
                txtEvent.Text += "You must have at least 200 gold coins to do so..." & "You notice there is a slot for you to insert the gold coins." & vbCrLf
                ' This case only logs and scrolls txtEvent; blnUpdate stays False, so no full
                ' refresh happens.
                SCROLLTXTEVENT()

            Case 213 'Examine gray plain - Altar
                ' pblnOption is read right after CHKOPTIONID(60, 22). Option 22 and the score are
                ' added only while it is False, so repeated examinations do not add the option
                ' twice.
                CHKOPTIONID(60, 22)
                If pblnOption = False Then
                    ADDOPTIONID(60, 22)
                    blnUpdate = True
                    paintPlayer(16) += 1
                    SOUND.WAV("Found")
                End If

        End Select

        If blnUpdate = True Then UPDATEDISPLAY()

    End Sub

    Public Sub PROCESSEXMINV(ByVal vintIndex As Integer)
        'Examine inventory items
        Dim blnUpdate As Boolean = False

        Select Case paintExmitem(vintIndex)

            Case 100 'Examine pistol
                ' Shots left are 6 minus paintSpecial(9); with the 2 stored when the pistol is
                ' found, this reports 4.
                txtEvent.Text += "The short gun has " & CStr(6 - paintSpecial(9)) & " shots left." & vbCrLf

            Case 107 'Examine bolt rifle
                ' The remaining count is 8 minus paintSpecial(8); for example, 3 gives "5 more
                ' shots".
                txtEvent.Text += "The rifle can be used for " & CStr(8 - paintSpecial(8)) & " more shots." & vbCrLf

            Case 209 'Missing passenger-RED
                ' The note becomes 210 in the inventory before the pop-ups, so only the first
                ' examination shows them, and the UPDATEDISPLAY call at the end shows the swap.
                REPLACEINVENTORY(209, 210)
                blnUpdate = True

                pstrMtitle = "Examining Paper note..."
                pstrDisplay = "This is a note hastily scribbled by 'Joe', one of the passenger you got acquinted on the flight."
                pstrDisplay = pstrDisplay & "It read like this:'Help!We have been abducted by a strange-looking eight-headed creature who claim to control the order of the universe!'" & vbCrLf
                pstrDisplay = pstrDisplay & "'Crystal ball in the hut shall be your guide!'" & vbCrLf

                Dim OBJMSG513 As New frmMessage
                OBJMSG513.ShowDialog()
                txtEvent.Text += pstrDisplay & vbCrLf
                If paintSpecial(5) = 0 Then
                    pstrMtitle = "Pondering..."
                    pstrDisplay = "Abduction? Why were you not been abducted?" & vbCrLf
                    pstrDisplay = pstrDisplay & "What had happened?"

                    Dim OBJMSG514 As New frmMessage
                    OBJMSG514.ShowDialog()
                    txtEvent.Text += pstrDisplay & vbCrLf
                End If
        End Select

        If blnUpdate = True Then UPDATEDISPLAY()

    End Sub

    Private Sub LstInventory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LstInventory.Click
        ' -1 means no row is selected; leaving here also keeps the click from counting as a move.
        If LstInventory.SelectedIndex = -1 Then Exit Sub
        pintMove += 1
        Dim blnUpdate As Boolean
        ' List row i is held in paintPlayer(i + 20), so the first row reads paintPlayer(20). That
        ' value indexes both the name table pastrItem and the description table pastrItemExam.
        txtEvent.Text += "[" & pstrPlayername & " examines " & pastrItem(CInt(paintPlayer(LstInventory.SelectedIndex + 1 + 19))) & "]" & vbCrLf
        txtEvent.Text += pastrItemExam(CInt(paintPlayer(LstInventory.SelectedIndex + 1 + 19))) & vbCrLf

        ' Both log lines above are written before any replacement, so the note is still shown
        ' under the name and text of item 209.
        Select Case paintPlayer((LstInventory.SelectedIndex + 1 + 19))
            Case 209 'Missing passenger-RED
                REPLACEINVENTORY(209, 210)
                blnUpdate = True

                pstrMtitle = "Examining Paper note..."
                pstrDisplay = "This is a note hastily scribbled by 'Joe', one of the passenger you got acquinted on the flight."
                pstrDisplay = pstrDisplay & "It read like this:'Help!We have been abducted by a strange-looking eight-headed creature who claim to control the order of the universe!'" & vbCrLf
                pstrDisplay = pstrDisplay & "'Crystal ball in the hut shall be your guide!'" & vbCrLf

                Dim OBJMSG513 As New frmMessage
                OBJMSG513.ShowDialog()
                txtEvent.Text += pstrDisplay & vbCrLf
                If paintSpecial(5) = 0 Then
                    ' The dialog object is created before the fields are set, but ShowDialog is
                    ' called after them. This pondering text points to the crystal ball, unlike
                    ' the other two routines.
                    Dim OBJMSG514 As New frmMessage
                    pstrMtitle = "Pondering..."
                    pstrDisplay = "Abduction? Why were you not been abducted?" & vbCrLf
                    pstrDisplay = pstrDisplay & "Perhaps a crystal ball might tell you what had happened?"
                    OBJMSG514.ShowDialog()
                    txtEvent.Text += pstrDisplay & vbCrLf
                End If
        End Select

        ' For the note, the display refreshes twice: once here and once after mintEventLine moves
        ' on by 2. That matches the two lines logged at the top of every click.
        If blnUpdate = True Then UPDATEDISPLAY()
        mintEventLine += 2
        UPDATEDISPLAY()
    End Sub

#End Region

End Class
