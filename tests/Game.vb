''' <summary>Starts a new game through the program's own INITIALDATA and NEWGAME.</summary>
Public Module Game
    Public Function NewGame(Optional ByVal vstrName As String = "Tester") As frmMain
        Dim frm As New frmMain
        frm.CreateControl()
        Using objDialogs As New Dialogs(Dialogs.Entry(vstrName))
            frm.INITIALDATA()
            frm.NEWGAME()
            frm.UPDATEDISPLAY()
        End Using
        Return frm
    End Function
End Module
