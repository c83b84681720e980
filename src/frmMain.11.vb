Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rewards the player for the monster in slot mintMonSelected, then removes it from the room.
    ''' Rewards are coins, experience, kill count and first-kill text.
    ''' </summary>
    Public Sub MONSTERDEAD()
        ' *************************************************
        ' This function handles treatment for defeat monster
        ' *************************************************

        Dim intMHP As Integer
        Dim intMCoin As Integer
        Dim intExp As Double
        Dim intMstr As Integer
        Dim intMint As Integer
        Dim intSpeed As Integer
        Dim intUp As Integer
        Dim intPRD As Integer

        Dim intPoint As Integer
        Dim objRandom As RandomGenerator
        ' ----- INCREMENT MONSTERS DEFEATED COUNTER
        paintSpecial(10) = paintSpecial(10) + 1

        ' ----- MANIPULATE REQUIRED MONSTER SECTORS
        intMCoin = paintMonCoin(paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected))
        ' Every lookup through the monster's id must happen before the slot is zeroed near the end
        ' of this routine, or it would read monster 0.
        intMHP = paintMonHP(paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected))

        ' ----- RANDOMLY INCREASE COIN DROPPED
        objRandom = New RandomGenerator
        ' The bonus coin bound scales with the monster's hit points. Example: 50 HP gives bounds 1
        ' and 5.
        objRandom.GenerateValue(1, intMHP / 10)
        intUp = objRandom.randomValue
        intMCoin = intMCoin + intUp

        txtEvent.Text = txtEvent.Text & pstrPlayername & " found " & intMCoin & " Gold Coins from the " & pastrMonster(paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected)) & "'s body!" & vbCrLf

        ' ----- INCREASE EVENT INDEX COUNTER
        mintEventLine = mintEventLine + 1

        ' ----- Set Flag for Status Coin to indicate increase
        paintPlayer(5) = paintPlayer(5) + intMCoin
        pblnCoinsIncrease = True
        ' ----- IDENTIFY VALUE TO INCREASE PLAYERS EXPERIENCE

        intExp = paintMonExp(paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected))
        intMstr = paintMonStrg(paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected))
        intMint = paintMonIntel(paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected))
        intSpeed = paintMonDex(paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected))
        intPRD = paintMonAttack(paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected))


        Select Case paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected)
            Case 1 To 54
                objRandom.GenerateValue(intMstr, intMHP / 5 + 1)
                intUp = objRandom.randomValue
                ' "/" is floating division and the sum is rounded when it is stored in the
                ' Integer. Example: exp 200, HP 40, attack 2, roll 10 gives 20 + 10 + 20 + 10 =
                ' 60.
                intPoint = (intExp / 10) + (intMHP / 4) + (10 * intPRD) + intUp

            Case Else
                objRandom.GenerateValue(intMstr, intMHP / 5 + 1)
                intUp = objRandom.randomValue
                ' Monster ids outside 1 to 54 get a smaller exp share and no attack term. Example:
                ' exp 300, HP 40, roll 10 gives 20 + 10 + 10 = 40.
                intPoint = (intExp / 15) + (intMHP / 4) + intUp
        End Select

        ' ----- SPECIAL ADDITIONAL BONUS 3000 EXP FOR KILLING MINIMUS'
        If paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected) = 47 Then
            intPoint = intPoint + 3000
            paintSpecial(17) = 1
        End If

        txtEvent.Text = txtEvent.Text & pstrPlayername & " Experience increased by " & intPoint & vbCrLf

        ' ----- INCREASE EVENT INDEX COUNTER
        mintEventLine = mintEventLine + 1

        ' The encounter flag is read here and below before it is set to True, so the first kill of
        ' a type gets its own music and message. Setting it earlier would suppress both.
        If pablnMonEncounter(paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected)) = True Then
            ' ----- Playing DEAD MUSIC PLAYBACK
            SOUND.MIDI("MonDead0", 0)
        Else
            Select Case paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected)
                Case 1 To 55
                    SOUND.MIDI("MonDead1", 0)
                Case 56 To 109
                    SOUND.MIDI("MonDead2", 0)
                Case Else
                    SOUND.MIDI("MonDead3", 0)
            End Select
        End If

        If pablnMonEncounter(paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected)) = False Then
            ' ----- LESS RANDOM AS IT SAYS CONGRATULATION AND DETAIL
            objRandom.GenerateValue(1, 3)
            intUp = objRandom.randomValue

            Select Case intUp
                Case 1
                    txtEvent.Text = txtEvent.Text & pstrPlayername & "'s first victory over " & pastrMonster(paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected)) & " is indeed very sweet!!" & vbCrLf
                Case 2
                    txtEvent.Text = txtEvent.Text & "Fear no more " & pastrMonster(paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected)) & " with your first victory over it!!" & vbCrLf
            End Select


            ' ----- Mark the first encounter MONSTER mentioned ABOVE
            pablnMonEncounter(paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected)) = True
        End If

        ' ----- RECORD EXPERIENCE
        paintPlayer(2) = paintPlayer(2) + intPoint
        ' ----- INCREMENT KILL COUNTER
        paintPlayer(6) = paintPlayer(6) + 1

        ' ----- OTHER FLAG INDICATOR IF THIS INCREASE PLAYER
        pblnExpIncrease = True
        pblnScoreIncrease = True
        pblnKillIncrease = True

        ' ----- DELETE THE MONSTER FROM MAP MONSTER FOR DEAD ONE
        paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected) = 0
        paintCMon(mintMonSelected) = 0

        ' Shift every later slot down one so live monsters stay packed from slot 1 with no gaps.
        ' ATTACK and EXAMINE test slot 1 for "room empty" and slot 2 for "group", so a gap would
        ' break both. Example: slots 5,12,7,0 with slot 1 killed become 12,7,0,0. When the
        ' selected slot is 8 the loop body never runs.
        For loopindex As Integer = mintMonSelected To 7
            paintMon(paintPlayer(15), paintPlayer(14), loopindex) = paintMon(paintPlayer(15), paintPlayer(14), loopindex + 1)
            paintCMon(loopindex) = paintCMon(loopindex + 1)
        Next

        ' Slot 8 has no successor to copy from, so it is cleared after the shift to avoid leaving
        ' a duplicate of the last monster.
        paintMon(paintPlayer(15), paintPlayer(14), 8) = 0
        paintCMon(8) = 0


    End Sub
    Public Sub WANDERMONSTER(ByVal intWander As Integer)

        Dim intDirect As Integer
        Dim intMGroup As Integer
        Dim intMonNum As Integer
        Dim objRandom As Random
        Dim intRandom1 As Integer
        Dim frmMessage1 As frmMessage


        ' ----- Determine if wander event happens
        ' ----- if intwander=0 - monster not randomly
        ' ----- if intwander=1 monster attack randomly on entrance
        ' ----- if intwander=2 monster attack randomly in the room
        ' ----- if intwander=3 monster attack randomly when leaving the room

        ' ----- still if there is a monster inside (attacked the player)
        ' ----- return back
        If paintMon(paintPlayer(15), paintPlayer(14), 8) <> 0 Then
            Exit Sub
        End If

        ' ----- NO MONSTER APPER IN ROOM FORD REPLY THEN EXIT
        If pastrRoomWander(paintPlayer(15), paintPlayer(14)) = "N" Then
            Exit Sub
        End If

        ' ----- increase monster in the room

        Select Case intWander
            Case 1
                ' ----- ENTER IN THE ROOM RANDOMLY INVOKES MONSTER
                objRandom = New Random
                intRandom1 = objRandom.Next()
                ' Next(100) returns 0 to 99, so intDirect is 1 to 100 and "<= 40" is a 40% chance.
                intDirect = 1 + objRandom.Next(100)

                If intDirect <= 40 Then
                    Dim objRandomMon2 As New Random
                    Dim intRandomMon2 As Integer
                    intRandomMon2 = objRandom.Next()
                    Do
                        intRandomMon2 = objRandom.Next()
                        Select Case paintPlayer(15)
                            Case 1
                                ' Gives ids 1 to 36 on level 1. The loop redraws until the id is
                                ' not 4, 9, 13 or 14.
                                intMonNum = 1 + objRandom.Next(36)
                        End Select
                    Loop Until (intMonNum <> 4 And intMonNum <> 9 And intMonNum <> 13 And intMonNum <> 14)

                    ' The message text is set before the modal dialog, and the same text is
                    ' appended to the event log after it closes.
                    pstrMtitle = "Wandering Monster!"
                    pstrDisplay = "A wandering monster suddenly appeared!!" & vbCrLf
                    pstrDisplay = pstrDisplay & "You see that " & pastrMonster(intMonNum) & " is right in front of you!"
                    ' ----- CALLING FORM MSG
                    frmMessage1 = New frmMessage
                    frmMessage1.ShowDialog()

                    txtEvent.Text = txtEvent.Text & pstrDisplay & vbCrLf

                    ' ----- Set the random monster encounter to create mon
                    intMGroup = 1
                    ADDMONSTER(intMonNum, paintPlayer(14))
                End If

            Case 2
                'rnd wandering monster based on room
                Dim objRandomMon As New Random
                intRandom1 = objRandomMon.Next()
                intDirect = 1 + objRandomMon.Next(100)
                ' Appearance chance here is 45%.
                If intDirect <= 45 Then
                    Dim objRandomMon2 As New Random
                    Dim intRandomMon2 As Integer
                    intRandomMon2 = objRandomMon.Next()
                    Select Case paintPlayer(15)
                        Case 1
                            intMonNum = 30 + objRandomMon.Next(105)
                    End Select

                    pstrMtitle = "Wandering Monster!"
                    pstrDisplay = "A wandering monster suddenly appeared!!" & vbCrLf
                    pstrDisplay = pstrDisplay & "You see that " & pastrMonster(intMonNum) & " is right in front of you!"
                    ' ----- CALLING FORM MSG
                    frmMessage1 = New frmMessage
                    frmMessage1.ShowDialog()

                    txtEvent.Text = txtEvent.Text & pstrDisplay & vbCrLf

                    ' ----- Set the random monster encounter to re-generate
                    intMGroup = 1
                    ADDMONSTER(intMonNum, paintPlayer(14))
                End If

            Case 3
                ' ----- SOMETIME LEAVING THE MONSTER GREAT WANDERER
                Dim objRandomMon As New Random
                intRandom1 = objRandomMon.Next()
                intDirect = 1 + objRandomMon.Next(100)
                If intDirect <= 40 Then
                    Dim objRandomMon2 As New Random
                    Dim intRandomMon2 As Integer
                    intRandomMon2 = objRandomMon.Next()
                    Select Case paintPlayer(15)
                        Case 1
                            ' Leaving the room draws from a wider range, ids 1 to 50 on level 1.
                            intMonNum = 1 + objRandomMon.Next(50)
                    End Select

                    pstrMtitle = "Wandering Monster!"
                    pstrDisplay = "A wandering monster suddenly appeared!!" & vbCrLf
                    pstrDisplay = pstrDisplay & "You see that " & pastrMonster(intMonNum) & " is right in front of you!"
                    ' ----- CALLING FORM MSG
                    frmMessage1 = New frmMessage
                    frmMessage1.ShowDialog()

                    txtEvent.Text = txtEvent.Text & pstrDisplay & vbCrLf

                    ' ----- Set the random monster encounter to re-generate
                    intMGroup = 1
                    ADDMONSTER(intMonNum, paintPlayer(14))
                End If

        End Select

        ' ----- UPDATE DISPLAY
        UPDATEDISPLAY()
    End Sub

    Private Sub btnAttack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttack.Click
        ' ------------------------------------------------------------------------
        ' This Procedure handles the entrance request to battle process
        ' ------------------------------------------------------------------------


        ATTACK()

    End Sub
    Public Sub ATTACK()
        ' ------------------------------------------------------------------------
        ' This Procedure handles the entrance request to battle process
        ' ------------------------------------------------------------------------

        pintMove = pintMove + 1
        ' Because slots are kept packed, an empty slot 1 means no monster is present. The move is
        ' still counted.
        If paintMon(paintPlayer(15), paintPlayer(14), 1) = 0 Then
            ' ----- ATTEMPT TO ATTACK AND NONE HERE
            txtEvent.Text = txtEvent.Text & "[ATTACK MONSTER]" & vbCrLf
            txtEvent.Text = txtEvent.Text & pstrPlayername & " raised his " & pastrItem(paintPlayer(3))
            txtEvent.Text = txtEvent.Text & " but found no visible target to attack..." & vbCrLf
            mintEventLine = mintEventLine + 3

            ' ----- UPDATE DISPLAY
            UPDATEDISPLAY()
            Exit Sub
        End If

        ' One monster gives battle mode 1 and two or more give mode 2. The battle result is read
        ' from pstrBattle after the modal form closes.
        If paintMon(paintPlayer(15), paintPlayer(14), 2) = 0 Then
            pintBattleMode = 1
        Else
            pintBattleMode = 2
        End If

        Dim frmBattle1 As frmBattle
        frmBattle1 = New frmBattle
        frmBattle1.ShowDialog()
        ' ----- WRITE BACKIN TO TEXTEVENT BOX

        txtEvent.Text = txtEvent.Text & pstrBattle & vbCrLf

        ' ----- UPDATE DISPLAY
        UPDATEDISPLAY()
    End Sub
    Private Sub btnSaveGame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveGame.Click
        'Save Game on File
        'EXPORT VR TO FILE
        ' Save to file section
        ' Changed saving data to use crypt.class (data is encrypted)
        Dim IVR, X1, X, X2 As Integer
        Dim fileToOpen As String
        Dim fileToSaveTo As String

        ' ----- Show confirmation need to save
        Dim inttemp As Integer
        Dim frmStatus1 As frmStatus

        ' ----- Show confirmation need to save
        inttemp = MessageBox.Show("Save Current Game? (will overwrite any existing file)", "Confirmation Needed...", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        ' Button2 (No) is the default, so pressing Enter does not overwrite a save.
        If inttemp = vbNo Then
            Exit Sub
        End If

        frmStatus1 = New frmStatus
        frmStatus1.Show("Saving Game File:" & pstrPlayername & ".ADV ...")

        TextBox1.Text = ""

        ' The save file is named after the player and any existing file of that name is replaced.
        fileToSaveTo = pstrPlayername & ".ADV"

        ' ----- WRITE PLAYERNAME DATA IN FILE
        TextBox1.Text = pstrPlayername & vbCrLf

        ' ----- DATA WRITES OF PUBLIC-FIELD DATA ARRAY
        For X1 = 1 To 34
            TextBox1.Text = TextBox1.Text & X1 & "," & paintPlayer(X1) & vbCrLf
        Next
        ' ----- DATA WRITES OF PUBLIC-FIELD DATA ARRAY
        For X1 = 1 To 8
            TextBox1.Text = TextBox1.Text & X1 & "," & paintCMon(X1) & vbCrLf
        Next

        ' ****** START *** MAPPING DATA DECLARE AND SAVE LARGE ARRAY BINARY
        ' ----- VR = ROOM NO/LEVEL, X2 = POSITION OF THE ROOM
        '-----FOR THE 1ST LEVEL DUNGEON WHICH IS 5x20 or 100 ROOMS!!!

        ' -----  FOR VR (SIZE 1 to 60 for special room FUTURE 61 to 100 SHOP ROOM) * X2 = 1 To 100
        IVR = paintPlayer(15)
        ' -----LOOP FOR 100 ROOMS LEVEL 1                        '
        For X2 = 1 To 100

            'Room Description - Statement
            TextBox1.Text = TextBox1.Text & "(" & IVR & "," & X2 & ") #" & paintRoomDesc(IVR, X2) & vbCrLf
            TextBox1.Text = TextBox1.Text & "(" & IVR & "," & X2 & ") #" & paintRoomDesc2(IVR, X2) & vbCrLf
            TextBox1.Text = TextBox1.Text & "(" & IVR & "," & X2 & ") #" & paintNorth(IVR, X2) & vbCrLf
            TextBox1.Text = TextBox1.Text & "(" & IVR & "," & X2 & ") #" & paintSouth(IVR, X2) & vbCrLf
            TextBox1.Text = TextBox1.Text & "(" & IVR & "," & X2 & ") #" & paintEast(IVR, X2) & vbCrLf
            TextBox1.Text = TextBox1.Text & "(" & IVR & "," & X2 & ") #" & paintWest(IVR, X2) & vbCrLf
            TextBox1.Text = TextBox1.Text & "(" & IVR & "," & X2 & ") #" & paintNW(IVR, X2) & vbCrLf
            TextBox1.Text = TextBox1.Text & "(" & IVR & "," & X2 & ") #" & paintNE(IVR, X2) & vbCrLf
            TextBox1.Text = TextBox1.Text & "(" & IVR & "," & X2 & ") #" & paintSW(IVR, X2) & vbCrLf
            TextBox1.Text = TextBox1.Text & "(" & IVR & "," & X2 & ") #" & paintSE(IVR, X2) & vbCrLf
            TextBox1.Text = TextBox1.Text & "(" & IVR & "," & X2 & ") #" & paintUP(IVR, X2) & vbCrLf
            TextBox1.Text = TextBox1.Text & "(" & IVR & "," & X2 & ") #" & paintDOWN(IVR, X2) & vbCrLf

            ' ----- ADDITIONAL ENTERING ROOM
            TextBox1.Text = TextBox1.Text & "(" & IVR & "," & X2 & ") #" & paintIN(IVR, X2) & vbCrLf
            TextBox1.Text = TextBox1.Text & "(" & IVR & "," & X2 & ") #" & paintOUT(IVR, X2) & vbCrLf
            For X = 1 To 8
                TextBox1.Text = TextBox1.Text & "(" & IVR & "," & X2 & ") #" & paintMon(IVR, X2, X) & vbCrLf

            Next
            For X = 1 To 30
                TextBox1.Text = TextBox1.Text & "(" & IVR & "," & X2 & ") #" & paintRoomItem(IVR, X2, X) & vbCrLf
            Next

            ' ----- EXAMINE AND EXMOPTION VALUE
            For X = 1 To 5
                TextBox1.Text = TextBox1.Text & "(" & IVR & "," & X2 & ") #" & paintRoomExam(IVR, X2, X) & vbCrLf
            Next
            For X = 1 To 4
                TextBox1.Text = TextBox1.Text & "(" & IVR & "," & X2 & ") #" & paintRoomOption(IVR, X2, X) & vbCrLf
            Next
        Next
        ' ****** END **** MAPPING DATA DECLARE AND SAVE LARGE ARRAY BINARY

        ' ----- WRITE WHAT IS MONSTER ARE ENCOUNTERED BY player
        For X1 = 1 To 330
            TextBox1.Text = TextBox1.Text & pablnMonEncounter(X1) & vbCrLf
        Next

        ' DATA WRITES OF SPECIAL DATA ARRAY
        For X1 = 1 To 50
            TextBox1.Text = TextBox1.Text & paintSpecial(X1) & vbCrLf
        Next

        ' ****** DATA WRITES OF GAME SETTING
        ' ----- WRITING DATA PLAY TOTAL MOVE
        TextBox1.Text = TextBox1.Text & pintMove & vbCrLf

        ' ----- WRITING VERSION OF THE GAME
        TextBox1.Text = TextBox1.Text & pstrVersion & vbCrLf
        TextBox1.Text = TextBox1.Text & pstrRegister & vbCrLf

        ' ****** END OF GAME SETTING

        ' ----- THE CIPHER-CODE LOGICS WILL TAKE SETP FOR WRITING THE FILE
        ' ----- USING EMBEDDED CODE PURE FILE I/O METHOD FOR READ/SAVE

        ' NEW WAY OF WRITING DATA

        fileToOpen = "tmplnr12"
        Dim cryptor As New crypt("encrypt")
        cryptor.filetoopen = fileToOpen
        cryptor.filetosave = fileToSaveTo
        cryptor.password = "Y7956895"

        Dim testString As String = TextBox1.Text

        If testString.Length < 1 Then
            MsgBox("Nothing in hidden textbox to encrypt.")
            Exit Sub
        End If

        ' FileMode.Create truncates any leftover temporary file from an earlier save.
        Dim fsWriter As New System.IO.FileStream(fileToOpen, System.IO.FileMode.Create, System.IO.FileAccess.Write, System.IO.FileShare.None)
        Dim swWriter As New System.IO.StreamWriter(fsWriter)
        swWriter.WriteLine(testString)
        ' Closing flushes the writer, and this must happen before cryptIt reads the file.
        swWriter.Close()
        fsWriter.Close()

        cryptor.cryptIt()

        Dim file As System.IO.FileInfo
        Try
            file = New System.IO.FileInfo(fileToOpen)
            ' A failure deleting the temporary file is reported as a save error and skips the
            ' success message.
            file.Delete()
        Catch ex As Exception
            MsgBox("ERROR SAVING FILE!")
            frmStatus1.Close()
            Exit Sub
        End Try

        frmStatus1.Close()
        MessageBox.Show("THE CURRENT GAME DATA HAS BEEN SAVED" & vbCrLf & "CLICK OK TO CONTINUE YOUR QUEST...", "SAVING GAME DATA", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

    End Sub

    Private Sub btnLoadGame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadGame.Click
        'Load Game on File
        'LOADS VR FROM FILE
        ' Load from File Section
        ' Changed loading data to use crypt.class (data is encrypted)
        ' Confirmation needed (To avoid accidential loading game data file)
        Dim inttemp As Integer
        inttemp = MessageBox.Show("Loading Data from existing file?", "Loading previous saved game data", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        If inttemp = vbNo Then
            Exit Sub
        End If

        ' ----- LOAD ANY PREVIOUS GAME FOR BOTH RESTORE AND DEFAULT FLAG
        LOADGAMEDIALOG()

        ' An empty file name from the dialog starts a new game instead of loading one.
        If pstrFilename <> "" Then
            ' ----- FILE MUST EXIST TO SHOW EXITING PREVIOUS SAVED GAME
            LOADGAME()
        Else
            ' ----- INITIALIZE DEFAULT NEW GAME
            NEWGAME()
        End If

        ' ----- ENABLE BUTTON CAN CLICK HERE
        ENABLEBUTTONS()

        ' ----- AFTER LOADING DATA INVOKE UPDATE THEN SET TO FOCUS
        ' ----- CONTROL TO KEY PRESS FOCUS AS BEGINNING OF GAME
        UPDATEDISPLAY()
        txtKeypress.Focus()

    End Sub
    Public Sub TRADER()
        ' ------------------------------------------------------------------------
        ' This Procedure handles the entrance request to trader feature
        ' ------------------------------------------------------------------------
        Dim frmTrader1 As frmTrader
        frmTrader1 = New frmTrader
        frmTrader1.ShowDialog()
        UPDATEDISPLAY()

    End Sub

    Private Sub btnTrader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrader.Click
        ' ------------------------------------------------------------------------
        ' This Procedure handles the entrance request to trader feature
        ' ------------------------------------------------------------------------
        TRADER()
    End Sub

    Private Sub lstExamine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstExamine.Click
        EXAMINE()
    End Sub
    Public Sub EXAMINE()
        ' ----- Process Route
        Dim intRoute As Integer

        ' With nothing selected the click is ignored and no move is counted.
        If lstExamine.SelectedIndex = -1 Then
            Exit Sub
        End If

        pintMove = pintMove + 1
        ' List indexes start at 0 while the exam arrays start at 1.
        intRoute = lstExamine.SelectedIndex + 1
        txtEvent.Text += "[" & pstrPlayername & " examines " & lstExamine.Items(lstExamine.SelectedIndex) & "]" & vbCrLf

        ' While any monster is present, only types 3 and 5 show their text. All other types stop
        ' here before the processing switch and add nothing to mintEventLine.
        If paintMon(paintPlayer(15), paintPlayer(14), 1) <> 0 Then
            Select Case paintExmtype(intRoute)
                Case Is = 3
                    ' ----- IF RUN INDICATOR THEN EXEMPT FROM
                    ' ----- MONSTER NOT ALLOWING EXAMINE SO EXIT
                    txtEvent.Text = txtEvent.Text & pastrExmitem(intRoute) & vbCrLf
                Case Is = 5
                    ' ----- IF RUN INDICATOR THEN EXEMPT FROM
                    ' ----- MONSTER NOT ALLOWING EXAMINE SO EXIT
                    txtEvent.Text = txtEvent.Text & pastrExmitem(intRoute) & vbCrLf
                Case Else
                    ' ----- SHOW MODE ADJUNCT IF THERE IS STILL HOSTILE MONSTER EXIST
                    If paintMon(paintPlayer(15), paintPlayer(14), 2) = 0 Then
                        txtEvent.Text = txtEvent.Text & "A nasty creature in this place is prohibiting you from examining the item closely." & vbCrLf
                        ' ----- IF EXISTING IN EVENT BOX AVOID EXAMINE PROCESS
                        SCROLLTXTEVENT()
                        Exit Sub
                    Else
                        txtEvent.Text = txtEvent.Text & "A group of nasty creatures in this place is preventing you from examining the item closely." & vbCrLf
                        SCROLLTXTEVENT()
                        Exit Sub
                    End If
            End Select
        Else
            txtEvent.Text = txtEvent.Text & pastrExmitem(intRoute) & vbCrLf
            ' Counts the header line and the item text line.
            mintEventLine = mintEventLine + 2
        End If


        Select Case paintExmtype(intRoute)
            Case 1
                ' ----- ENVIRONMENTAL ROUTINES
                PROCESSEXMENV(intRoute)

            Case 2
                ' ----- RANDOM ROUTINES
                PROCESSEXMRITEM(intRoute)
            ' Type 3 only shows the text above; there is no further processing.
            Case 3
                ' ----- PROCESS OBJECT EXAMINE ROUTES
            Case 4
                ' ----- PROCESS DIRECTION EXAMINE ROUTES
                PROCESSEXMDIR(intRoute)
            ' Type 5 is processed even when monsters are present.
            Case 5
                ' ----- PROCESS EXAMINE INV ITEM
                PROCESSEXMINV(intRoute)
        End Select


        ' ----- SCROLL BOTTOMOF EVENT LINE
        SCROLLTXTEVENT()

    End Sub
End Class
