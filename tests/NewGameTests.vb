''' <summary>
''' Starts a game through the real startup dialogs and checks what the first room shows, then checks
''' typed movement. The first test answers the title screen and two name entries, so frmEntry is
''' expected twice before two frmMessage dialogs. The second test expects paintPlayer(14) to stay at
''' 11 when West is refused.
''' </summary>
Public Class NewGameTests

    <Fact>
    Public Sub NewGameShowsTheStartRoom()
        Dim frm As New frmMain
        Dim objDialogs As New Dialogs(Dialogs.Title(1), Dialogs.Entry(""), Dialogs.Entry("Tester"))
        frm.Show()
        objDialogs.Dispose()
        Assert.Equal({"frmTitle", "frmEntry", "frmEntry", "frmMessage", "frmMessage"}, objDialogs.Shown.ToArray())
        Assert.Equal("Tester", frm.lblName.Text)
        Assert.Equal("Inside the plane", frm.lblDesc.Text)
        Assert.Contains("Obvious Exits:", frm.rtxtDesc.Text)
        Assert.Contains("North, South, West", frm.rtxtDesc.Text)
        Assert.Equal("25", frm.lblHpoint.Text)
        Assert.Equal(0, frm.LstInventory.Items.Count)
        Assert.Contains("West:Emergency exit door", frm.lstExamine.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub TypedMoveGoesToTheNextRoomAndARefusedOneSaysWhy()
        Dim frm As frmMain = NewGame()
        frm.PROCESSCOMMAND("N")
        Assert.Equal(11L, paintPlayer(14))
        Assert.Equal("Front of the plane", frm.lblDesc.Text)
        frm.PROCESSCOMMAND("GO WEST")
        Assert.Equal(11L, paintPlayer(14))
        Assert.Contains("You cannot go that way!", frm.txtEvent.Text)
    End Sub
End Class
