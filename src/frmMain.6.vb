' Loads a saved game, reads the game databases, handles exiting and closing, switches the command
' buttons on and off, and runs the escape check before each move, all as parts of the main game
' form. LOADGAME first decrypts the save file to a temporary file. It then reads a fixed sequence
' of lines into shared game arrays. It checks the stored score sum and loads description and
' option data. CONNECTDATA and CONNECTDATA2 fill shared datasets from the query in strSQL, so
' callers set that field first. Each movement button runs ESCAPE before the move, which can open a
' battle. GAMEOVER ends play by disabling every command button.
Imports System.IO
Imports System.Text
Imports System.Data.OleDb
Imports System.ComponentModel

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Public Sub LOADGAME()
        mblnNewRoom = False 'validate the room->desc

        pblnGameover = False ' new game has just started.
        Dim frm As New frmStatus
        frm.Show("Loading previously saved file...")
        Dim objReader As StreamReader
        Dim strRstring As String
        Dim ints As Integer
        ' Name of the temporary file that receives the decrypted save. It is relative, so it is
        ' created in the current working directory and reopened by that name below.
        Dim strLoad As String = "tmplnr12"
        Dim i, r As Integer

        'decrypt data file
        Dim x As New crypt("decrypt")
        ' The crypt object is set up entirely through properties: input is the saved file named in
        ' pstrFilename, output is strLoad. The read below only works if cryptIt has produced that
        ' output file.
        x.filetoopen = pstrFilename
        x.filetosave = strLoad
        x.password = _
            "Y7956895"
        x.cryptIt()
        Try
            objReader = File.OpenText(strLoad) ' Load of the previously saved file

            ' The read order below must match the saved file line for line. One missing or extra
            ' line shifts every later value into the wrong array slot.
            pstrPlayername = objReader.ReadLine() 'LOAD name without tag#

            ' Each of these lines holds a label, a comma and a value. Only the text after the
            ' first comma is parsed. For example, "HP,120" gives 120. A line with no comma makes
            ' IndexOf return -1, so Substring(0) parses the whole line.
            For i = 1 To 34
                strRstring = objReader.ReadLine
                ints = strRstring.IndexOf(",")
                paintPlayer(i) = CLng(strRstring.Substring(ints + 1))
            Next
            For i = 1 To 8
                strRstring = objReader.ReadLine
                ints = strRstring.IndexOf(",")
                paintCMon(i) = CInt(strRstring.Substring(ints + 1))
            Next
            Dim intRID As Integer
            ' paintPlayer(15) must already be loaded here. Only this first index of the room
            ' arrays is restored from the file. Other first-index values keep whatever they held
            ' before the load.
            intRID = paintPlayer(15)
            ' Each of the 100 entries takes 61 lines: 14 single values, then 8 monster slots, 30
            ' item slots, 5 examine slots and 4 option slots. That is 6,100 lines in all, each
            ' split at its first "#".
            For r = 1 To 100
                strRstring = objReader.ReadLine
                ints = strRstring.IndexOf("#")
                paintRoomDesc(intRID, r) = CInt(strRstring.Substring(ints + 1))

                strRstring = objReader.ReadLine
                ints = strRstring.IndexOf("#")
                paintRoomDesc2(intRID, r) = CInt(strRstring.Substring(ints + 1))

                strRstring = objReader.ReadLine
                ints = strRstring.IndexOf("#")
                paintNorth(intRID, r) = CInt(strRstring.Substring(ints + 1))

                strRstring = objReader.ReadLine
                ints = strRstring.IndexOf("#")
                paintSouth(intRID, r) = CInt(strRstring.Substring(ints + 1))

                strRstring = objReader.ReadLine
                ints = strRstring.IndexOf("#")
                paintEast(intRID, r) = CInt(strRstring.Substring(ints + 1))

                strRstring = objReader.ReadLine
                ints = strRstring.IndexOf("#")
                paintWest(intRID, r) = CInt(strRstring.Substring(ints + 1))

                strRstring = objReader.ReadLine
                ints = strRstring.IndexOf("#")
                paintNW(intRID, r) = CInt(strRstring.Substring(ints + 1))

                strRstring = objReader.ReadLine
                ints = strRstring.IndexOf("#")
                paintNE(intRID, r) = CInt(strRstring.Substring(ints + 1))

                strRstring = objReader.ReadLine
                ints = strRstring.IndexOf("#")
                paintSW(intRID, r) = CInt(strRstring.Substring(ints + 1))

                strRstring = objReader.ReadLine
                ints = strRstring.IndexOf("#")
                paintSE(intRID, r) = CInt(strRstring.Substring(ints + 1))

                strRstring = objReader.ReadLine
                ints = strRstring.IndexOf("#")
                paintUP(intRID, r) = CInt(strRstring.Substring(ints + 1))

                strRstring = objReader.ReadLine
                ints = strRstring.IndexOf("#")
                paintDOWN(intRID, r) = CInt(strRstring.Substring(ints + 1))

                strRstring = objReader.ReadLine
                ints = strRstring.IndexOf("#")
                paintIN(intRID, r) = CInt(strRstring.Substring(ints + 1))

                strRstring = objReader.ReadLine
                ints = strRstring.IndexOf("#")
                paintOUT(intRID, r) = CInt(strRstring.Substring(ints + 1))

                For i = 1 To 8
                    strRstring = objReader.ReadLine
                    ints = strRstring.IndexOf("#")
                    paintMon(intRID, r, i) = CInt(strRstring.Substring(ints + 1))
                Next i

                For i = 1 To 30
                    strRstring = objReader.ReadLine
                    ints = strRstring.IndexOf("#")
                    paintRoomItem(intRID, r, i) = CInt(strRstring.Substring(ints + 1))
                Next i

                For i = 1 To 5
                    strRstring = objReader.ReadLine
                    ints = strRstring.IndexOf("#")
                    paintRoomExam(intRID, r, i) = CInt(strRstring.Substring(ints + 1))
                Next i

                For i = 1 To 4
                    strRstring = objReader.ReadLine
                    ints = strRstring.IndexOf("#")
                    paintRoomOption(intRID, r, i) = CInt(strRstring.Substring(ints + 1))
                Next i
            Next r

            ' These 330 lines hold a bare boolean with no separator, so CBool reads the whole
            ' line.
            For r = 1 To 330
                strRstring = objReader.ReadLine
                pablnMonEncounter(r) = CBool(strRstring)
            Next r

            For i = 1 To 50
                strRstring = objReader.ReadLine
                ints = strRstring.IndexOf(",")
                paintSpecial(i) = CInt(strRstring.Substring(ints + 1))
            Next i

            ' The last line is the bare move counter. If the file ends early, ReadLine returns
            ' Nothing and the IndexOf or conversion throws, which sends control to the general
            ' handler.
            strRstring = objReader.ReadLine
            pintMove = CInt(strRstring)

            objReader.Close()

        Catch exc1 As FileNotFoundException
            System.Windows.Forms.MessageBox.Show("Cannot locate the file..." & vbCrLf & _
            "Make sure you entered a valid player's name" & vbCrLf & _
            "AUTO START BASED ON NEW GAME DATA", "PREVIOUS SAVED GAME NOT FOUND!", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' A missing file is not fatal: the title selection is reset to 0 and a fresh game is
            ' started in place of the load.
            pintTitleSelect = 0
            NEWGAME()
        Catch exc2 As Exception
            ' Any other failure, including a bad number format, only shows the message and closes
            ' the status window. The steps after the Try block still run on whatever was loaded so
            ' far.
            System.Windows.Forms.MessageBox.Show(exc2.Message, pstrPlayername, Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error)
            frm.Close()
        End Try

        ' intSum is handed to GETSCORE and then compared with the sum stored in paintPlayer(8). A
        ' mismatch only shows a message, and loading continues.
        Dim intSum As Long = 0
        GETSCORE(intSum)
        If paintPlayer(8) <> intSum Then
            System.Windows.Forms.MessageBox.Show("SUM CHECK ERROR!" & paintPlayer(8) & intSum)
        End If
        frm.Show("Loading Description Data...")
        LOADDESCDATA()
        frm.Show("Loading Options Data...")
        LOADOPTIONDATA()
        txtEvent.Text = ""
        mintEventLine = mintEventLine + 1

        ' Both images are chosen by paintPlayer(15). For example, a value of 3 loads PANEL3-3.JPG
        ' and MAINBACK3.JPG from the PIC folder. The Bitmap constructor throws if either file is
        ' absent.
        Panel3.BackgroundImage = New Bitmap(AppDomain.CurrentDomain.BaseDirectory & _
            "/PIC/PANEL3-" & CStr(paintPlayer(15)) & ".JPG")

        Me.BackgroundImage = New Bitmap(AppDomain.CurrentDomain.BaseDirectory & _
                    "/PIC/MAINBACK" & CStr(paintPlayer(15)) & ".JPG")

        frm.Close()

    End Sub

    ''' <summary>
    ''' Runs the query in strSQL against GENDATA.MDB. The result goes into one of eleven shared
    ''' datasets, chosen by mintDataset, under the table name "tbldata". Callers must set both
    ''' fields before calling.
    ''' </summary>
    Public Sub CONNECTDATA()
        Dim strConnect As String = _
                "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=GENDATA.MDB;Jet OLEDB:Database Password=<database-password>;"
        'Create a new OLE DB Connection
        Dim AccessDBConnection As New OleDbConnection(strConnect)

        Dim objCommand As New OleDbCommand(strSQL, AccessDBConnection)
        ' The command timeout is in seconds.
        objCommand.CommandTimeout = 10

        Dim da As New OleDbDataAdapter
        da.SelectCommand = objCommand
        'Open the OLE DB connection
        AccessDBConnection.Open()

        ' Each target dataset is cleared before Fill, so repeated queries replace the earlier rows
        ' instead of adding to them. A mintDataset value outside 1 to 11 opens and closes the
        ' connection without filling anything.
        Select Case mintDataset
            Case 1
                ds.Clear()
                da.Fill(ds, "tbldata")
            Case 2
                ds2.Clear()
                da.Fill(ds2, "tbldata")
            Case 3
                ds3.Clear()
                da.Fill(ds3, "tbldata")
            Case 4
                ds4.Clear()
                da.Fill(ds4, "tbldata")
            Case 5
                ds5.Clear()
                da.Fill(ds5, "tbldata")
            Case 6
                ds6.Clear()
                da.Fill(ds6, "tbldata")
            Case 7
                ds7.Clear()
                da.Fill(ds7, "tbldata")
            Case 8
                ds8.Clear()
                da.Fill(ds8, "tbldata")
            Case 9
                ds9.Clear()
                da.Fill(ds9, "tbldata")
            Case 10
                ds10.Clear()
                da.Fill(ds10, "tbldata")
            Case 11
                ds11.Clear()
                da.Fill(ds11, "tbldata")
        End Select

        AccessDBConnection.Close()

    End Sub

    ''' <summary>
    ''' Same steps as CONNECTDATA, but against ROOM.MDB, and the result always lands in ds11,
    ''' replacing what CONNECTDATA may have put there for dataset 11.
    ''' </summary>
    Public Sub CONNECTDATA2()
        Dim strConnect As String = _
  "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=ROOM.MDB;Jet OLEDB:Database Password=<database-password>;"
        'Create a new OLE DB Connection
        Dim AccessDBConnection As New OleDbConnection(strConnect)

        Dim objCommand As New OleDbCommand(strSQL, AccessDBConnection)
        objCommand.CommandTimeout = 10

        Dim da As New OleDbDataAdapter
        da.SelectCommand = objCommand
        'Open the OLE DB connection
        AccessDBConnection.Open()

        Select Case 11
            Case 11
                ds11.Clear()
                da.Fill(ds11, "tbldata")
        End Select

        AccessDBConnection.Close()

    End Sub

    ''' <summary>
    ''' The confirmation dialog reports the choice through pblnExit, where 0 means stay in the
    ''' current game. The appended message keeps the label's existing text in front.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim frm2 As New frmYesno()
        frm2.lblTitle.Text = "Confimation Required"
        frm2.lblMessage.Text &= "By clicking Yes, you will end the current game."
        frm2.ShowDialog()
        If pblnExit = 0 Then Exit Sub
        ' A new high score is recorded only when paintPlayer(8) is strictly greater than
        ' paintHOF(5).
        If paintPlayer(8) > paintHOF(5) Then
            SETHIGHSCORE()
        End If
        ' The main form stays hidden while the title screen is modal. CHKTITLESELECT then acts on
        ' the selection made there before the display is refreshed and the form is shown again.
        Me.Visible = False
        Dim frm As New frmTitle
        frm.lblRegister.Text = "www." & ControlChars.CrLf & "Sample-Studio.example"
        frm.ShowDialog()
        CHKTITLESELECT()

        UPDATEDISPLAY()

        Me.Visible = True
        txtKeypress.Focus()
    End Sub

    Private Sub FrmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim frm2 As New frmYesno()
        frm2.lblTitle.Text = "Confimation Required"
        frm2.lblMessage.Text &= "By clicking Yes, you will end the current game."
        frm2.ShowDialog()
        ' Declining sets e.Cancel so the window stays open. Otherwise this handler runs the same
        ' high score and title flow as the exit button.
        If pblnExit = 0 Then
            e.Cancel = True
            Exit Sub
        End If

        If paintPlayer(8) > paintHOF(5) Then
            SETHIGHSCORE()
        End If
        Me.Visible = False
        Dim frm As New frmTitle
        frm.lblRegister.Text = "www." & ControlChars.CrLf & "Sample-Studio.example"
        frm.ShowDialog()
        CHKTITLESELECT()
        UPDATEDISPLAY()
        Me.Visible = True
        txtKeypress.Focus()
    End Sub

    ''' <summary>
    ''' Re-enables every movement, action and option control in both panels, reversing
    ''' DISABLEBUTTONS.
    ''' </summary>
    Public Sub ENABLEBUTTONS()
        'ENABLE BUTTONS IN PANEL #1
        btnNorth.Enabled = True
        btnSouth.Enabled = True
        btnEast.Enabled = True
        btnWest.Enabled = True
        btnNW.Enabled = True
        btnNE.Enabled = True
        btnSW.Enabled = True
        btnSE.Enabled = True
        btnUp.Enabled = True
        btnDown.Enabled = True
        btnIn.Enabled = True
        btnOut.Enabled = True
        'ENABLE BUTTONS IN PANEL #2
        btnAttack.Enabled = True
        btnUseItem.Enabled = True
        btnPick.Enabled = True
        btnDrop.Enabled = True
        btnOpen.Enabled = True
        btnClose.Enabled = True
        btnRest.Enabled = True
        btnBreak.Enabled = True
        lstExamine.Enabled = True
        LstInventory.Enabled = True
        btnSaveGame.Enabled = True
        btnOpt1.Enabled = True
        btnOpt2.Enabled = True
        btnOpt3.Enabled = True
        btnOpt4.Enabled = True
    End Sub

    ''' <summary>
    ''' Turns off all player input. GAMEOVER calls this so that no further commands can be issued
    ''' once the game has ended.
    ''' </summary>
    Public Sub DISABLEBUTTONS()
        'DISABLE BUTTONS IN PANEL #1
        btnNorth.Enabled = False
        btnSouth.Enabled = False
        btnEast.Enabled = False
        btnWest.Enabled = False
        btnNW.Enabled = False
        btnNE.Enabled = False
        btnSW.Enabled = False
        btnSE.Enabled = False
        btnUp.Enabled = False
        btnDown.Enabled = False
        btnIn.Enabled = False
        btnOut.Enabled = False
        btnOpt1.Enabled = False
        btnOpt2.Enabled = False
        btnOpt3.Enabled = False
        btnOpt4.Enabled = False
        btnUp.Enabled = False
        btnDown.Enabled = False
        btnIn.Enabled = False
        btnOut.Enabled = False

        'DISABLE BUTTONS IN PANEL #2
        btnAttack.Enabled = False
        btnUseItem.Enabled = False
        btnPick.Enabled = False
        btnDrop.Enabled = False
        btnOpen.Enabled = False
        btnClose.Enabled = False
        btnRest.Enabled = False
        btnBreak.Enabled = False
        lstExamine.Enabled = False
        LstInventory.Enabled = False
        btnSaveGame.Enabled = False
    End Sub

    ''' <summary>
    ''' Every movement handler calls ESCAPE first, so a monster in the current location gets a
    ''' chance to ambush before the move happens.
    ''' </summary>
    Private Sub btnNorth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNorth.Click
        ESCAPE()
        NORTH()
    End Sub

    Private Sub btnWest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWest.Click
        ESCAPE()
        WEST()
    End Sub

    Private Sub btnEast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEast.Click
        ESCAPE()
        EAST()
    End Sub

    Private Sub btnSouth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSouth.Click
        ESCAPE()
        SOUTH()
    End Sub

    Private Sub btnNW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNW.Click
        ESCAPE()
        NORTHWEST()
    End Sub

    Private Sub btnNE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNE.Click
        ESCAPE()
        NORTHEAST()
    End Sub

    Private Sub btnSW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSW.Click
        ESCAPE()
        SOUTHWEST()
    End Sub

    Private Sub btnSE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSE.Click
        ESCAPE()
        SOUTHEAST()
    End Sub

    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        ESCAPE()
        UP()
    End Sub

    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        ESCAPE()
        ' The Down, In and Out handlers add to the move counter and clear pblnUpdate themselves
        ' before moving.
        pintMove += 1
        pblnUpdate = False
        DOWN()
    End Sub

    Private Sub btnIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIn.Click
        ESCAPE()
        pintMove += 1
        pblnUpdate = False
        GOIN()
    End Sub

    Private Sub btnOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOut.Click
        ESCAPE()
        pintMove += 1
        pblnUpdate = False
        GOOUT()
    End Sub

    ''' <summary>
    ''' With no custom text in pstrGameover, one of four stock messages is shown, picked from the
    ''' random value. Otherwise the custom text is shown. The message form is given its text through
    ''' the shared pstrDisplay and pstrMtitle fields, so they are set before ShowDialog.
    ''' </summary>
    Public Sub GAMEOVER()
        If pstrGameover = "" Then
            Dim intRnd As Integer
            Dim rnd As New RandomGenerator
            rnd.GenerateValue(1, 5)
            intRnd = rnd.randomValue

            ' On the stock-message path the music plays before the dialog. On the custom path it
            ' plays at the end, after the dialog.
            SOUND.MIDI("Gameover", 0)

            Select Case intRnd
                Case 1
                    Dim frm16 As New frmMessage
                    pstrDisplay = pstrPlayername & " feels too weak to go on...GAME OVER!!!"
                    pstrMtitle = "Game Over!"
                    frm16.ShowDialog()
                    txtEvent.Text &= "Game Over!" & ControlChars.CrLf
                    txtEvent.Text &= pstrDisplay
                Case 2
                    Dim frm27 As New frmMessage
                    pstrDisplay = "Screaming in agony and drop to the floor. The curtain of death covers " & pstrPlayername & "...Better luck next time!!!"
                    pstrMtitle = "Game Over!"
                    frm27.ShowDialog()
                    txtEvent.Text &= "Game Over!" & ControlChars.CrLf
                    txtEvent.Text &= pstrDisplay
                Case 3
                    Dim frm28 As New frmMessage
                    pstrDisplay = pstrPlayername & "'s broken and severely wounded body breathes the last breath...MISSION FAILED!!!"
                    pstrMtitle = "Game Over!"
                    frm28.ShowDialog()
                    txtEvent.Text &= "Game Over!" & ControlChars.CrLf
                    txtEvent.Text &= pstrDisplay
                Case 4
                    Dim frm29 As New frmMessage
                    pstrDisplay = "The pain is unbearable as " & pstrPlayername & " sinks to the ground. Your adventure ended here..."
                    pstrMtitle = "Game Over!"
                    frm29.ShowDialog()
                    txtEvent.Text &= "Game Over!" & ControlChars.CrLf
                    txtEvent.Text &= pstrDisplay
            End Select
        Else
            pstrDisplay = pstrGameover
            Dim frm15 As New frmMessage
            pstrMtitle = "Game Over!"
            frm15.ShowDialog()
            txtEvent.Text &= pstrGameover & ControlChars.CrLf
        End If

        SCROLLTXTEVENT()
        DISABLEBUTTONS()
        If pstrGameover <> "" Then SOUND.MIDI("Gameover", 0)
        ' The custom text is cleared so that the next game over uses the stock messages unless new
        ' text is set.
        pstrGameover = ""
    End Sub

    Public Sub ESCAPE()
        ' Returns at once when the first monster slot of the current location, indexed by
        ' paintPlayer(15) and paintPlayer(14), holds 0.
        If paintMon(paintPlayer(15), paintPlayer(14), 1) = 0 Then Exit Sub
        Dim intattackerlevel, intrandom1, intDefenderlevel As Integer
        txtEvent.Text &= pstrPlayername & " tried to escape from Monster in this place..." & ControlChars.CrLf
        mintEventLine += 1
        intattackerlevel = 0
        ' The harder case applies when 1.5 times the monster's experience exceeds paintPlayer(2),
        ' or when the experience itself exceeds paintPlayer(13). For example, experience 20
        ' against paintPlayer(2) of 25 gives 30 > 25, so level 1.
        If (1.5 * paintMonExp(paintMon(paintPlayer(15), paintPlayer(14), 1))) > (paintPlayer(2)) Then intattackerlevel = 1
        If paintMonExp(paintMon(paintPlayer(15), paintPlayer(14), 1)) > (paintPlayer(13)) Then intattackerlevel = 1
        Dim blnAmbush As Boolean
        blnAmbush = False
        Select Case intattackerlevel
            Case 0
                Dim rnd2 As Random
                rnd2 = New System.Random
                intrandom1 = rnd2.Next
                ' Next(11) returns 0 to 10, so intDefenderlevel runs from 1 to 11. Only the value
                ' 10 causes an ambush, a chance of 1 in 11.
                intDefenderlevel = 1 + rnd2.Next(11)
                If intDefenderlevel = 10 Then
                    blnAmbush = True
                End If
            Case 1
                Dim rnd2 As Random
                rnd2 = New System.Random
                intrandom1 = rnd2.Next
                ' Next(101) gives 1 to 101 here. Values up to 55 ambush, which is 55 chances in
                ' 101.
                intDefenderlevel = 1 + rnd2.Next(101)
                'regular success rate
                If intDefenderlevel <= 55 Then
                    blnAmbush = True
                End If
        End Select

        If blnAmbush = True Then
            ' The battle mode is reset before the battle form opens. The display is refreshed both
            ' before and after that modal form, so the screen reflects the battle's outcome.
            pintBattleMode = 0 'set the battle atmosphere
            txtEvent.Text &= "The monster blocked " & pstrPlayername & "'s way"
            txtEvent.Text &= " and ambush " & pstrPlayername & "" & ControlChars.CrLf
            txtEvent.Text &= "The battle routine starts..." & ControlChars.CrLf
            mintEventLine += 3
            UPDATEDISPLAY()
            Dim frm22 As New frmBattle
            frm22.ShowDialog()
            UPDATEDISPLAY()
        Else
            txtEvent.Text &= pstrPlayername & " managed to avoid monster ambush..." & ControlChars.CrLf
            mintEventLine += 1
            UPDATEDISPLAY()
        End If
    End Sub

    ''' <summary>
    ''' Opening is left to OPENOBJ. Unlike the movement buttons, this does not trigger an escape
    ''' check.
    ''' </summary>
    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        OPENOBJ()
    End Sub
End Class
