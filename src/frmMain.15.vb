Option Strict Off
Option Explicit On

Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
#End Region
    ''' <summary>
    ''' Testing only slot 34 works because REMOVEINVENTORY keeps the inventory packed from slot 20,
    ''' so a zero there means a slot is free. If both the inventory and the floor are full, the item
    ''' stays in the box and pblnItem keeps whatever value it had. A caller reading it must clear it
    ''' first.
    ''' </summary>
    Sub PROCESSBOXITEM(ByVal vItem As Object)
        'Process the item if there is any in the box
        If paintPlayer(34) = 0 Then
            txtEvent.Text = txtEvent.Text & "You took it out and keep it as part of your inventory." & vbCrLf
            'Add to inventory
            ADDINVENTORY(vItem)
            pblnItem = True
        ElseIf paintRoomItem(paintPlayer(15), paintPlayer(14), 30) = 0 Then
            'Drop on the floor if maximum inventory limit has been reached
            txtEvent.Text = txtEvent.Text & "You took it out and put it on the floor as you are holding maximum limit of inventory." & vbCrLf
            ' The floor gets the same last-slot test, on room item slot 30 at the current
            ' location.
            ADDITEM(vItem, paintPlayer(14))
            pblnItem = True
        End If
        'Else leave in the box
    End Sub
    ''' <summary>
    ''' Only the first matching slot is changed, in place, so the item keeps its position. A
    ''' replacement of 0 would leave a gap that ADDINVENTORY fills before later slots.
    ''' </summary>
    Sub REPLACEINVENTORY(ByVal vintItem As Integer, ByVal vintItemreplace As Integer)
        'Search for the existance of the item in inventory
        Dim n As Integer
        Dim vblnFound As Boolean
        vblnFound = False
        For n = 20 To 34
            If paintPlayer(n) = vintItem Then
                'Found. Remove item in inventory
                paintPlayer(n) = vintItemreplace
                vblnFound = True
                Exit For
            End If
        Next
        If vblnFound = False Then
            MsgBox("ERROR! Cannot find item " & vintItem & " in inventory to replace with " & vintItemreplace & ".")
        End If
    End Sub
    ''' <summary>
    ''' This removes the first match, shifts the later slots down one, then clears slot 34, so items
    ''' stay packed from slot 20. Example: slots 20 to 22 holding 5, 7, 9 become 5, 9, 0 when 7 is
    ''' removed.
    ''' </summary>
    Sub REMOVEINVENTORY(ByVal vintItem As Integer)
        'Search for the existance of the item in inventory
        Dim n As Integer
        Dim vintIndex As Integer
        Dim vblnFound As Boolean
        vblnFound = False
        For n = 20 To 34
            If paintPlayer(n) = vintItem Then
                'Found. Remove item in inventory
                vintIndex = n
                vblnFound = True
                Exit For
            End If
        Next
        If vblnFound = False Then
            MsgBox("ERROR! Cannot find item " & vintItem & " in inventory.")
        Else
            For n = vintIndex To 33
                paintPlayer(n) = paintPlayer(n + 1)
            Next
            paintPlayer(34) = 0
        End If
    End Sub
    ''' <summary>
    ''' The loop has no upper bound, so callers must make sure a zero slot exists in 20 to 34, as
    ''' PROCESSBOXITEM does by checking slot 34. An item ID of 0 cannot be stored, since 0 marks a
    ''' free slot.
    ''' </summary>
    Sub ADDINVENTORY(ByVal vintItem As Integer)
        'Look for vacant slot
        Dim n As Integer
        n = 19
        Do
            n = n + 1
            If paintPlayer(n) = 0 Then
                'Vacant. Slot it in
                paintPlayer(n) = vintItem
                Exit Do
            End If
        Loop
    End Sub
    ''' <summary>
    ''' The answer comes back through the shared pblnItem flag, which is cleared first. Read it
    ''' right after this call.
    ''' </summary>
    Sub CHKINVENTORY(ByVal vintItem As Integer)
        'Check if item is in inventory
        pblnItem = False
        Dim n As Integer
        For n = 20 To 34
            If paintPlayer(n) = vintItem Then
                'Exists
                pblnItem = True
            End If
        Next
    End Sub
    '-----------------------------------------------------------------------------
    'Option Functions
    '-----------------------------------------------------------------------------
    Sub REMOVEOPTION(ByVal vintLoc As Integer, ByVal vintOption As Integer)
        'Courtesy function to remove an option in the room
        Select Case vintOption
            ' Each location has four option slots, 1 to 4, kept packed. Removing slot k shifts the
            ' slots after it down and zeroes slot 4, so A, B, C, D minus slot 2 gives A, C, D, 0.
            ' For slot 4 there is nothing to shift.
            Case 4
            Case Else
                Dim n As Integer
                For n = vintOption To 3
                    paintRoomOption(paintPlayer(15), vintLoc, n) = paintRoomOption(paintPlayer(15), vintLoc, n + 1)
                Next
        End Select
        paintRoomOption(paintPlayer(15), vintLoc, 4) = 0
    End Sub
    ''' <summary>
    ''' When the ID appears more than once, the last match within slots 1 to 4 is removed. With no
    ''' match nothing changes.
    ''' </summary>
    Sub REMOVEOPTIONID(ByVal vintLoc As Integer, ByVal vintOptionID As Integer)
        'Search for the existance of the option in the room
        Dim n As Integer
        Dim vintIndex As Integer
        Dim vblnFound As Boolean
        vblnFound = False
        For n = 1 To 4
            If paintRoomOption(paintPlayer(15), vintLoc, n) = vintOptionID Then
                'Found. Remove option
                vintIndex = n
                vblnFound = True
            End If
        Next
        If vblnFound Then REMOVEOPTION(vintLoc, vintIndex)
    End Sub
    ''' <summary>
    ''' If all four slots are taken, the option is not added and nothing reports it.
    ''' </summary>
    Sub CHKADDOPTION(ByVal vintLoc As Integer, ByVal vintOption As Integer)
        'Courtesy function to check existance and add option
        CHKOPTIONID(vintLoc, vintOption)
        'If not exist add
        If pblnOption = False Then
            Dim n As Integer
            For n = 1 To 4
                If paintRoomOption(paintPlayer(15), vintLoc, n) = 0 Then
                    paintRoomOption(paintPlayer(15), vintLoc, n) = vintOption
                    Exit For
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' The result goes to the shared pblnOption flag, which is cleared at the start.
    ''' </summary>
    Sub CHKOPTIONID(ByVal vintLoc As Integer, ByVal vintOptionID As Integer)
        'Check if option exist
        pblnOption = False
        Dim n As Integer
        For n = 1 To 4
            If paintRoomOption(paintPlayer(15), vintLoc, n) = vintOptionID Then
                'Already exist
                pblnOption = True
            End If
        Next
    End Sub
    ''' <summary>
    ''' Unlike CHKADDOPTION, this does not look for an existing copy, so the same ID can end up in
    ''' two slots. When all slots are full nothing is added.
    ''' </summary>
    Sub ADDOPTIONID(ByVal vintLoc As Integer, ByVal vintOptionID As Integer)
        'Look for vacant slot
        Dim n As Integer
        For n = 1 To 4
            If paintRoomOption(paintPlayer(15), vintLoc, n) = 0 Then
                'Vacant. Slot it in
                paintRoomOption(paintPlayer(15), vintLoc, n) = vintOptionID
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' This reads the options of the current location only, so changes made for other locations
    ''' appear once the player is there. Label text is set even for an empty slot, so pastrOption(0)
    ''' must be a valid entry. The LightGreen colour is reset on every call.
    ''' </summary>
    Sub TABULATEOPTIONS()
        'Insert options into the location
        Dim n As Integer
        For n = 1 To 4
            Select Case n
                Case 1
                    lblOpt1.Text = pastrOption(paintRoomOption(paintPlayer(15), paintPlayer(14), n))
                    If paintRoomOption(paintPlayer(15), paintPlayer(14), n) = 0 Then
                        btnOpt1.Visible = False
                        lblOpt1.Visible = False
                    Else
                        btnOpt1.Visible = True
                        lblOpt1.Visible = True
                        lblOpt1.BackColor = Color.LightGreen
                    End If
                Case 2
                    lblOpt2.Text = pastrOption(paintRoomOption(paintPlayer(15), paintPlayer(14), n))
                    If paintRoomOption(paintPlayer(15), paintPlayer(14), n) = 0 Then
                        btnOpt2.Visible = False
                        lblOpt2.Visible = False
                    Else
                        btnOpt2.Visible = True
                        lblOpt2.Visible = True
                        lblOpt2.BackColor = Color.LightGreen
                    End If
                Case 3
                    lblOpt3.Text = pastrOption(paintRoomOption(paintPlayer(15), paintPlayer(14), n))
                    If paintRoomOption(paintPlayer(15), paintPlayer(14), n) = 0 Then
                        btnOpt3.Visible = False
                        lblOpt3.Visible = False
                    Else
                        btnOpt3.Visible = True
                        lblOpt3.Visible = True
                        lblOpt3.BackColor = Color.LightGreen
                    End If
                Case 4
                    lblOpt4.Text = pastrOption(paintRoomOption(paintPlayer(15), paintPlayer(14), n))
                    If paintRoomOption(paintPlayer(15), paintPlayer(14), n) = 0 Then
                        btnOpt4.Visible = False
                        lblOpt4.Visible = False
                    Else
                        btnOpt4.Visible = True
                        lblOpt4.Visible = True
                        lblOpt4.BackColor = Color.LightGreen
                    End If
            End Select
        Next n
    End Sub
    ''' <summary>
    ''' Only the first matching slot is replaced, and with no match nothing changes. Replacing with
    ''' 0 leaves a gap that TABULATEOPTIONS hides and ADDOPTIONID fills next.
    ''' </summary>
    Sub REPLACEOPTIONID(ByVal vintLoc As Integer, ByVal vintID As Integer, ByVal vintReplaceID As Integer)
        'Replace an ID for another
        Dim n As Integer
        For n = 1 To 4
            If paintRoomOption(paintPlayer(15), vintLoc, n) = vintID Then
                paintRoomOption(paintPlayer(15), vintLoc, n) = vintReplaceID
                Exit For
            End If
        Next n
    End Sub
    ''' <summary>
    ''' Each handler serves both the button and its label, so clicking either sends the slot number
    ''' that TABULATEOPTIONS filled.
    ''' </summary>
    Private Sub btnOpt1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpt1.Click, lblOpt1.Click
        OPTIONRESPONSE(1)
    End Sub
    Private Sub btnOpt2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpt2.Click, lblOpt2.Click
        OPTIONRESPONSE(2)
    End Sub
    Private Sub btnOpt3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpt3.Click, lblOpt3.Click
        OPTIONRESPONSE(3)
    End Sub
    Private Sub btnOpt4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpt4.Click, lblOpt4.Click
        OPTIONRESPONSE(4)
    End Sub
    '-----------------------------------------------------------------------------
    'High Score Functions
    '-----------------------------------------------------------------------------
    Public Sub SETHIGHSCORE()
        'Check if the current score qualify for the hall of fame and act accordingly
        'Set a flag for score qualification
        Dim vintScoreFlag As Integer
        ' paintHOF(1) to paintHOF(5) hold scores in descending order, with 1 the top place.
        ' paintHOF2 to paintHOF4 and the two string arrays are parallel columns and must always
        ' move together.
        Dim vintPercentage As Integer
        Dim vintPlayerScoreIndex As Integer
        'Search for the rank
        vintScoreFlag = 0
        vintPlayerScoreIndex = 0
        Dim n As Integer
        ' Counting down and keeping the last hit leaves the highest place whose score is beaten.
        ' Example: with a table of 900, 700, 500, 300, 100 and a score of 600 the result is 3. A
        ' tie does not qualify because the test is strict.
        For n = 5 To 1 Step -1
            If paintPlayer(8) > paintHOF(n) Then
                vintScoreFlag = n
            End If
        Next
        'If did not break Hall of Fame, then ignore
        If vintScoreFlag = 0 Then Exit Sub
        'Check if player exists in table
        For n = 5 To 1 Step -1
            ' The index kept is the highest-placed row carrying this name.
            If pstrPlayername = pastrHOF(n) Then
                'Existing name
                vintPlayerScoreIndex = n
            End If
        Next
        'Else is a new record
        'If the player is an old player then
        If vintPlayerScoreIndex <> 0 Then
            'Check if get a new high score
            If paintHOF(vintPlayerScoreIndex) >= paintPlayer(8) Then
                'If no new score don't record
                Exit Sub
            Else
                ' Here the new score is above paintHOF(1), which is the top score, so
                ' vintScoreFlag is 1 and the row is overwritten in place without shifting.
                If vintPlayerScoreIndex = 1 Then
                    'If same player get a new high score then just update the record
                    If paintPlayer(8) > paintHOF(1) Then
                        pastrHOF(vintScoreFlag) = pstrPlayername
                        pastrHOFRank(vintScoreFlag) = pastrRank(paintPlayer(1))
                        paintHOF(vintScoreFlag) = paintPlayer(8)
                        Dim vintComp As Integer
                        ' This is the completion percent. Example: 10 and 5 with pintCompletion 60
                        ' gives 25. pintCompletion must not be 0, because the Double division then
                        ' gives infinity or NaN and CInt throws.
                        vintComp = CInt(((paintPlayer(16) + paintPlayer(7)) / pintCompletion) * 100)
                        paintHOF2(vintScoreFlag) = vintComp
                        paintHOF3(vintScoreFlag) = paintPlayer(2)
                        paintHOF4(vintScoreFlag) = pintMove
                        UPDATEHSFILE()
                        Exit Sub
                    End If
                Else
                    'Killing old record
                    pastrHOF(vintPlayerScoreIndex) = pastrHOF(vintPlayerScoreIndex + 1)
                    pastrHOFRank(vintPlayerScoreIndex) = pastrHOFRank(vintPlayerScoreIndex + 1)
                    paintHOF(vintPlayerScoreIndex) = paintHOF(vintPlayerScoreIndex + 1)
                    paintHOF2(vintPlayerScoreIndex) = paintHOF2(vintPlayerScoreIndex + 1)
                    paintHOF3(vintPlayerScoreIndex) = paintHOF3(vintPlayerScoreIndex + 1)
                    paintHOF4(vintPlayerScoreIndex) = paintHOF4(vintPlayerScoreIndex + 1)
                    For n = vintPlayerScoreIndex + 1 To 4
                        pastrHOF(n) = pastrHOF(n + 1)
                        pastrHOFRank(n) = pastrHOFRank(n + 1)
                        paintHOF(n) = paintHOF(n + 1)
                        paintHOF2(n) = paintHOF2(n + 1)
                        paintHOF3(n) = paintHOF3(n + 1)
                        paintHOF4(n) = paintHOF4(n + 1)
                    Next
                End If
            End If
        End If
        'If the player is a new player or has killed off the existing record then add into the record and fall through
        For n = 5 To vintScoreFlag + 1 Step -1
            pastrHOF(n) = pastrHOF(n - 1)
            pastrHOFRank(n) = pastrHOFRank(n - 1)
            paintHOF(n) = paintHOF(n - 1)
            paintHOF2(n) = paintHOF2(n - 1)
            paintHOF3(n) = paintHOF3(n - 1)
            paintHOF4(n) = paintHOF4(n - 1)
        Next
        pastrHOF(vintScoreFlag) = pstrPlayername
        pastrHOFRank(vintScoreFlag) = pastrRank(paintPlayer(1))
        paintHOF(vintScoreFlag) = paintPlayer(8)
        vintPercentage = CInt(((paintPlayer(16) + paintPlayer(7)) / pintCompletion) * 100)
        paintHOF2(vintScoreFlag) = vintPercentage
        paintHOF3(vintScoreFlag) = paintPlayer(2)
        paintHOF4(vintScoreFlag) = pintMove
        UPDATEHSFILE()
    End Sub
    Sub UPDATEHSFILE()
        'TextBox1 is used as the hidden interface for encryption as crypt encrypts only files
        'Encrypting it to avoid Hall of Fame file or Scores file from being changed
        'Put info in hidden textbox
        TextBox1.Text = ""
        ' The text layout is fixed: five "name,rank" lines, then five lines each of paintHOF,
        ' paintHOF2, paintHOF3 and paintHOF4, then version and register, 27 lines in all. Changing
        ' the order changes the saved format.
        Dim n As Integer
        For n = 1 To 5
            TextBox1.Text = "" & TextBox1.Text & pastrHOF(n) & "," & pastrHOFRank(n) & vbCrLf
        Next n
        For n = 1 To 5
            TextBox1.Text = "" & TextBox1.Text & paintHOF(n) & vbCrLf
        Next n
        For n = 1 To 5
            TextBox1.Text = "" & TextBox1.Text & paintHOF2(n) & vbCrLf
        Next n
        For n = 1 To 5
            TextBox1.Text = "" & TextBox1.Text & paintHOF3(n) & vbCrLf
        Next n
        For n = 1 To 5
            TextBox1.Text = "" & TextBox1.Text & paintHOF4(n) & vbCrLf
        Next n
        'Version Info 2 lines at the back
        TextBox1.Text = "" & TextBox1.Text & pstrVersion & vbCrLf
        TextBox1.Text = "" & TextBox1.Text & pstrRegister & vbCrLf
        'Encryption functions
        Dim paramdumbFilePathAndName As String = "c:\tmplnr12"
        Dim vDumbString As String
        Dim c As New crypt("encrypt")
        'Encryption setup
        c.filetoopen = paramdumbFilePathAndName
        ' This is a relative name, so HOF.DAT lands in the process's current directory.
        c.filetosave = "HOF.DAT"
        c.password = "Y7956895"
        'Retrieve file to encrypt from textbox
        vDumbString = TextBox1.Text
        'Save into dumb file to be encrypted
        'If string is nothing then exit
        If vDumbString.Length < 1 Then
            'Empty string, tell user there's nothing to encrypt and exit
            MsgBox("Nothing in hidden textbox to encrypt.")
            Exit Sub
        Else
            Dim fs As New FileStream _
            (paramdumbFilePathAndName, _
            FileMode.Create, _
            FileAccess.Write, _
            FileShare.None)
            Dim sw As New StreamWriter(fs)
            sw.WriteLine(vDumbString)
            ' Closing the writer flushes the text to disk, which must happen before cryptIt reads
            ' filetoopen.
            sw.Close()
            fs.Close()
        End If
        'Run
        c.cryptIt()
        'Clean up
        'Clean dumb enrcypt file
        Dim vFile As New IO.FileInfo(paramdumbFilePathAndName)
        ' The staging file is deleted only after cryptIt returns, since crypt reads it.
        vFile.Delete()
    End Sub
    '-----------------------------------------------------------------------------
    'Direction Control
    '-----------------------------------------------------------------------------
    Sub NORTH()
        ' Every press counts as a move, even a refused one, and pintMove is what SETHIGHSCORE
        ' stores in paintHOF4. pblnUpdate is reset so that only VALIDATEDIRECTION can ask for a
        ' redraw. An empty pstrDisplay means the move is allowed.
        pintMove = pintMove + 1
        'Initializing
        pblnUpdate = False
        'Player pressed
        txtEvent.Text = txtEvent.Text & "[Go North]" & vbCrLf
        'Validate if the player can move there
        VALIDATEDIRECTION(paintNorth(paintPlayer(15), paintPlayer(14)))
        If pstrDisplay = "" Then
            ' North, south and the diagonals step by their pint...val offsets, while east and west
            ' step by 1. Renumbering locations means changing all of these together.
            paintPlayer(14) = paintPlayer(14) - pintNorthval
            mblnNewRoom = True
            txtEvent.Text = txtEvent.Text & pstrPlayername & " goes North..." & vbCrLf
            'Highlight this line
            mintEventLine = mintEventLine + 1
            'Play sound
            SOUND.WAV("Walk", 0)
            'Update the display
            UPDATEDISPLAY()
        Else
            ' The move was refused, so show the message from VALIDATEDIRECTION and redraw only if
            ' it set pblnUpdate. mintEventLine is not advanced here.
            txtEvent.Text = txtEvent.Text & pstrDisplay & vbCrLf
            SCROLLTXTEVENT()
            If pblnUpdate Then UPDATEDISPLAY()
        End If
    End Sub
    Sub SOUTH()
        pintMove = pintMove + 1
        'Initializing
        pblnUpdate = False
        'Player pressed
        txtEvent.Text = txtEvent.Text & "[Go South]" & vbCrLf
        'Validate if the player can move there
        VALIDATEDIRECTION(paintSouth(paintPlayer(15), paintPlayer(14)))
        If pstrDisplay = "" Then
            paintPlayer(14) = paintPlayer(14) + pintSouthval
            mblnNewRoom = True
            txtEvent.Text = txtEvent.Text & pstrPlayername & " goes South..." & vbCrLf
            'Highlight this line
            mintEventLine = mintEventLine + 1
            'Play sound
            SOUND.WAV("Walk", 0)
            'Update the display
            UPDATEDISPLAY()
        Else
            txtEvent.Text = txtEvent.Text & pstrDisplay & vbCrLf
            SCROLLTXTEVENT()
            If pblnUpdate Then UPDATEDISPLAY()
        End If
    End Sub
    Sub EAST()
        pintMove = pintMove + 1
        'Initializing
        pblnUpdate = False
        'Player pressed
        txtEvent.Text = txtEvent.Text & "[Go East]" & vbCrLf
        'Validate if the player can move there
        VALIDATEDIRECTION(paintEast(paintPlayer(15), paintPlayer(14)))
        If pstrDisplay = "" Then
            paintPlayer(14) = paintPlayer(14) + 1
            mblnNewRoom = True
            txtEvent.Text = txtEvent.Text & pstrPlayername & " goes East..." & vbCrLf
            'Highlight this line
            mintEventLine = mintEventLine + 1
            'Play sound
            SOUND.WAV("Walk", 0)
            'Update the display
            UPDATEDISPLAY()
        Else
            txtEvent.Text = txtEvent.Text & pstrDisplay & vbCrLf
            SCROLLTXTEVENT()
            If pblnUpdate Then UPDATEDISPLAY()
        End If
    End Sub
    Sub WEST()
        pintMove = pintMove + 1
        'Initializing
        pblnUpdate = False
        'Player pressed
        txtEvent.Text = txtEvent.Text & "[Go West]" & vbCrLf
        'Validate if the player can move there
        VALIDATEDIRECTION(paintWest(paintPlayer(15), paintPlayer(14)))
        ' This is checked before pstrDisplay, so the jump happens whatever VALIDATEDIRECTION
        ' reported. The table is read at first index 1, whatever paintPlayer(15) holds. It has the
        ' same outcome as DOWN at location 20, so keep the two in step. mintEventLine is not
        ' advanced on this path.
        If paintPlayer(14) = 20 And paintWest(1, 20) = 3 Then
            'Special jump
            txtEvent.Text = txtEvent.Text & pstrPlayername & " jumps down to the ground below..."
            txtEvent.Text = txtEvent.Text & "Landing on the zombie initially then roll onto the ground." & vbCrLf
            paintPlayer(14) = 19
            'Add a check if the player is carrying the melon. Drop it and destroy it if so
            CHKINVENTORY(206)
            If pblnItem Then
                txtEvent.Text = txtEvent.Text & "The big watermelon that you are carrying rolls out and crashed on the floor. Goodbye melon..." & vbCrLf
                REMOVEINVENTORY(206)
            End If
            SOUND.WAV("Drop", 0)
            mblnNewRoom = True
            UPDATEDISPLAY()
        ElseIf pstrDisplay = "" Then
            paintPlayer(14) = paintPlayer(14) - 1
            mblnNewRoom = True
            txtEvent.Text = txtEvent.Text & pstrPlayername & " goes West..." & vbCrLf
            'Highlight this line
            mintEventLine = mintEventLine + 1
            'Play sound
            SOUND.WAV("Walk", 0)
            'Update the display
            UPDATEDISPLAY()
        Else
            txtEvent.Text = txtEvent.Text & pstrDisplay & vbCrLf
            SCROLLTXTEVENT()
            If pblnUpdate Then UPDATEDISPLAY()
        End If
    End Sub
    Sub NORTHWEST()
        pintMove = pintMove + 1
        'Initializing
        pblnUpdate = False
        'Player pressed
        txtEvent.Text = txtEvent.Text & "[Go Northwest]" & vbCrLf
        'Validate if the player can move there
        VALIDATEDIRECTION(paintNW(paintPlayer(15), paintPlayer(14)))
        If pstrDisplay = "" Then
            paintPlayer(14) = paintPlayer(14) - pintNWval
            mblnNewRoom = True
            txtEvent.Text = txtEvent.Text & pstrPlayername & " goes Northwest..." & vbCrLf
            'Highlight this line
            mintEventLine = mintEventLine + 1
            'Play sound
            SOUND.WAV("Walk", 0)
            'Update the display
            UPDATEDISPLAY()
        Else
            txtEvent.Text = txtEvent.Text & pstrDisplay & vbCrLf
            SCROLLTXTEVENT()
            If pblnUpdate Then UPDATEDISPLAY()
        End If
    End Sub
    Sub NORTHEAST()
        pintMove = pintMove + 1
        'Initializing
        pblnUpdate = False
        'Player pressed
        txtEvent.Text = txtEvent.Text & "[Go Northeast]" & vbCrLf
        'Validate if the player can move there
        VALIDATEDIRECTION(paintNE(paintPlayer(15), paintPlayer(14)))
        If pstrDisplay = "" Then
            paintPlayer(14) = paintPlayer(14) - pintNEval
            mblnNewRoom = True
            txtEvent.Text = txtEvent.Text & pstrPlayername & " goes Northeast..." & vbCrLf
            'Highlight this line
            mintEventLine = mintEventLine + 1
            'Play sound
            SOUND.WAV("Walk", 0)
            'Update the display
            UPDATEDISPLAY()
        Else
            txtEvent.Text = txtEvent.Text & pstrDisplay & vbCrLf
            SCROLLTXTEVENT()
            If pblnUpdate Then UPDATEDISPLAY()
        End If
    End Sub
    Sub SOUTHWEST()
        pintMove = pintMove + 1
        'Initializing
        pblnUpdate = False
        'Player pressed
        txtEvent.Text = txtEvent.Text & "[Go Southwest]" & vbCrLf
        'Validate if the player can move there
        VALIDATEDIRECTION(paintSW(paintPlayer(15), paintPlayer(14)))
        If pstrDisplay = "" Then
            paintPlayer(14) = paintPlayer(14) + pintSWval
            mblnNewRoom = True
            txtEvent.Text = txtEvent.Text & pstrPlayername & " goes Southwest..." & vbCrLf
            'Highlight this line
            mintEventLine = mintEventLine + 1
            'Play sound
            SOUND.WAV("Walk", 0)
            'Update the display
            UPDATEDISPLAY()
        Else
            txtEvent.Text = txtEvent.Text & pstrDisplay & vbCrLf
            SCROLLTXTEVENT()
            If pblnUpdate Then UPDATEDISPLAY()
        End If
    End Sub
    Sub SOUTHEAST()
        pintMove = pintMove + 1
        'Initializing
        pblnUpdate = False
        'Player pressed
        txtEvent.Text = txtEvent.Text & "[Go Southeast]" & vbCrLf
        'Validate if the player can move there
        VALIDATEDIRECTION(paintSE(paintPlayer(15), paintPlayer(14)))
        If pstrDisplay = "" Then
            paintPlayer(14) = paintPlayer(14) + pintSEval
            mblnNewRoom = True
            txtEvent.Text = txtEvent.Text & pstrPlayername & " goes Southeast..." & vbCrLf
            'Highlight this line
            mintEventLine = mintEventLine + 1
            'Play sound
            SOUND.WAV("Walk", 0)
            'Update the display
            UPDATEDISPLAY()
        Else
            txtEvent.Text = txtEvent.Text & pstrDisplay & vbCrLf
            SCROLLTXTEVENT()
            If pblnUpdate Then UPDATEDISPLAY()
        End If
    End Sub
    Sub UP()
        pintMove = pintMove + 1
        'Initializing
        pblnUpdate = False
        'Player pressed
        txtEvent.Text = txtEvent.Text & "[Go Up]" & vbCrLf
        Dim vblnValid As Boolean
        vblnValid = False
        ' Any nonzero entry allows the move, but only the locations listed below actually move the
        ' player. Another nonzero location sets mblnNewRoom with no move and no message.
        Select Case paintUP(paintPlayer(15), paintPlayer(14))
            Case 0
                vblnValid = False
            Case Else
                vblnValid = True
        End Select
        If vblnValid Then
            mblnNewRoom = True
            Select Case paintPlayer(15)
                Case 1
                    Select Case paintPlayer(14)
                        Case 59
                            txtEvent.Text = txtEvent.Text & pstrPlayername & " goes up to the hut above..." & vbCrLf
                            'Character go up
                            paintPlayer(14) = 50
                            SOUND.WAV("Walk", 0)
                        Case 81
                            txtEvent.Text = txtEvent.Text & pstrPlayername & " goes up to the cave above..." & vbCrLf
                            'Character go up
                            paintPlayer(14) = 1
                            SOUND.WAV("Walk", 0)
                    End Select
            End Select
        Else
            ' Unlike the compass moves, the line counter advances and the display redraws even
            ' when the move is refused.
            txtEvent.Text = txtEvent.Text & "You cannot go up." & vbCrLf
        End If
        'Highlight this line
        mintEventLine = mintEventLine + 1
        'Update the display
        UPDATEDISPLAY()
    End Sub
    Sub DOWN()
        pintMove = pintMove + 1
        'Initializing
        pblnUpdate = False
        'Player pressed
        txtEvent.Text = txtEvent.Text & "[Go Down]" & vbCrLf
        Dim vblnValid As Boolean
        vblnValid = False
        Select Case paintDOWN(paintPlayer(15), paintPlayer(14))
            Case 0
                vblnValid = False
            Case Else
                vblnValid = True
        End Select
        If vblnValid Then
            mblnNewRoom = True
            Select Case paintPlayer(15)
                Case 1
                    Select Case paintPlayer(14)
                        Case 1
                            txtEvent.Text = txtEvent.Text & pstrPlayername & " jumps into the hole below..." & vbCrLf
                            'Character go down
                            paintPlayer(14) = 81
                            SOUND.WAV("Drop", 0)
                        Case 20
                            txtEvent.Text = txtEvent.Text & pstrPlayername & " jumps down to the ground below..." & vbCrLf
                            txtEvent.Text = txtEvent.Text & "Landing on the zombie initially then roll onto the ground." & vbCrLf
                            paintPlayer(14) = 19
                            'Add a check if the player is carrying the melon. Drop it and destroy it if so
                            CHKINVENTORY(206)
                            If pblnItem Then
                                txtEvent.Text = txtEvent.Text & "The big watermelon that you are carrying rolls out and crashed on the floor. Goodbye melon..." & vbCrLf
                                REMOVEINVENTORY(206)
                            End If
                            SOUND.WAV("Drop", 0)
                        Case 50
                            ' At location 50 the DOWN value itself holds the door state. Only 24,
                            ' 25 and 26 are handled, and any other nonzero value moves nothing.
                            Select Case paintDOWN(1, 50)
                                Case 24
                                    txtEvent.Text = txtEvent.Text & "The trap door is closed!" & vbCrLf
                                    ' Nothing moved, so the room is not treated as new.
                                    mblnNewRoom = False
                                Case 25
                                    '50 down to 59
                                    txtEvent.Text = txtEvent.Text & "You go down through the trapdoor leading to a tunnel below..." & vbCrLf
                                    'Character go down
                                    paintPlayer(14) = 59
                                    SOUND.WAV("Drop", 0)
                                Case 26
                                    '50 down to 59
                                    txtEvent.Text = txtEvent.Text & "You go down through the hole leading to a tunnel below..." & vbCrLf
                                    'Character go down
                                    paintPlayer(14) = 59
                                    SOUND.WAV("Drop", 0)
                            End Select
                    End Select
            End Select
        Else
            txtEvent.Text = txtEvent.Text & "You cannot go down." & vbCrLf
        End If
        'Highlight this line
        mintEventLine = mintEventLine + 1
        'Update the display
        UPDATEDISPLAY()
    End Sub
    Sub GOIN()
        pintMove = pintMove + 1
        'Initializing
        pblnUpdate = False
        'Player pressed
        txtEvent.Text = txtEvent.Text & "[Go In]" & vbCrLf
        Dim vblnValid As Boolean
        vblnValid = False
        ' Only location 49 is handled, and it leads to 50, the same place that UP from 59 reaches.
        Select Case paintIN(paintPlayer(15), paintPlayer(14))
            Case 0
                vblnValid = False
            Case Else
                vblnValid = True
        End Select
        If vblnValid Then
            mblnNewRoom = True
            Select Case paintPlayer(15)
                Case 1
                    Select Case paintPlayer(14)
                        Case 49
                            txtEvent.Text = txtEvent.Text & pstrPlayername & " goes in the hut..." & vbCrLf
                            'Character go in
                            paintPlayer(14) = 50
                            SOUND.WAV("Walk", 0)
                    End Select
            End Select
        Else
            txtEvent.Text = txtEvent.Text & "You cannot go in." & vbCrLf
        End If
        'Highlight this line
        mintEventLine = mintEventLine + 1
        'Update the display
        UPDATEDISPLAY()
    End Sub
End Class
