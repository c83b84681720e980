<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The tests share the module's global arrays and HOF.DAT in the working directory, so they run one
''' at a time.
''' </summary>
Public Class HallOfFameTests

    <Fact>
    Public Sub TitleReadsBackTheTableThatUpdatehsfileWrites()
        File.Delete("HOF.DAT")
        Dim n As Integer
        ' Each place gets distinct values, so a misplaced line shows up. For example, place 5
        ' scores 1000 - 500 = 500, and place 2 gets paintHOF4 = 14.
        For n = 1 To 5
            pastrHOF(n) = "P" & n : pastrHOFRank(n) = "Novice"
            paintHOF(n) = 1000 - n * 100 : paintHOF2(n) = n : paintHOF3(n) = n * 10 : paintHOF4(n) = n * 7
        Next
        Dim frm As New frmMain
        frm.UPDATEHSFILE()
        Assert.True(File.Exists("HOF.DAT"))
        ' The file's first line must not be the plain "P1,Novice", so the test checks that the
        ' table is not stored as plain text.
        Assert.NotEqual("P1,Novice", File.ReadAllLines("HOF.DAT")(0))

        Dim title As New frmTitle
        ' These two values are overwritten so that the later asserts prove LOADHOF restored them
        ' from the file.
        pastrHOF(1) = "" : paintHOF(5) = 0
        title.LOADHOF()
        Assert.Equal("P1", pastrHOF(1))
        Assert.Equal("Novice", pastrHOFRank(3))
        Assert.Equal(500L, paintHOF(5))
        Assert.Equal(4L, paintHOF2(4))
        Assert.Equal(30L, paintHOF3(3))
        Assert.Equal(14L, paintHOF4(2))
        File.Delete("HOF.DAT")
    End Sub

    <Fact>
    Public Sub TitleWithoutAFileHasAnEmptyTable()
        File.Delete("HOF.DAT")
        ' These stale values must be cleared by LOADHOF even though no file exists.
        pastrHOF(1) = "Old" : paintHOF(1) = 99
        Dim title As New frmTitle
        title.LOADHOF()
        Assert.Equal("", pastrHOF(1))
        Assert.Equal(0L, paintHOF(1))
    End Sub
End Class
