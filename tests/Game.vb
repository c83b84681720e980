''' <summary>Starts the game as a player does: the main window shows the title, and New Game runs.</summary>
Public Module Game
    Public Function NewGame(Optional ByVal vstrName As String = "Tester") As frmMain
        Dim frm As New frmMain
        Using New Dialogs(Dialogs.Title(1), Dialogs.Entry(vstrName))
            frm.Show()
        End Using
        Return frm
    End Function

    ''' <summary>Puts the player into a room of level 1, its monsters at full health.</summary>
    Public Sub MoveTo(ByVal frm As frmMain, ByVal vintRoom As Integer)
        paintPlayer(14) = vintRoom
        For i As Integer = 1 To 8
            paintCMon(i) = paintMonHP(paintMon(1, vintRoom, i))
        Next
        frm.UPDATEDISPLAY()
    End Sub

    ''' <summary>Makes the player strong enough to win every fight of level 1 in one blow.</summary>
    Public Sub MakeStrong()
        paintPlayer(11) = 1000
        paintPlayer(9) = 5000
        paintPlayer(10) = 5000
    End Sub

    ''' <summary>Clicks an entry of a list box of the main window.</summary>
    Public Sub Click(ByVal lst As ListBox, ByVal vintIndex As Integer)
        lst.SelectedIndex = vintIndex
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lst, {EventArgs.Empty})
    End Sub

    ''' <summary>Types a word into the command box, as txtKeypress_KeyUp sees it.</summary>
    Public Sub Type(ByVal frm As frmMain, ByVal vstrText As String, Optional ByVal vkey As Keys = Keys.Space)
        frm.txtKeypress.Text = vstrText
        GetType(Control).GetMethod("OnKeyUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.txtKeypress, {New KeyEventArgs(vkey)})
    End Sub
End Module
