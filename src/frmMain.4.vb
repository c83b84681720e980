' Drives start-up and level loading for a text adventure form: on load it stops a second running
' copy, shows a modal title screen, then starts or restores a game according to pintTitleSelect.
' Static monster, direction, item and rank tables are read first, then room data for the current
' level index in paintPlayer(15) is read into level-keyed arrays. Each table read sets strSQL (and
' usually mintDataset) before calling CONNECTDATA or CONNECTDATA2, then reads the result table
' from the matching dataset field. Description and option text are reloaded per level, and the
' player score is derived from player stats.
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '=========Database Declarations=================

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Another process with this executable's name is already running. Application.Exit does
        ' not end this handler, so pblnExit decides whether start-up stops here.
        If Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 1 Then
            Application.Exit()
            If pblnExit Then Exit Sub
        End If
        ' The main form stays hidden until the title screen has closed and a game has been set up.
        Me.Visible = False

        Me.Text = "(C)" & pstrVersion & " " & pstrTitle

        Dim frmTitle As New frmTitle
        frmTitle.lblRegister.Text = "www." & vbCrLf & "Sample-Games.example"

        ' ShowDialog blocks, so CHKTITLESELECT only runs after the title screen is dismissed.
        frmTitle.ShowDialog()

        Call CHKTITLESELECT()

        Call UPDATEDISPLAY()
        Me.Visible = True
        txtKeypress.Focus()


    End Sub
    ''' <summary>
    ''' Builds a key from pstrRegister by weighting each character code by its band: A to P times
    ''' 23298, Q to S times 32352, anything else (lowercase, digits, T to Z) times 43199. The key is
    ''' the length times 3 followed by the total as text, e.g. length 5 and total 1234 give
    ''' "151234". It only ever sets pblnValid to True on a match; a stored license of "Unregistered"
    ''' forces False, and otherwise the previous value stays.
    ''' </summary>
    Public Sub CHKREGISTER()
        Dim lngSum As Long
        Dim i As Integer
        Dim lngTotal As Long
        Dim strLicense As String
        For i = 1 To pstrRegister.Length
            Select Case Mid(pstrRegister, i, 1)
                Case "A" To "P" : lngSum = Asc(Mid(pstrRegister, i, 1)) * 23298
                    lngTotal = lngTotal + lngSum
                Case "Q" To "S" : lngSum = Asc(Mid(pstrRegister, i, 1)) * 32352
                    lngTotal = lngTotal + lngSum
                Case Else : lngSum = Asc(Mid(pstrRegister, i, 1)) * 43199
                    lngTotal = lngTotal + lngSum
            End Select
            strLicense = pstrRegister.Length * 3 & lngTotal
        Next
        If strLicense = pstrLicense Then pblnValid = True
        If pstrLicense = "Unregistered" Then pblnValid = False
    End Sub

    Public Sub CHKTITLESELECT()


        ' Selections 3 and 4 take no action here.
        Select Case pintTitleSelect

            Case 1 'New Game
                Call INITIALDATA()
                Call NEWGAME()

            Case 2 'Load Game
                ' The file is chosen first, but the standard tables are loaded either way; an
                ' empty file name from a cancelled dialog falls back to a new game.
                Call LOADGAMEDIALOG()
                Call INITIALDATA()
                If pstrFilename = "" Then
                    Call NEWGAME()
                Else

                    Call LOADGAME()
                    Call ENABLEBUTTONS()
                    Call UPDATEDISPLAY()
                    txtKeypress.Focus()

                End If

            Case 3 'High Scores

            Case 4 'Exit

        End Select
    End Sub
    ''' <summary>
    ''' The dialog result is not checked; a cancelled dialog leaves FileName empty, which
    ''' CHKTITLESELECT treats as "start a new game".
    ''' </summary>
    Public Sub LOADGAMEDIALOG()
        Dim dlgOpen As New OpenFileDialog()
        With dlgOpen
            .Filter = "Bermuda Triangle Saved Files|*.ADV"
            .Title = "Select File to Load(ESC=NewGame)"
            .Multiselect = False
            .CheckFileExists = True
            .InitialDirectory = System.AppDomain.CurrentDomain.BaseDirectory
            .ShowDialog()
            pstrFilename = .FileName
            .Dispose()
        End With
    End Sub
    Public Sub INITIALDATA()

        Dim frmStatus As New frmStatus
        Dim iNumber As Integer

        frmStatus.Show("Loading Standard Data...")

        '================Load Monster,Direction,Item Basic Data============

        strSQL = "SELECT * FROM 01MONSTER"
        Call CONNECTDATA()

        dt = ds.Tables(0)
        ' The later tables set mintDataset before CONNECTDATA; each value pairs with the dataset
        ' read afterwards (2 with ds2, 3 with ds3, 9 with ds9, 10 with ds10).
        mintDataset = 1
        ' Column 0 of each row is used directly as the array index, so the arrays must be sized to
        ' the highest id in the table.
        For Each dr In dt.Rows
            iNumber = dr.Item(0)
            pastrMonster(iNumber) = dr.Item(1)
            pastrMonWeapon(iNumber) = dr.Item(2)
            pastrMonExam(iNumber) = dr.Item(3)

            paintMonExp(iNumber) = dr.Item(4)
            paintMonHP(iNumber) = dr.Item(5)
            paintMonStrg(iNumber) = dr.Item(6)
            paintMonIntel(iNumber) = dr.Item(7)
            paintMonDex(iNumber) = dr.Item(8)
            paintMonAttack(iNumber) = dr.Item(9)
            paintMonCoin(iNumber) = dr.Item(10)
            pastrMonState(iNumber) = dr.Item(11)

        Next
        'Set Ranking Array Data
        pastrRank(0) = "Nothing" : paintRank(0) = 9900000000
        ' Thresholds descend from index 1 to 10; index 0 holds a value far above every other
        ' entry.
        pastrRank(1) = "Master of Dimension" : paintRank(1) = 50000
        pastrRank(2) = "Wizard Lord" : paintRank(2) = 21000
        pastrRank(3) = "Superhero" : paintRank(3) = 18000
        pastrRank(4) = "Master Swordman" : paintRank(4) = 15000
        pastrRank(5) = "Fighter Magician" : paintRank(5) = 11000
        pastrRank(6) = "Fighter" : paintRank(6) = 7500
        pastrRank(7) = "Warrior" : paintRank(7) = 3600
        pastrRank(8) = "Apprentice" : paintRank(8) = 1700
        pastrRank(9) = "Novice" : paintRank(9) = 300
        pastrRank(10) = "Complete Nut" : paintRank(10) = 0


        mintDataset = 2
        strSQL = "SELECT * FROM 02DIRECTION"
        Call CONNECTDATA()

        dt = ds2.Tables(0)

        For Each dr In dt.Rows
            iNumber = dr.Item(0)
            pastrDirection(iNumber) = dr.Item(1)
            pastrDirectExam(iNumber) = dr.Item(2)
            paintDirectOpen(iNumber) = dr.Item(3)
            paintDirectClose(iNumber) = dr.Item(4)
            paintDirectBreak(iNumber) = dr.Item(5)

        Next

        mintDataset = 3
        strSQL = "SELECT * FROM 03ITEMS"
        Call CONNECTDATA()
        dt = ds3.Tables(0)
        For Each dr In dt.Rows
            iNumber = dr.Item(0)
            pastrItem(iNumber) = dr.Item(1)
            paintItem(iNumber) = dr.Item(2)
            paintItemCoin(iNumber) = dr.Item(3)
            paintItemOpen(iNumber) = dr.Item(4)
            paintItemClose(iNumber) = dr.Item(5)
            paintItemBreak(iNumber) = dr.Item(6)
            pastrItemExam(iNumber) = dr.Item(7)
        Next

        frmStatus.Close()


    End Sub

    Public Sub NEWGAME()

        Dim frmStatus As New frmStatus

        frmStatus.Show("SETUP GAME INFORMATION")
        txtEvent.Text = ""

        Dim i, j As Integer
        Dim iNumber As Integer

        'Room info data is stored per level in the room arrays
        'paintPlayer(15) holds the current level index
        '---------------------------------------------------------------------
        'Reading Data
        '         -Room Description Number (Data)
        '         -Exits
        '         -Monster Data
        '         -Items Data
        '         -Exam, Option and Wander Data

        Dim strFilename As String
        ' Level 1 is always read into level slot 1. Columns are 0 id, 1 to 2 descriptions, 3 to 14
        ' twelve exits, 15 to 22 eight monsters, 23 to 27 five items, 28 to 32 five exam values,
        ' 33 to 36 four options and 37 wander text.
        strSQL = "SELECT * FROM ROOMINFO1"
        Call CONNECTDATA2()

        dt = ds11.Tables(0)
        Dim iIndex As Integer = 1
        For Each dr In dt.Rows

            iNumber = dr.Item(0)
            paintRoomDesc(1, iNumber) = dr.Item(1)
            paintRoomDesc2(1, iNumber) = dr.Item(2)
            paintNorth(1, iNumber) = dr.Item(3)
            paintSouth(1, iNumber) = dr.Item(4)
            paintEast(1, iNumber) = dr.Item(5)
            paintWest(1, iNumber) = dr.Item(6)
            paintNW(1, iNumber) = dr.Item(7)
            paintNE(1, iNumber) = dr.Item(8)
            paintSW(1, iNumber) = dr.Item(9)
            paintSE(1, iNumber) = dr.Item(10)
            paintUP(1, iNumber) = dr.Item(11)
            paintDOWN(1, iNumber) = dr.Item(12)
            paintIN(1, iNumber) = dr.Item(13)
            paintOUT(1, iNumber) = dr.Item(14)

            'Put in Monster Number Array
            For i = 1 To 8
                paintMon(1, iNumber, i) = dr.Item(14 + i)
            Next

            'Put in Item Array
            For j = 1 To 5
                paintRoomItem(1, iNumber, j) = dr.Item(22 + j)
            Next
            'Read Exam Data for room
            For j = 1 To 5
                paintRoomExam(1, iNumber, j) = dr.Item(27 + j)
            Next
            For j = 1 To 4
                paintRoomOption(1, iNumber, j) = dr.Item(32 + j)
            Next
            'Read Room Wander Information
            pastrRoomWander(1, iNumber) = dr.Item(37)
        Next
        iIndex = iIndex + 1
        '---------------------------------------------------------
        'Set Default Game Play Param
        frmStatus.Show("SETUP DEFAULT PLAYER VALUES")

        ' paintPlayer(8) is not set here, and paintPlayer(17) to paintPlayer(19) are left as they
        ' were.
        paintPlayer(1) = 10 'HP
        paintPlayer(2) = 0 'Exp
        paintPlayer(3) = 0 'Cumulative Exp
        paintPlayer(4) = 50 'Coin
        paintPlayer(5) = 0 'Kills
        paintPlayer(6) = 0 'Steps
        paintPlayer(7) = 0 'Times such as losing item ,wand etc.
        paintPlayer(9) = 25   'Default Strength
        paintPlayer(10) = 25  'Default Intelligence
        paintPlayer(11) = 5   'Default Attack Skill
        paintPlayer(12) = 5   'default Jump Skill
        paintPlayer(13) = 5   'default Dash Skill
        paintPlayer(14) = 20 'Default Current Room
        paintPlayer(15) = 1 'Default Level 1
        paintPlayer(16) = 0 'Doom Level (Bonus Scored)

        'Clear door state data
        For i = 20 To 34
            paintPlayer(i) = 0 'beenOpen(level,room,door) index
        Next
        pintMove = 0 'Set Random Move default value =0

        For i = 1 To 8
            ' Seeds each monster slot's current HP from the monster table, using the ids in the
            ' start room (level 1, room 20). This needs paintPlayer(14) and paintPlayer(15) to be
            ' set first; e.g. monster id 3 in slot 2 gives paintCMon(2) = paintMonHP(3).
            paintCMon(i) = paintMonHP(paintMon(paintPlayer(15), paintPlayer(14), i))
        Next

        'Clear Special Items Array
        For i = 1 To 50 : paintSpecial(i) = 0 : Next


        pblnGameover = False

        frmStatus.Show("Loading New Game Description Data...")
        ' Both loaders pick their table from paintPlayer(15), so the level must already be 1 here.
        Call LOADDESCDATA()

        frmStatus.Show("Loading New Game Options Data...")
        Call LOADOPTIONDATA()

        frmStatus.Show("Setting Up Background...")
        'Set Background Demension 250x250
        Panel3.BackgroundImage = New Bitmap(System.AppDomain.CurrentDomain.BaseDirectory & "/PIC/PANEL3-1.JPG")
        'Set MAIN Background Demension 800x550
        Me.BackgroundImage = New Bitmap(System.AppDomain.CurrentDomain.BaseDirectory & "/PIC/MAINBACK1.JPG")
        frmStatus.Close()

        ' The value of strFilename after GETUSERNAME becomes the player name.
        Call GETUSERNAME(strFilename)
        pstrPlayername = strFilename

        Call ENABLEBUTTONS()
    End Sub

    Public Sub LOADDESCDATA()

        Dim iNumber As Integer

        ' Levels 1 to 7 each map to their own table; any other value leaves strSQL as the last
        ' query that was set.
        Select Case paintPlayer(15)

            Case 1
                strSQL = "SELECT * FROM RMDESCL1"
            Case 2
                strSQL = "SELECT * FROM RMDESCL2"
            Case 3
                strSQL = "SELECT * FROM RMDESCL3"
            Case 4
                strSQL = "SELECT * FROM RMDESCL4"
            Case 5
                strSQL = "SELECT * FROM RMDESCL5"
            Case 6
                strSQL = "SELECT * FROM RMDESCL6"
            Case 7
                strSQL = "SELECT * FROM RMDESCL7"

        End Select


        mintDataset = 9
        Call CONNECTDATA()
        dt = ds9.Tables(0)

        For Each dr In dt.Rows
            iNumber = dr.Item(0)
            pastrRoomDesc(iNumber) = dr.Item(1)
        Next

    End Sub
    Public Sub LOADOPTIONDATA()
        Dim iNumber As Integer
        Select Case paintPlayer(15)

            Case 1
                strSQL = "SELECT * FROM OPTIONL1"
            Case 2
                strSQL = "SELECT * FROM OPTIONL2"
            Case 3
                strSQL = "SELECT * FROM OPTIONL3"
            Case 4
                strSQL = "SELECT * FROM OPTIONL4"
            Case 5
                strSQL = "SELECT * FROM OPTIONL5"
            Case 6
                strSQL = "SELECT * FROM OPTIONL6"
            Case 7
                strSQL = "SELECT * FROM OPTIONL7"

        End Select


        mintDataset = 10

        Call CONNECTDATA()
        dt = ds10.Tables(0)

        For Each dr In dt.Rows
            iNumber = dr.Item(0)
            pastrOption(iNumber) = dr.Item(1)
        Next
    End Sub

    ''' <summary>
    ''' Loads room data for the level in paintPlayer(15) into that level's slot; slots filled for
    ''' earlier levels are kept. Levels outside 2 to 7 leave strSQL as it was.
    ''' </summary>
    Public Sub LOADNEXTLEVEL()
        Dim frmStatus As New frmStatus
        Dim i, k, m, n, o As Integer
        frmStatus.Show("Venturing into another unknown world..." & vbCrLf & "Loading Data,Please Wait...")
        Select Case paintPlayer(15)
            Case 2 To 7
                Select Case paintPlayer(15)
                    Case 2
                        strSQL = "SELECT * FROM ROOMINFO2"

                    Case 3
                        strSQL = "SELECT * FROM ROOMINFO3"

                    Case 4
                        strSQL = "SELECT * FROM ROOMINFO4"
                    Case 5
                        strSQL = "SELECT * FROM ROOMINFO5"
                    Case 6
                        strSQL = "SELECT * FROM ROOMINFO6"
                    Case 7
                        strSQL = "SELECT * FROM ROOMINFO7"


                End Select
        End Select
        Call CONNECTDATA2()
        dt = ds11.Tables(0)
        Dim iNumber As Integer
        i = 1
        For Each dr In dt.Rows
            ' These tables use a shorter layout than ROOMINFO1: four exits (3 to 6), monsters 7 to
            ' 14, items 15 to 19, four exam values 20 to 23 and options 24 to 27. No wander text
            ' or NW, NE, SW, SE, UP, DOWN, IN, OUT exits are read, so those arrays keep their
            ' earlier values for this level.
            iNumber = dr.Item(0)
            paintRoomDesc(paintPlayer(15), iNumber) = dr.Item(1)
            paintRoomDesc2(paintPlayer(15), iNumber) = dr.Item(2)
            paintNorth(paintPlayer(15), iNumber) = dr.Item(3)
            paintSouth(paintPlayer(15), iNumber) = dr.Item(4)
            paintEast(paintPlayer(15), iNumber) = dr.Item(5)
            paintWest(paintPlayer(15), iNumber) = dr.Item(6)
            'Put in Monster Number Array

            For m = 1 To 8
                paintMon(paintPlayer(15), iNumber, m) = dr.Item(6 + m)
            Next


            'Put in Item Array
            For n = 1 To 5
                paintRoomItem(paintPlayer(15), iNumber, n) = dr.Item(6 + 8 + n)
            Next

            For o = 1 To 4
                paintRoomExam(paintPlayer(15), iNumber, o) = dr.Item(6 + 8 + 5 + o)
            Next
            For k = 1 To 4
                ' Column offsets are sums of the earlier block sizes, e.g. k = 1 reads column 6 +
                ' 8 + 5 + 4 + 1 = 24.
                paintRoomOption(paintPlayer(15), iNumber, k) = dr.Item(6 + 8 + 5 + 4 + k)
            Next

        Next
        i = i + 1
        ' Only reaching level 7 sets special slot 28, to 60.
        If paintPlayer(15) = 7 Then paintSpecial(28) = 60
        ' Description and option text are held in flat arrays, so they are replaced by the new
        ' level's text rather than kept per level.
        Call LOADDESCDATA()
        Call LOADOPTIONDATA()
        frmStatus.Close()
        Call UPDATEDISPLAY()
        ' Image files are named by level number, e.g. level 3 loads PIC/PANEL3-3.JPG and
        ' PIC/MAINBACK3.JPG.
        Panel3.BackgroundImage = New Bitmap(System.AppDomain.CurrentDomain.BaseDirectory & "/PIC/PANEL3-" & paintPlayer(15) & ".JPG")
        Me.BackgroundImage = New Bitmap(System.AppDomain.CurrentDomain.BaseDirectory & "/PIC/MAINBACK" & paintPlayer(15) & ".JPG")
    End Sub


    Public Sub GETSCORE(ByRef rintScore)

        ' Weighted sum of stats: strength times 5, intelligence times 3, the three skills times 6
        ' each, kills, slot 7 times 100, steps times 3, experience divided by 3 and doom level
        ' times 1000. The "/" is floating division, so the result can be fractional. With new-game
        ' defaults the score is 125 + 75 + 90 = 290.
        rintScore = paintPlayer(9) * 5 + paintPlayer(10) * 3 + paintPlayer(11) * 6 + paintPlayer(12) * 6 + paintPlayer(13) * 6 + paintPlayer(5) + paintPlayer(7) * 100 + paintPlayer(6) * 3 + paintPlayer(2) / 3 + paintPlayer(16) * 1000

    End Sub

End Class
