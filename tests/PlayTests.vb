''' <summary>
''' Plays scripted turns against shared game arrays: each test starts from NewGame, often moves with
''' MoveTo, sets fields such as paintPlayer or paintMon directly, then calls frmMain's commands by
''' method, typed word or button, with a Dialogs scope given the answer each expected dialog should
''' receive. Door tests expect both rooms' exits to change together; the metal door between rooms 29
''' and 38 reads 5 after opening and 4 after closing. Ambushes and wandering monsters need not
''' happen on one call, so those tests retry up to 40 times. MovementRuleTests passes exit codes
''' straight to VALIDATEDIRECTION and REPLACEDOOR and reads pstrDisplay.
''' </summary>
Public Class PlayTests

    <Fact>
    Public Sub AttackKillsTheOnlyMonsterForCoinsAndExp()
        Dim frm As frmMain = NewGame()
        MoveTo(frm, 19)
        MakeStrong()
        Using objDialogs As New Dialogs()
            Type(frm, "ATTACK")
            Assert.Equal({"frmBattle"}, objDialogs.Shown.ToArray())
        End Using
        Assert.Equal(0, paintMon(1, 19, 1))
        Assert.Equal(1L, paintPlayer(6))
        Assert.True(paintPlayer(2) > 0)
        Assert.True(paintPlayer(5) >= paintMonCoin(2) + 1)
        Assert.Equal(1, paintSpecial(10))
    End Sub

    <Fact>
    Public Sub AttackAmongSeveralAsksWhichAndCancelEndsTheBattle()
        Dim frm As frmMain = NewGame()
        MoveTo(frm, 15)
        MakeStrong()
        Using New Dialogs(Dialogs.Input("0"))
            frm.PROCESSCOMMAND("A")
        End Using
        Assert.Contains("decided not to attack anyone now", frm.txtEvent.Text)
        Assert.Equal(11, paintMon(1, 15, 3))
        Using New Dialogs(Dialogs.Input("2"))
            frm.ATTACK()
        End Using
        Assert.Equal(11, paintMon(1, 15, 2))
        Assert.Equal(0, paintMon(1, 15, 3))
        Assert.Equal(1L, paintPlayer(6))
    End Sub

    <Fact>
    Public Sub LeavingAMonstersRoomCanEndInAnAmbush()
        Dim frm As frmMain = NewGame()
        MoveTo(frm, 51)
        MakeStrong()
        Using objDialogs As New Dialogs()
            For n As Integer = 1 To 40
                If objDialogs.Shown.Count > 0 Then Exit For
                frm.ESCAPE()
            Next
            Assert.Contains("frmBattle", objDialogs.Shown)
        End Using
        Assert.Contains("The battle routine starts...", frm.txtEvent.Text)
    End Sub

    <Fact>
    Public Sub RestHealsOnlyAfterFiveKillsAndNotBesideAMonster()
        Dim frm As frmMain = NewGame()
        paintPlayer(9) = 10
        paintSpecial(10) = 4
        frm.PROCESSCOMMAND("R")
        Assert.Equal(10L, paintPlayer(9))
        paintSpecial(10) = 5
        frm.REST()
        Assert.Equal(15L, paintPlayer(9))
        Assert.Equal(0, paintSpecial(10))
        MoveTo(frm, 19)
        paintSpecial(10) = 5
        frm.REST()
        Assert.Equal(15L, paintPlayer(9))
        Assert.Contains("your can't rest now!", frm.txtEvent.Text)
    End Sub

    <Fact>
    Public Sub RestingCanBringAWanderingMonster()
        Dim frm As frmMain = NewGame()
        MoveTo(frm, 37)
        Using New Dialogs()
            For n As Integer = 1 To 40
                If paintMon(1, 37, 1) <> 0 Then Exit For
                frm.WANDERMONSTER(1)
            Next
            Assert.InRange(paintMon(1, 37, 1), 1, 36)
            paintMon(1, 37, 1) = 0
            For n As Integer = 1 To 40
                If paintMon(1, 37, 1) <> 0 Then Exit For
                frm.WANDERMONSTER(2)
            Next
        End Using
        Assert.InRange(paintMon(1, 37, 1), 30, 134)
        Assert.NotEmpty(pastrMonster(paintMon(1, 37, 1)))
    End Sub

    <Fact>
    Public Sub PickUpAndDropMoveAnItemBetweenRoomAndInventory()
        Dim frm As frmMain = NewGame()
        MoveTo(frm, 37)
        Using New Dialogs(Dialogs.Input("1"))
            frm.btnPick.PerformClick()
        End Using
        Assert.Equal(220L, paintPlayer(20))
        Assert.Equal(0, paintRoomItem(1, 37, 1))
        Assert.Equal("1-Spade", frm.LstInventory.Items(0))
        Using New Dialogs(Dialogs.Input("1"))
            frm.PROCESSCOMMAND("D")
        End Using
        Assert.Equal(0L, paintPlayer(20))
        Assert.Equal(220, paintRoomItem(1, 37, 1))
    End Sub

    <Fact>
    Public Sub UsingAWeaponAnArmourAndAPotion()
        Dim frm As frmMain = NewGame()
        paintPlayer(20) = 2 : paintPlayer(21) = 51 : paintPlayer(22) = 150
        paintPlayer(9) = 10
        Using New Dialogs(Dialogs.Input("3"), Dialogs.Input("2"), Dialogs.Input("1"))
            frm.USEITEM()
            frm.USEITEM()
            frm.PROCESSCOMMAND("U")
        End Using
        Assert.Equal(20L, paintPlayer(9))
        Assert.Equal(51L, paintPlayer(4))
        Assert.Equal(2L, paintPlayer(3))
        Assert.Equal("Silver sword", frm.lblWeapon.Text)
        Assert.Equal(0L, paintPlayer(20))
    End Sub

    <Fact>
    Public Sub ExamineTheDoorPullTheLeverAndJumpOut()
        Dim frm As frmMain = NewGame()
        Click(frm.lstExamine, 3)
        Assert.Equal("Pull the lever", frm.lblOpt1.Text)
        Assert.True(frm.btnOpt1.Visible)
        Using New Dialogs(Dialogs.Input("1"))
            frm.btnOpt1.PerformClick()
            Assert.Equal(3, paintWest(1, 20))
            Assert.Equal(9, paintDOWN(1, 20))
            paintPlayer(20) = 206
            frm.USEITEM()
            Assert.Equal(4, paintMon(1, 19, 1))
            frm.PROCESSCOMMAND("DOWN")
        End Using
        Assert.Equal(19L, paintPlayer(14))
    End Sub

    <Fact>
    Public Sub ExamineByTypingAndByTheInventoryList()
        Dim frm As frmMain = NewGame()
        MoveTo(frm, 29)
        Using New Dialogs(Dialogs.Input("1"))
            frm.PROCESSCOMMAND("X")
        End Using
        Assert.Equal(201, paintRoomItem(1, 29, 1))
        Assert.Equal(500, paintRoomExam(1, 29, 1))
        paintPlayer(20) = 220
        frm.UPDATEDISPLAY()
        Click(frm.LstInventory, 0)
        Assert.Contains("A spade, good for digging.", frm.txtEvent.Text)
        MoveTo(frm, 2)
        Click(frm.lstExamine, frm.lstExamine.Items.IndexOf("Pilot seat"))
        paintPlayer(21) = 100
        frm.UPDATEDISPLAY()
        Click(frm.lstExamine, frm.lstExamine.Items.IndexOf("Short hand gun (Inventory)"))
        Assert.Contains("The short gun has 4 shots left.", frm.txtEvent.Text)
    End Sub

    <Fact>
    Public Sub MetalDoorOpensAndClosesOnBothSides()
        Dim frm As frmMain = NewGame()
        MoveTo(frm, 29)
        Using New Dialogs(Dialogs.Pick(1))
            frm.btnOpen.PerformClick()
        End Using
        Assert.Equal(5, paintSouth(1, 29))
        Assert.Equal(5, paintNorth(1, 38))
        Assert.Equal(502, paintRoomDesc2(1, 29))
        Using New Dialogs(Dialogs.Pick(1))
            frm.PROCESSCOMMAND("C")
        End Using
        Assert.Equal(4, paintSouth(1, 29))
        Assert.Equal(4, paintNorth(1, 38))
        Assert.Contains("South:Metal door", frm.lstExamine.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub WoodDoorOpensAndClosesAndThePlayerPasses()
        Dim frm As frmMain = NewGame()
        MoveTo(frm, 60)
        Using New Dialogs(Dialogs.Pick(2))
            frm.OPENOBJ()
        End Using
        Assert.Equal(28, paintEast(1, 60))
        Assert.Equal(28, paintWest(1, 61))
        frm.PROCESSCOMMAND("E")
        Assert.Equal(61L, paintPlayer(14))
        Using New Dialogs(Dialogs.Pick(1))
            frm.CLOSEOBJ()
        End Using
        Assert.Equal(29, paintWest(1, 61))
        Assert.Equal(29, paintEast(1, 60))
        Assert.Equal(548, paintRoomDesc2(1, 61))
        Assert.Contains("West:Wood door", frm.lstExamine.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub TrapdoorClosesToTheClosedCode()
        Dim frm As frmMain = NewGame()
        MoveTo(frm, 50)
        paintDOWN(1, 50) = 25 : paintUP(1, 59) = 25
        Using New Dialogs(Dialogs.Pick(1))
            frm.CLOSEOBJ()
        End Using
        Assert.Equal(24, paintDOWN(1, 50))
        Assert.Equal(24, paintUP(1, 59))
        Assert.Contains("Down:Trapdoor", frm.lstExamine.Items.Cast(Of String))
        frm.PROCESSCOMMAND("DOWN")
        Assert.Equal(50L, paintPlayer(14))
        Using New Dialogs(Dialogs.Pick(1))
            frm.OPENOBJ()
        End Using
        Assert.Contains("Down:Trapdoor (opened)", frm.lstExamine.Items.Cast(Of String))
        frm.PROCESSCOMMAND("DOWN")
        Assert.Equal(59L, paintPlayer(14))
    End Sub

    <Fact>
    Public Sub BreakingItemsAndTheControlPanelEndsTheGame()
        Dim frm As frmMain = NewGame()
        MoveTo(frm, 64)
        Using New Dialogs(Dialogs.Pick(1))
            frm.PROCESSCOMMAND("B")
        End Using
        Assert.Equal(215, paintRoomItem(1, 64, 1))
        Assert.Equal(2, paintRoomItem(1, 64, 2))
        MoveTo(frm, 2)
        Using objDialogs As New Dialogs(Dialogs.Pick(3))
            frm.btnBreak.PerformClick()
            Assert.Contains("frmMessage", objDialogs.Shown)
        End Using
        Assert.Contains("You get yourself electrocuted!!", frm.txtEvent.Text)
        Assert.False(frm.btnNorth.Enabled)
        Assert.False(frm.btnAttack.Enabled)
    End Sub

    <Fact>
    Public Sub NoHitPointsLeftIsGameOver()
        Dim frm As frmMain = NewGame()
        paintPlayer(9) = 0
        Using New Dialogs()
            frm.UPDATEDISPLAY()
        End Using
        Assert.Contains("Game Over!", frm.txtEvent.Text)
        Assert.False(frm.btnRest.Enabled)
    End Sub

    <Fact>
    Public Sub EnoughExpRaisesTheRankOnce()
        Dim frm As frmMain = NewGame()
        paintPlayer(2) = 300
        Using objDialogs As New Dialogs()
            frm.UPDATEDISPLAY()
            frm.UPDATEDISPLAY()
            Assert.Equal({"frmRankUp"}, objDialogs.Shown.ToArray())
        End Using
        Assert.Equal(9L, paintPlayer(1))
        Assert.Equal("Novice", frm.lblCRank.Text)
    End Sub

    <Fact>
    Public Sub PlacingTheFiveStonesCompletesTheMission()
        Dim frm As frmMain = NewGame()
        MoveTo(frm, 81)
        paintPlayer(7) = 5
        paintPlayer(20) = 218
        Click(frm.lstExamine, 0)
        Assert.Equal(24, paintRoomOption(1, 81, 1))
        Using objDialogs As New Dialogs()
            frm.PROCESSCOMMAND("1")
            Assert.Contains("frmComplete", objDialogs.Shown)
        End Using
        Assert.Equal(1, paintSpecial(15))
        Assert.Contains("Special missions completed: 1 of 3", frm.txtEvent.Text)
        Assert.False(frm.btnNorth.Enabled)
    End Sub

    <Fact>
    Public Sub HelpWordsAnswerInTheEventBox()
        Dim frm As frmMain = NewGame()
        For Each strWord As String In {"HELP", "FLY", "OK", "READ", "INVENTORY", "WALKTHRU", "RUN"}
            Type(frm, strWord)
            If strWord = "FLY" Or strWord = "OK" Then Type(frm, strWord, Keys.Return)
            Assert.Contains("[" & strWord & "]", frm.txtEvent.Text)
        Next
    End Sub
End Class

Public Class MovementRuleTests

    <Fact>
    Public Sub ValidatedirectionRefusesWallsDoorsAndRivers()
        Dim frm As frmMain = NewGame()
        frm.VALIDATEDIRECTION(0)
        Assert.Equal("You cannot go that way!", pstrDisplay)
        frm.VALIDATEDIRECTION(4)
        Assert.Contains("without first opening it", pstrDisplay)
        frm.VALIDATEDIRECTION(29)
        Assert.Equal("You need to open the wood door first.", pstrDisplay)
        frm.VALIDATEDIRECTION(24)
        Assert.Equal("You need to open the trap door first.", pstrDisplay)
        frm.VALIDATEDIRECTION(205)
        Assert.Equal("You cannot go that way!", pstrDisplay)
        frm.VALIDATEDIRECTION(16)
        Assert.Equal(24L, paintPlayer(9))
        frm.VALIDATEDIRECTION(7)
        Assert.Equal("", pstrDisplay)
    End Sub

    <Fact>
    Public Sub EndlessFieldTakesThePlayerToTheHutAsANewRoom()
        Dim frm As frmMain = NewGame()
        MoveTo(frm, 75)
        paintMon(1, 50, 1) = 20
        frm.PROCESSCOMMAND("E")
        Assert.Equal(50L, paintPlayer(14))
        Assert.Equal(paintMonHP(20), paintCMon(1))
        Assert.Contains("* The hut *", frm.txtEvent.Text)
    End Sub

    <Fact>
    Public Sub ReplacedoorWritesTheMirrorSlotOfEveryDiagonal()
        Dim frm As frmMain = NewGame()
        paintPlayer(14) = 47
        For intPos As Integer = 5 To 8
            paintTempItempos(1) = intPos
            pintResponse = 1
            frm.REPLACEDOOR(30 + intPos)
        Next
        Assert.Equal(35, paintSE(1, 37))
        Assert.Equal(36, paintSW(1, 39))
        Assert.Equal(37, paintNE(1, 55))
        Assert.Equal(38, paintNW(1, 57))
    End Sub
End Class
