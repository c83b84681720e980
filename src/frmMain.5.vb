Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Member Variables "

    '' used to check whether this is a new room

#End Region

#Region " Windows Forms Designer generated code "

#End Region

#Region " Regular Subroutine "

    ''' <summary>
    ''' Refreshes every panel from the global player and room arrays, so it is called after any
    ''' change. The order matters: the rank-up dialog and the score run before the labels read them,
    ''' monster health is reset before the wounded check, rtxtDesc is rebuilt before the text is
    ''' appended, highlighting runs last, and mblnNewRoom is cleared only at the very end.
    ''' </summary>
    Public Sub UPDATEDISPLAY()
        Dim vintPercentComplete As Int32, vlngCurrentScore As Int32, vobj As frmRankUp, vintCount As Int32

        '' reset highlight
        pstrItemhighlight = ""
        pstrMonhighlight = ""

        '' incase the current hp > than   max hp
        If paintPlayer(9) > paintPlayer(10) Then paintPlayer(9) = paintPlayer(10)

        '' if the require exp has achieved, then rank up automatically
        If paintPlayer(2) >= paintRank(paintPlayer(1) - 1) Then
            ' The dialog is modal, so the lines below see whatever it changes in the player array.
            vobj = New frmRankUp
            vobj.ShowDialog()
        End If

        '' calculate the current score and place into player score
        GETSCORE(vlngCurrentScore)
        paintPlayer(8) = vlngCurrentScore

        lblName.Text = pstrPlayername

        lblCRank.Text = pastrRank(paintPlayer(1))

        '' update exp
        lblExp.Text = paintPlayer(2).ToString("N0")
        lblExp.ForeColor = Color.PaleGreen

        '' check whether the exp array is on maxium, if it is than players exp is more than 9999999999
        If paintPlayer(1) - 1 = 0 Then
            ' When the threshold index would be 0, a fixed figure is shown in place of a lookup.
            lblNRank.Text = "9999999999"
        Else
            lblNRank.Text = paintRank(paintPlayer(1) - 1).ToString("N0")
        End If

        '' update weapon
        lblWeapon.Text = pastrItem(paintPlayer(3))
        lblWeapon.ForeColor = Color.Black

        lblArmour.Text = pastrItem(paintPlayer(4))
        lblArmour.ForeColor = Color.Black


        '' update coins
        lblCoins.Text = paintPlayer(5).ToString("N0")
        lblCoins.ForeColor = Color.PaleGreen

        '' update kill
        lblKill.Text = paintPlayer(6).ToString("N0")
        lblKill.ForeColor = Color.PaleGreen

        '' update maze completion
        lblMring.Text = paintPlayer(7)
        lblMring.ForeColor = Color.PaleGreen

        '' update score
        lblScore.Text = paintPlayer(8).ToString("N0")
        lblScore.ForeColor = Color.PaleGreen

        '' update hpoint
        lblHpoint.Text = paintPlayer(9)
        lblHpoint.ForeColor = Color.PaleGreen

        lblMaxpt.Text = paintPlayer(10)
        lblMaxpt.ForeColor = Color.PaleGreen

        '' update strength
        lblStrength.Text = paintPlayer(11)
        lblStrength.ForeColor = Color.PaleGreen

        '' update dexterity 
        lblDexterity.Text = paintPlayer(12)
        lblDexterity.ForeColor = Color.PaleGreen

        '' update intelligence
        lblIntell.Text = paintPlayer(13)
        lblIntell.ForeColor = Color.PaleGreen

        '' display percentage complete
        '' diff becoz maze and wilderness complete
        vintPercentComplete = CInt(((paintPlayer(16) + paintPlayer(7)) / pintCompletion) * 100)
        ' CInt rounds halves to even: 3 parts done of 8 gives 37.5 and shows 38%, while 1 of 8
        ' gives 12.5 and shows 12%. pintCompletion must be above zero, or the quotient is not
        ' finite and CInt throws.
        lblComplete.Text = vintPercentComplete & "%"

        '' update lblRoomID
        lblRoomID.Text = "ROOM:(" & paintPlayer(15) & "," & paintPlayer(14) & ")"

        '' update lblDesc
        lblDesc.Text = pastrRoomDesc(paintRoomDesc(paintPlayer(15), paintPlayer(14)))

        '' display desc
        rtxtDesc.Text = pastrRoomDesc(paintRoomDesc2(paintPlayer(15), paintPlayer(14))) & vbCrLf
        '' show inventory
        DISPLAYINVITEM()

        '' if mblnNewRoom, get new monster health (if any)
        If mblnNewRoom = True Then
            For vintCount = 1 To 8
                ' A new room resets the current health of all eight monster slots to their full
                ' value. DISPLAYMONSTER2 marks a monster "(Wounded)" when its full value is above
                ' this current value, so the reset must run before that call.
                paintCMon(vintCount) = paintMonHP(paintMon(paintPlayer(15), paintPlayer(14), vintCount))
            Next
        End If

        '' this is a new room, add description to the event window
        If mblnNewRoom = True And mintEventLine >= 5000 Then     ''clear text box
            txtEvent.Text = ""
            txtEvent.Text = "* " & lblDesc.Text & " *" & vbCrLf
            mintEventLine = mintEventLine + 1
        End If
        ' The counter goes up once per room entered, not once per text line. At 5000 or more, a
        ' new room replaces the whole event box with just its heading instead of appending to it.
        If mblnNewRoom = True And mintEventLine < 5000 Then     ''no clear box
            txtEvent.Text &= vbCrLf
            txtEvent.Text &= "* " & lblDesc.Text & " *" & vbCrLf
            mintEventLine = mintEventLine + 1
        End If
        '' display 'weapon' in red if weapon has been damaged
        If pblnWeapon = True Then
            ' Each change flag colours its label for one refresh only and is then cleared, so the
            ' next refresh shows the default colour again.
            lblWeapon.ForeColor = Color.Red
            pblnWeapon = False
        End If

        '' display 'armour' if damaged in red
        If pblnArmour = True Then
            lblArmour.ForeColor = Color.Red
            pblnArmour = False
        End If

        '' display 'HPoint' if reduced
        If pblnHpReduce = True Then
            lblHpoint.ForeColor = Color.PaleVioletRed
            pblnHpReduce = False
        End If

        '' display 'HPoint' if increased 
        If pblnHpIncrease = True Then
            ' This test runs after the reduce test, so when both flags are set the label shows
            ' Yellow.
            lblHpoint.ForeColor = Color.Yellow
            pblnHpIncrease = False
        End If

        '' display 'exp' if exp has increased
        If pblnExpIncrease = True Then
            lblExp.ForeColor = Color.Yellow
            pblnExpIncrease = False
        End If

        '' display 'coins' if coins has increased
        If pblnCoinsIncrease = True Then
            lblCoins.ForeColor = Color.Yellow
            pblnCoinsIncrease = False
        End If

        '' display 'Kill' if kill has increased
        If pblnKillIncrease = True Then
            lblKill.ForeColor = Color.Yellow
            pblnKillIncrease = False
        End If

        '' display 'Maze Completion' if maze completion has increased
        If pblnMringIncrease = True Then
            lblMring.ForeColor = Color.Yellow
            pblnMringIncrease = False
        End If

        '' display 'Score' if score has increased
        If pblnScoreIncrease = True Then
            lblScore.ForeColor = Color.Yellow
            pblnScoreIncrease = False
        End If

        '' display 'Score' if score has reduced
        If pblnScoreReduce = True Then
            ' This test runs after the increase test, so when both flags are set PaleVioletRed
            ' wins.
            lblScore.ForeColor = Color.PaleVioletRed
            pblnScoreReduce = False
        End If

        '' display 'Max Hpoint' if increased
        If pblnMhpIncrease = True Then
            lblMaxpt.ForeColor = Color.Yellow
            pblnMhpIncrease = False
        End If

        '' display 'Max Hpoint' if decreased
        If pblnMhpReduce = True Then
            lblMaxpt.ForeColor = Color.PaleVioletRed
            pblnMhpReduce = False
        End If

        '' display 'strength' if increased
        If pblnStrgIncrease = True Then
            lblStrength.ForeColor = Color.Yellow
            pblnStrgIncrease = False
        End If

        '' display 'strength' if reduced
        If pblnStrgReduce = True Then
            lblStrength.ForeColor = Color.PaleVioletRed
            pblnStrgReduce = False
        End If

        '' display 'Dexterity' if increased 
        If pblnDexIncrease = True Then
            lblDexterity.ForeColor = Color.Yellow
            pblnDexIncrease = False
        End If

        '' display 'Intelligence' if increased 
        If pblnIntelIncrease = True Then
            lblIntell.ForeColor = Color.Yellow
            pblnIntelIncrease = False
        End If

        '' display 'Intelligence' if decreased 
        If pblnIntelDecrease = True Then
            lblIntell.ForeColor = Color.PaleVioletRed
            pblnIntelDecrease = False
        End If

        '' check if dead
        If paintPlayer(9) <= 0 Or pblnGameover = True Then GAMEOVER()

        '' look at options that are available (from the room array)
        For vintCount = 1 To 4
            Select Case vintCount
                Case 1
                    lblOpt1.Text = pastrOption(paintRoomOption(paintPlayer(15), paintPlayer(14), vintCount))

                    ' An option value of 0 means no option, and both its button and its label are
                    ' hidden.
                    If paintRoomOption(paintPlayer(15), paintPlayer(14), vintCount) = 0 Then

                        btnOpt1.Visible = False
                        lblOpt1.Visible = False
                    Else
                        btnOpt1.Visible = True
                        lblOpt1.Visible = True
                        lblOpt1.BackColor = Color.LightGreen
                    End If
                Case 2
                    lblOpt2.Text = pastrOption(paintRoomOption(paintPlayer(15), paintPlayer(14), vintCount))

                    If paintRoomOption(paintPlayer(15), paintPlayer(14), vintCount) = 0 Then

                        btnOpt2.Visible = False
                        lblOpt2.Visible = False
                    Else
                        btnOpt2.Visible = True
                        lblOpt2.Visible = True
                        lblOpt2.BackColor = Color.LightGreen
                    End If
                Case 3
                    lblOpt3.Text = pastrOption(paintRoomOption(paintPlayer(15), paintPlayer(14), vintCount))

                    If paintRoomOption(paintPlayer(15), paintPlayer(14), vintCount) = 0 Then

                        btnOpt3.Visible = False
                        lblOpt3.Visible = False
                    Else
                        btnOpt3.Visible = True
                        lblOpt3.Visible = True
                        lblOpt3.BackColor = Color.LightGreen
                    End If
                Case 4
                    lblOpt4.Text = pastrOption(paintRoomOption(paintPlayer(15), paintPlayer(14), vintCount))

                    If paintRoomOption(paintPlayer(15), paintPlayer(14), vintCount) = 0 Then

                        btnOpt4.Visible = False
                        lblOpt4.Visible = False
                    Else
                        btnOpt4.Visible = True
                        lblOpt4.Visible = True
                        lblOpt4.BackColor = Color.LightGreen
                    End If
            End Select
        Next

        '' desc amendment (not available in room array)
        DESCAMEND()

        '' display monsters (if any)
        DISPLAYMONSTER2()

        '' display items (if any)
        DISPLAYITEM2()


        '' configure text highlighted
        TEXTHIGHLIGHT()

        '' display weapon or armour charteristic in examine box
        UPDATEEXAMINEBOX()

        '' to scroll to the bottom
        SCROLLTXTEVENT()

        '' clear new room 
        mblnNewRoom = False

    End Sub

    Public Sub SCROLLTXTEVENT()
        '' to scroll to the bottom  
        txtEvent.SelectionStart = txtEvent.Text.Length
        txtEvent.SelectionLength = 0
        txtEvent.ScrollToCaret()
        ' Focus goes back to txtKeypress so key strokes keep reaching it after buttons or dialogs.
        txtKeypress.Focus()  '' set the focus on the txtkeypress for keystrokes
    End Sub

    Public Sub DISPLAYINVITEM()
        '' lists the items carried by the player in the inventory box
        Dim vintCount As Int32

        LstInventory.Items.Clear()

        For vintCount = 20 To 34
            ' Slots 20 to 34 give fifteen inventory places, and the list stops at the first empty
            ' slot. Items must therefore be packed from slot 20 with no gaps, or later items are
            ' hidden.
            If paintPlayer(vintCount) = 0 Then Exit Sub

            Dim vstrItemlist As String
            ' Shown numbers start at 1: slot 20 is listed as "1-" and slot 34 as "15-".
            vstrItemlist = vintCount - 19 & "-" & pastrItem(paintPlayer(vintCount))
            LstInventory.Items.Add(vstrItemlist)
        Next
    End Sub

    Public Sub DESCAMEND()
        '' room amendement to scripted description (depending on special scenerio)

        '' special sequence of initial game start (code to ensure that the below only run once then record in special array)
        If paintSpecial(3) = 0 Then
            '' then run frmMessage
            pstrMtitle = "..."
            pstrDisplay = "''Who are we? We find that we live on an insignificant planet of a humdrum star lost in a galaxy "
            pstrDisplay &= "tucked away in some forgotten corner of a universe in which there are far more galaxies than people. ''" & vbCrLf & vbCrLf
            pstrDisplay &= "Carl Sagan (1934 - 1996)"
            pintSound = 11
            Dim vobj As New frmMessage()
            vobj.ShowDialog()

            pstrMtitle = "The story begins..."
            pstrDisplay = "You woke up from your seat and noticed that clothes were thrown everywhere and "
            pstrDisplay &= "not a single living or dead body could be found."
            pstrDisplay &= "You were not sure how long had you been lying unconscious on your seat."
            pstrDisplay &= "The last thing you remembered was the pilot's voice lingering in your head:"
            pstrDisplay &= "''We are heading into some turbulance, please fasten your seat belt...''"

            paintSpecial(3) = 1
            pintSound = 12

            '' then run frmMessage
            Dim vobj3 As New frmMessage()
            vobj3.ShowDialog()

            ' The event box is overwritten here, so anything logged earlier in this refresh is
            ' replaced by the story text.
            txtEvent.Text = "The story begins..." & vbCrLf
            txtEvent.Text &= pstrDisplay & vbCrLf

            '' stop the wav
            SOUND.WMPMIDI.controls.stop()
        End If

        ' Clearing this keeps the intro text out of the room note and out of the highlighting in
        ' TEXTHIGHLIGHT.
        pstrDisplay = ""

        ' paintPlayer(15) is the first room index and paintPlayer(14) the second, matching every
        ' room array lookup in this form.
        Select Case paintPlayer(15)     '' x axis (1st co-ordinate)
            Case 1      '' aboveground

                Select Case paintPlayer(14)   '' y axis (2nd co-ordinate)

                    Case 6 To 65    '' within forest region

                        Select Case paintPlayer(14)  '' what room

                            Case 6      '' secluded waterfall
                                If mblnNewRoom = True Then      '' new room ?
                                    SOUND.WAV("Water1", 0)
                                End If
                            Case 14     '' dogs
                                If mblnNewRoom = True Then      '' new room ?
                                    ' Both this room and room 15 test the second monster slot of
                                    ' room (1,15), not their own.
                                    If paintMon(1, 15, 2) Then SOUND.WAV("Bark", 0)
                                End If
                            Case 15     '' many dogs
                                ' Unlike the sounds, this note is not limited to a new room, so it
                                ' shows on every refresh while the test holds.
                                If paintMon(1, 15, 2) Then
                                    pstrDisplay = "Opps! So many dogs here! It might be tough to get rid all of them at once!"
                                End If
                            Case 16, 21, 30, 39, 49     '' waterfalls
                                If mblnNewRoom = True Then SOUND.WAV("Water1", 0)
                            Case 28     '' extensive wetland with monster
                                If mblnNewRoom = True Then SOUND.WAV("Wind2", 0)
                            Case 29     '' lavatory 
                                ' The test reads room (1,38), not this room.
                                If paintMon(1, 38, 1) Then  '' if bats is present
                                    If mblnNewRoom = True Then      '' new room ?
                                        pstrDisplay = "You hear some strange noises coming out from the lavatory..."
                                        SOUND.WAV("Bats", 0)
                                    End If
                                End If

                            Case 31, 40     '' waterfall and spring and canopy tree
                                If mblnNewRoom = True Then
                                    SOUND.WAV("Water2", 0)
                                End If

                            Case 65    '' bark tree
                                '' check to see if sheedec being successful
                                CHKEXMID(65, 512)

                                If pblnOption = True Then       '' opp side
                                    pstrDisplay = "A tall bark tree catches your attention."
                                Else
                                    pstrDisplay = "A tall bark tree with a small hole at the trunk catches your attention."
                                End If

                        End Select

                End Select

        End Select

        '' display new pstrdisplay only if there is somethin to show
        If pstrDisplay <> "" Then
            rtxtDesc.Text &= pstrDisplay & vbCrLf
        End If

        '' to display clear obvious exit
        Dim lngExit As Boolean = False


        pstrDirectionhighlight = ""

        rtxtDesc.Text &= "Obvious Exits:" & vbCrLf

        ' The eight compass exits are listed only for values that are non-zero and below 200. Up,
        ' Down, In and Out need only be non-zero.
        If paintNorth(paintPlayer(15), paintPlayer(14)) <> 0 And paintNorth(paintPlayer(15), paintPlayer(14)) < 200 Then
            pstrDirectionhighlight &= "North"
            lngExit = True
        End If

        If paintSouth(paintPlayer(15), paintPlayer(14)) <> 0 And paintSouth(paintPlayer(15), paintPlayer(14)) < 200 Then
            ' lngExit records whether an exit is already listed, so a comma goes between names
            ' only, giving for example "North, East, Up".
            If lngExit = True Then pstrDirectionhighlight &= ", "
            pstrDirectionhighlight &= "South"
            lngExit = True
        End If

        If paintEast(paintPlayer(15), paintPlayer(14)) <> 0 And paintEast(paintPlayer(15), paintPlayer(14)) < 200 Then
            If lngExit = True Then pstrDirectionhighlight &= ", "
            pstrDirectionhighlight &= "East"
            lngExit = True
        End If

        If paintWest(paintPlayer(15), paintPlayer(14)) <> 0 And paintWest(paintPlayer(15), paintPlayer(14)) < 200 Then
            If lngExit = True Then pstrDirectionhighlight &= ", "
            pstrDirectionhighlight &= "West"
            lngExit = True
        End If

        If paintNW(paintPlayer(15), paintPlayer(14)) <> 0 And paintNW(paintPlayer(15), paintPlayer(14)) < 200 Then
            If lngExit = True Then pstrDirectionhighlight &= ", "
            pstrDirectionhighlight &= "Northwest"
            lngExit = True
        End If

        If paintNE(paintPlayer(15), paintPlayer(14)) <> 0 And paintNE(paintPlayer(15), paintPlayer(14)) < 200 Then
            If lngExit = True Then pstrDirectionhighlight &= ", "
            pstrDirectionhighlight &= "Northeast"
            lngExit = True
        End If

        If paintSW(paintPlayer(15), paintPlayer(14)) <> 0 And paintSW(paintPlayer(15), paintPlayer(14)) < 200 Then
            If lngExit = True Then pstrDirectionhighlight &= ", "
            pstrDirectionhighlight &= "Southwest"
            lngExit = True
        End If

        If paintSE(paintPlayer(15), paintPlayer(14)) <> 0 And paintSE(paintPlayer(15), paintPlayer(14)) < 200 Then
            If lngExit = True Then pstrDirectionhighlight &= ", "
            pstrDirectionhighlight &= "Southeast"
            lngExit = True
        End If

        If paintUP(paintPlayer(15), paintPlayer(14)) <> 0 Then
            If lngExit = True Then pstrDirectionhighlight &= ", "
            pstrDirectionhighlight &= "Up"
            lngExit = True
        End If

        If paintDOWN(paintPlayer(15), paintPlayer(14)) <> 0 Then
            If lngExit = True Then pstrDirectionhighlight &= ", "
            pstrDirectionhighlight &= "Down"
            lngExit = True
        End If

        If paintIN(paintPlayer(15), paintPlayer(14)) <> 0 Then
            If lngExit = True Then pstrDirectionhighlight &= ", "
            pstrDirectionhighlight &= "In"
            lngExit = True
        End If

        If paintOUT(paintPlayer(15), paintPlayer(14)) <> 0 Then
            If lngExit = True Then pstrDirectionhighlight &= ", "
            pstrDirectionhighlight &= "Out"
            lngExit = True
        End If

        '' if no exit
        If lngExit = False Then pstrDirectionhighlight &= "None"

        rtxtDesc.Text &= pstrDirectionhighlight & vbCrLf

        Exit Sub

    End Sub

    Public Sub TEXTHIGHLIGHT()
        ''SELECT TEXT TO BE HIGHLIGHTED AND COLORED
        Try
            '' highlighted current item/s available
            If pstrItemhighlight <> "" Then
                ' Each search covers only characters 1 to 1000 and selects only the first
                ' case-sensitive match. Text before index 1 or past 1000 is not coloured, and any
                ' exception from a search is swallowed below, which leaves the text uncoloured.
                FindMyText(pstrItemhighlight, 1, 1000)
                HIGHLIGHT(4)        '' selected text becomes orange background 
            End If

            '' highlighted current monster/s available
            If pstrMonhighlight <> "" Then
                FindMyText(pstrMonhighlight, 1, 1000)
                HIGHLIGHT(3)        '' selected text becomes red background
            End If

            '' highlighted obvious exits 
            FindMyText("Obvious Exits:", 1, 1000)
            HIGHLIGHT(6)        '' selected text becomes cyan background

            If pstrDirectionhighlight <> "" Then
                FindMyText(pstrDirectionhighlight, 1, 1000)
                HIGHLIGHT(5)        '' selected text green yellow font
            End If

            '' highlighted room description for special event
            If pstrDisplay <> "" Then
                FindMyText(pstrDisplay, 1, 1000)
                HIGHLIGHT(1)        '' selected text becomes cyan font
            End If
        Catch vobjException As Exception

        End Try
    End Sub

    ' Purpose: The HighLight sub procedure highlights a selected item

    Public Sub HIGHLIGHT(ByVal vintType As Int32)
        Select Case vintType
            Case 1
                ' Case 5 sets no bold, unlike the background highlights.
                rtxtDesc.SelectionColor = Color.Cyan  ''blend in with black background
            Case 2  ''not used in LD
                rtxtDesc.SelectionColor = Color.Black
                ChangeBold()
                rtxtDesc.SelectionBackColor = Color.LightPink
            Case 3  ''monster highlight
                rtxtDesc.SelectionColor = Color.White
                ChangeBold()
                rtxtDesc.SelectionBackColor = Color.Red
            Case 4  ''item highlight
                rtxtDesc.SelectionColor = Color.Black
                ChangeBold()
                rtxtDesc.SelectionBackColor = Color.SandyBrown
            Case 5  ''direction highlight
                rtxtDesc.SelectionColor = Color.GreenYellow
                rtxtDesc.SelectionBackColor = Color.Black
            Case 6  ''exit highlight
                rtxtDesc.SelectionColor = Color.Black
                ChangeBold()
                rtxtDesc.SelectionBackColor = Color.Cyan
        End Select

        ' Collapsing the selection stops the next FindMyText or any typing from taking on this
        ' colour and font.
        rtxtDesc.SelectionLength = 0
    End Sub

    ' Name: FindMyText
    ' Inputs: text to find, location to star searching (Int32), location
    '   to stop searching (Int32)
    ' Returns: Int32 value
    ' Effects: Searches RichTextBox.Text for the string in "SearchText"
    ' Note: This procedure only selects the first occurance of the Search-
    '   Text. By using the return value of this function and incrementing
    '   it value for searchstart a user can FindMyText in a Do..Loop and
    '   "find" all of the occurances of SearchText.

    Public Function FindMyText( _
        ByVal searchText As String, _
        ByVal searchStart As Int32, _
        ByVal searchEnd As Int32) As Int32

        ' variable to hold return value; assume not found
        Dim returnValue As Int32 = -1

        ' Ensure that a search string was actually specified.
        If searchText.Length > 0 _
            And searchStart >= 0 _
            And (searchEnd > searchStart Or searchEnd = -1) Then

            ' Find the position of search text
            Dim indexToText As Int32 = rtxtDesc.Find( _
                searchText, searchStart, searchEnd, RichTextBoxFinds.MatchCase)

            ' Determine whether the text was found in Text.
            If indexToText >= 0 Then
                ' Return the index to the specified search text.
                returnValue = indexToText
            End If
        End If
        ' Returns -1 when nothing is found or when the arguments are rejected. A searchEnd of -1
        ' searches to the end of the text.
        Return returnValue
    End Function

    ''CHANGE BOLD FONT
    Public Sub ChangeBold()
        ' Bold text.
        Dim currentFont As Font = rtxtDesc.SelectionFont
        Dim newFontStyle As FontStyle

        newFontStyle = FontStyle.Bold

        ' Only Bold is set, so any italic or underline on the selection is dropped. SelectionFont
        ' is Nothing when the selection mixes fonts, and the exception that follows is absorbed by
        ' the Try in TEXTHIGHLIGHT.
        rtxtDesc.SelectionFont = New Font( _
            currentFont.FontFamily, currentFont.Size, newFontStyle)

    End Sub

    Public Sub DISPLAYMONSTER2()
        '' displays monsters in room, if player has seen
        '' purpose: description has been given, player still can see what monster is in room
        Dim vintCount As Int32

        ' The count is reset first so it stays 0 when the room is empty.
        pintMonCount = 0                '' incase monster not found

        ' Slot 1 empty means no monsters. If slot 2 is empty, only one is listed, without a
        ' number, and the loop is skipped.
        If paintMon(paintPlayer(15), paintPlayer(14), 1) = 0 Then Exit Sub      ''if no monsters in room

        If paintMon(paintPlayer(15), paintPlayer(14), 2) <> 0 Then
            pstrMonhighlight = "The following monsters are here..." '' highlight red
            rtxtDesc.Text &= pstrMonhighlight & vbCrLf
        Else
            pstrMonhighlight = "There is a monster here..." '' highlight red
            rtxtDesc.Text &= pstrMonhighlight & vbCrLf
            rtxtDesc.Text &= pastrMonster(paintMon(paintPlayer(15), paintPlayer(14), 1))

            If paintMonHP(paintMon(paintPlayer(15), paintPlayer(14), 1)) > paintCMon(1) Then
                rtxtDesc.Text &= " (Wounded)"
            End If

            rtxtDesc.Text &= vbCrLf

            '' represent that only 1 monster in room
            pintMonCount = 1

            Exit Sub            '' no need for the For...Next
        End If

        For vintCount = 1 To 8
            ' Up to eight monsters are listed, stopping at the first empty slot, and pintMonCount
            ' ends as the number shown.
            If paintMon(paintPlayer(15), paintPlayer(14), vintCount) = 0 Then Exit For     ''nothing more down in array

            '' keep track number of monster in room for scoring
            pintMonCount += 1

            rtxtDesc.Text &= vintCount & " - " & pastrMonster(paintMon(paintPlayer(15), paintPlayer(14), vintCount))

            If paintMonHP(paintMon(paintPlayer(15), paintPlayer(14), vintCount)) > paintCMon(vintCount) Then
                rtxtDesc.Text &= " (Wounded)"
            End If

            rtxtDesc.Text &= vbCrLf
        Next

    End Sub

    Public Sub DISPLAYITEM2()
        '' displays items in the room, if already noted by player
        '' purpose: a description has been given, but player still can see items in the room

        Dim vintCount As Int32

        ' Slot 1 empty means no items. If slot 2 is empty the singular heading is used, and up to
        ' five items are listed, stopping at the first zero.
        If paintRoomItem(paintPlayer(15), paintPlayer(14), 1) = 0 Then Exit Sub     ''no items in room

        '' if the second position is empty, there is only one item
        If paintRoomItem(paintPlayer(15), paintPlayer(14), 2) = 0 Then
            pstrItemhighlight = "You see an Item here..."
            rtxtDesc.Text &= "You see an Item here..." & vbCrLf
        Else
            pstrItemhighlight = "Some Items are seen in this place..."
            rtxtDesc.Text &= "Some Items are seen in this place..." & vbCrLf
        End If

        For vintCount = 1 To 5
            If paintRoomItem(paintPlayer(15), paintPlayer(14), vintCount) = 0 Then Exit For     ''nothing more down in array
            rtxtDesc.Text &= pastrItem(paintRoomItem(paintPlayer(15), paintPlayer(14), vintCount))
            ' This look-ahead reads slot vintCount + 1, so with five items it reads slot 6. The
            ' items array must have that index, and it must be zero there for the list to end
            ' without a trailing comma.
            If paintRoomItem(paintPlayer(15), paintPlayer(14), vintCount + 1) <> 0 Then rtxtDesc.Text &= ", "    ''if another one come up
        Next

        rtxtDesc.Text &= vbCrLf

    End Sub

    Public Sub GETUSERNAME(ByRef pstrPlayername As String)
        '' get user name from frmentry
        Dim vblnExit As Boolean = False

        '' check whether pstrResponse has changed
        Do While vblnExit = False
            Dim vfentry As New frmEntry()
            With vfentry
                .Text = "ENTER PLAYER'S NAME (MAX 15 Character)"
                .lblDisplay.Text = "Enter your name (Max 15 Character)"
                .txtEntry.Text = "ADVENTURER"
                .lblRemark.Text = "If you subsequently save the game, Player's name will be utilised as the saved filename."
                .ShowDialog()
            End With

            ' The dialog repeats until the reply is non-empty and at most 15 characters. The reply
            ' is also used as the save filename.
            If pstrResponse <> "" Then
                If pstrResponse.Length <= 15 Then vblnExit = True
            End If
        Loop

        ' The ByRef parameter shadows the global of the same name, so the caller's argument
        ' receives the reply.
        pstrPlayername = pstrResponse

    End Sub

#End Region

End Class
