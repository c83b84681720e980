''' <summary>
''' Covers saving, loading, file encryption, exit confirmation, the hall of fame and the trader,
''' using files in the current directory. SavedGame builds one known state (room 29, metal door
''' open, two carried items, a few flags) and saves it; the load tests alter some of those values
''' before loading, so AssertRestored passing shows they came back from the file. The crypt test
''' round-trips seeded random files of 5 and 4100 bytes and expects every byte back. In TraderTests
''' the coins go from 100, minus 20 for the lotion, plus 5 for selling it, leaving 85.
''' </summary>
Public Class SaveLoadTests

    ''' <summary>A game in room 29 with its metal door open and two items carried, saved.</summary>
    Private Function SavedGame(ByVal vstrName As String) As frmMain
        File.Delete(vstrName & ".ADV")
        Dim frm As frmMain = NewGame(vstrName)
        MoveTo(frm, 29)
        Using New Dialogs(Dialogs.Pick(1), Dialogs.Press("Yes"))
            frm.OPENOBJ()
            paintPlayer(20) = 220 : paintPlayer(21) = 208
            paintSpecial(9) = 4
            pablnMonEncounter(11) = True
            frm.UPDATEDISPLAY()
            frm.btnSaveGame.PerformClick()
        End Using
        Return frm
    End Function

    Private Sub AssertRestored(ByVal frm As frmMain)
        Assert.Equal(29L, paintPlayer(14))
        Assert.Equal(5, paintSouth(1, 29))
        Assert.Equal(5, paintNorth(1, 38))
        Assert.Equal(208L, paintPlayer(21))
        Assert.Equal(4, paintSpecial(9))
        Assert.True(pablnMonEncounter(11))
        Assert.Equal("Rear of the plane", frm.lblDesc.Text)
        Assert.Equal("2-Flute", frm.LstInventory.Items(1))
    End Sub

    <Fact>
    Public Sub SaveAsksFirstAndWritesAnEncryptedFile()
        File.Delete("Nosave.ADV")
        Dim frm As frmMain = NewGame("Nosave")
        Using New Dialogs(Dialogs.Press("No"))
            frm.btnSaveGame.PerformClick()
        End Using
        Assert.False(File.Exists("Nosave.ADV"))
        SavedGame("Saver")
        Assert.True(File.Exists("Saver.ADV"))
        Assert.DoesNotContain("Saver", File.ReadAllText("Saver.ADV"))
    End Sub

    <Fact>
    Public Sub CryptGivesBackEveryByteOfShortAndOddSizedFilesAndTakesLongPasswords()
        For Each intLength As Integer In {5, 4100}
            Dim abytPlain(intLength - 1) As Byte
            Call New Random(intLength).NextBytes(abytPlain)
            File.WriteAllBytes("Plain.tmp", abytPlain)
            For Each strWay As String In {"encrypt", "decrypt"}
                Dim objCrypt As New crypt(strWay)
                objCrypt.filetoopen = If(strWay = "encrypt", "Plain.tmp", "Cipher.tmp")
                objCrypt.filetosave = If(strWay = "encrypt", "Cipher.tmp", "Back.tmp")
                objCrypt.password = "Y7956895"
                Using New Dialogs()
                    objCrypt.cryptIt()
                End Using
            Next
            Assert.Equal(abytPlain, File.ReadAllBytes("Back.tmp"))
        Next
        Dim objKey As New make_key("Y7956895 and more")
        Assert.NotEqual(New make_key("Y7956895").MakeKey(), objKey.MakeKey())
        Assert.Equal(objKey.MakeKey(), objKey.Create())
    End Sub

    <Fact>
    Public Sub LoadGameButtonRestoresTheSavedGame()
        Dim frm As frmMain = SavedGame("Loader")
        MoveTo(frm, 20)
        paintPlayer(21) = 0 : paintSouth(1, 29) = 4 : paintSpecial(9) = 0 : pablnMonEncounter(11) = False
        Using objDialogs As New Dialogs(Dialogs.Press("Yes"), Dialogs.OpenFile("Loader.ADV"))
            frm.btnLoadGame.PerformClick()
            Assert.Single(objDialogs.Shown.Where(Function(strName) strName = "MessageBoxForm"))
        End Using
        AssertRestored(frm)
    End Sub

    <Fact>
    Public Sub TitleLoadGameRestoresTheSavedGameAndEscStartsANewOne()
        SavedGame("Titler")
        paintPlayer(21) = 0 : paintSouth(1, 29) = 4
        Dim frm As New frmMain
        Using New Dialogs(Dialogs.Title(2), Dialogs.OpenFile("Titler.ADV"))
            frm.Show()
        End Using
        AssertRestored(frm)
        frm = New frmMain
        Using New Dialogs(Dialogs.Title(2), Dialogs.Press("Cancel"), Dialogs.Entry("Fresh"))
            frm.Show()
        End Using
        Assert.Equal(20L, paintPlayer(14))
        Assert.Equal(0L, paintPlayer(21))
        Assert.Equal("Fresh", pstrPlayername)
    End Sub

    <Fact>
    Public Sub ExitConfirmsAndKeepsTheBestScoreInTheHallOfFame()
        File.Delete("HOF.DAT")
        Dim frm As frmMain = NewGame("Exiter")
        Using New Dialogs(Dialogs.Press("No"))
            frm.btnExit.PerformClick()
        End Using
        Assert.False(File.Exists("HOF.DAT"))
        Assert.Equal("Exiter", frm.lblName.Text)

        paintPlayer(16) = 5
        frm.UPDATEDISPLAY()
        Dim strTable As String = ""
        Using New Dialogs(Dialogs.Press("Yes"), Sub(title As Form)
                                                     CType(title, frmTitle).btnHighScores.PerformClick()
                                                     strTable = CType(title, frmTitle).lblHOF.Text
                                                     CType(title, frmTitle).btnNewGame.PerformClick()
                                                 End Sub, Dialogs.Entry("Exiter"))
            frm.btnExit.PerformClick()
        End Using
        Assert.True(File.Exists("HOF.DAT"))
        Assert.Contains("Exiter", strTable)
        Dim lngBest As Long = paintHOF(1)
        Assert.True(lngBest > 290)

        Using New Dialogs(Dialogs.Press("Yes"), Dialogs.Title(1), Dialogs.Entry("Exiter"))
            frm.Close()
        End Using
        Assert.Equal(lngBest, paintHOF(1))
        Assert.Equal("", pastrHOF(2))
        File.Delete("HOF.DAT")
    End Sub

    <Fact>
    Public Sub ClosingTheWindowAsksFirst()
        Dim frm As frmMain = NewGame()
        Using New Dialogs(Dialogs.Press("No"))
            frm.Close()
        End Using
        Assert.True(frm.Visible)
        Assert.False(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub AReturningPlayerWhoClimbsMovesTheRowsBelowUp()
        Dim frm As frmMain = NewGame("P")
        Dim astrName() As String = {"", "A", "B", "C", "P", "D"}
        Dim alngScore() As Long = {0, 900, 700, 500, 300, 100}
        For n As Integer = 1 To 5
            pastrHOF(n) = astrName(n) : paintHOF(n) = alngScore(n)
        Next
        paintPlayer(8) = 800
        frm.SETHIGHSCORE()
        Assert.Equal({"A", "P", "B", "C", "D"}, pastrHOF.Skip(1).Take(5).ToArray())
        Assert.Equal({900L, 800L, 700L, 500L, 100L}, paintHOF.Skip(1).Take(5).ToArray())
        File.Delete("HOF.DAT")
    End Sub
End Class

Public Class TraderTests

    <Fact>
    Public Sub TraderBuysAndSellsAtTheLevelsPriceAndSaysSo()
        Dim frm As frmMain = NewGame()
        paintPlayer(5) = 100
        Dim strCoins As String = ""
        Using objDialogs As New Dialogs(Sub(f As Form)
                                            Dim t As frmTrader = CType(f, frmTrader)
                                            t.btnBuy.PerformClick()
                                            For Each btn As Button In {t.btnWeapon, t.btnSpell, t.btnArmour}
                                                btn.PerformClick()
                                                Assert.True(t.lstItem.Items.Count > 0)
                                            Next
                                            t.btnWeapon.PerformClick()
                                            t.lstItem.SelectedIndex = 39
                                            t.btnConfirm.PerformClick()
                                            t.btnPotion.PerformClick()
                                            t.lstItem.SelectedIndex = 0
                                            t.btnConfirm.PerformClick()
                                            t.btnSell.PerformClick()
                                            t.lstItem.SelectedIndex = 0
                                            t.btnConfirm.PerformClick()
                                            strCoins = t.lblPlayerCoin.Text
                                            t.btnExit.PerformClick()
                                        End Sub)
            frm.TRADER()
            Assert.Equal("Insufficient Gold Coins!", objDialogs.Messages(0).Split(":"c)(0))
            Assert.StartsWith("BUY: You bought Healing lotion at 20 Gold Coins", objDialogs.Messages(1))
            Assert.StartsWith("SELL: You sold Healing lotion at 5 Gold Coins", objDialogs.Messages(2))
        End Using
        Assert.Equal(0L, paintPlayer(20))
        Assert.Equal("85", strCoins)
    End Sub
End Class
