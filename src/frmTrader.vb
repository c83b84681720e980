' Runs a shop window where the player buys items from four fixed catalogue ranges and sells items
' from inventory slots 20 to 30 of paintPlayer, with slot 5 holding gold. The text of lblStatus,
' "BUY" or "SELL", is the mode that the selection and confirm handlers branch on. Group buttons
' set intItemGroup and fill the list, selecting a row sets intItemNumber and shows the price, and
' confirm applies the trade. Buy prices are the paintItemCoin base price times decInflation, which
' is set on load, and sell prices are a quarter of the base price.
Imports System.Windows.Forms
Public Class frmTrader


    ''' <summary>
    ''' intItemNumber is the item index of the current selection; intItemGroup picks which catalogue
    ''' range TABULATELIST shows and how list rows map back to item numbers.
    ''' </summary>
    Dim intItemNumber, intItemGroup As Integer
    ''' <summary>
    ''' Multiplier on buy prices only; selling ignores it.
    ''' </summary>
    Dim decInflation As Decimal

    Private Sub frmTrader_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        DISPLAYCLEAR()
        ' paintPlayer(15) picks the buy price multiplier, so a base price of 100 costs 320 at
        ' value 3. Values outside 1 to 7 leave decInflation at its starting zero.
        Select Case paintPlayer(15)
            Case 1
                decInflation = 1
            Case 2
                decInflation = 1.4D
            Case 3
                decInflation = 3.2D
            Case 4
                decInflation = 5
            Case 5
                decInflation = 7
            Case 6
                decInflation = 7.5D
            Case 7
                decInflation = 7.5D
        End Select
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnBuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuy.Click

        ' Enters buy mode: the list stays empty until a group button is pressed, and confirm stays
        ' hidden until a row is chosen.
        lstItem.Items.Clear()
        lblItem.Text = ""
        lblCoin.Text = ""
        lblDesc.Text = ""
        btnConfirm.Text = "CONFIRM BUY the selected item!"
        btnConfirm.Visible = False
        lblStatus.Text = "BUY"
        lblStatus.ForeColor = Color.Blue
        btnPotion.Enabled = True
        btnWeapon.Enabled = True
        btnSpell.Enabled = True
        btnArmour.Enabled = True
    End Sub

    Public Sub TABULATELIST()
        Dim intCnt As Integer
        lstItem.Items.Clear()
        ' Each group lists a contiguous run of item indices; lstItem_SelectedIndexChanged adds the
        ' same starting offset back to the row index, so both places must change together.
        Select Case intItemGroup
            Case 1 'Standard potion
                For intCnt = 150 To 177
                    lstItem.Items.Add(pastrItem(intCnt))
                Next
            Case 2
                For intCnt = 1 To 40
                    lstItem.Items.Add(pastrItem(intCnt))
                Next
            Case 3
                For intCnt = 100 To 115
                    lstItem.Items.Add(pastrItem(intCnt))
                Next
            Case 4
                For intCnt = 51 To 69
                    lstItem.Items.Add(pastrItem(intCnt))
                Next
        End Select
        lstItem.Focus()
    End Sub

    Private Sub lstItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstItem.SelectedIndexChanged

        If lblStatus.Text = "BUY" Then
            btnConfirm.Text = "CONFIRM BUY the selected item!"

            Select Case intItemGroup
                Case 1
                    ' Row 3 in the potion group maps to item 153.
                    intItemNumber = lstItem.SelectedIndex + 150
                Case 2
                    intItemNumber = lstItem.SelectedIndex + 1
                Case 3
                    intItemNumber = lstItem.SelectedIndex + 100
                Case 4
                    intItemNumber = lstItem.SelectedIndex + 51
            End Select
        Else
            btnConfirm.Text = "CONFIRM SELL the selected item!"
            ' Sell rows match inventory slots one to one because the list is filled from slot 20
            ' in order, so row 2 is slot 22.
            intItemNumber = CInt(paintPlayer(lstItem.SelectedIndex + 20))
        End If

        '---CRUCIAL STEP (MAIN'S A BETTER METHOD TO RE-VERIFY ITEM ID CONNECTION---
        lblItem.Text = pastrItem(intItemNumber)

        If lblStatus.Text = "BUY" Then
            ' N0 gives a whole number with group separators; a base price of 150 at multiplier 1.4
            ' shows 210.
            lblCoin.Text = "at " & (decInflation * paintItemCoin(intItemNumber)).ToString("N0") & " Gold Coins"

            lblDesc.Text = pastrItemExam(intItemNumber)
        Else

            ' Sellers get a quarter of the base price, so a base price of 200 shows 50.
            lblCoin.Text = "at " & (0.25 * paintItemCoin(intItemNumber)).ToString("N0") & " Gold Coins"
            lblStatus.Text = "SELL"
        End If

        ' Items priced 0 keep confirm hidden, so they cannot be bought or sold.
        If paintItemCoin(intItemNumber) = 0 Then
            btnConfirm.Visible = False
        Else
            btnConfirm.Visible = True
        End If


    End Sub

    Private Sub btnSell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSell.Click
        Dim intCnt As Integer

        lstItem.Items.Clear()
        lblItem.Text = ""
        lblCoin.Text = ""
        lblDesc.Text = ""
        btnConfirm.Text = "CONFIRM SELL the selected item!"
        btnConfirm.Visible = False
        ' An empty first slot means an empty inventory, since selling keeps slots packed from slot
        ' 20; the mode is not switched in that case.
        If paintPlayer(20) = 0 Then
            lblStatus.Text = "Nothing to Se11!"
            Exit Sub
        End If
        lblStatus.Text = "SELL"
        lblStatus.ForeColor = Color.Red
        ' Group buttons are disabled so TABULATELIST cannot replace the inventory list while
        ' selling.
        btnPotion.Enabled = False
        btnWeapon.Enabled = False
        btnSpell.Enabled = False
        btnArmour.Enabled = False


        For intCnt = 20 To 30
            ' Stops at the first empty slot; each slot holds an item index used to look up its
            ' name.
            If paintPlayer(intCnt) = 0 Then Exit For
            lstItem.Items.Add(pastrItem(CInt(paintPlayer(intCnt))))
        Next
        lstItem.Focus()


    End Sub

    'This is to confirm
    Private Sub btnConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfirm.Click
        Dim intCnt As Integer
        Dim strMessage As String
        Dim frmB As frmMessage
        Dim frmC As frmMessage
        ' The status label text doubles as the mode flag.
        Select Case lblStatus.Text
            Case "BUY"

                ' Compares gold against the inflated price, the same amount deducted below.
                If paintPlayer(5) < decInflation * (paintItemCoin(intItemNumber)) Then
                    frmC = New frmMessage

                    pstrMtitle = "Insufficient Gold Coins!"
                    pstrDisplay = "You have not enough gold coins to buy the selected Item !"
                    frmC.ShowDialog()
                    Exit Sub
                End If

                ' Slot 30 is the last of eleven inventory slots, so when it is filled there is no
                ' free slot. Nothing compares as the element type's default, the same zero that
                ' marks an empty slot.
                If paintPlayer(30) <> Nothing Then
                    frmB = New frmMessage
                    pstrMtitle = "INVENTORY LIMITS"
                    pstrDisplay = "Your inventory holding limits are reached!"
                    frmB.ShowDialog()
                    Exit Sub
                End If

                strMessage = "You bought " & lblItem.Text & " " & lblCoin.Text & vbCrLf
                'gold coins deductions:
                paintPlayer(5) -= paintItemCoin(intItemNumber) * decInflation
                lblPlayerCoin.Text = paintPlayer(5).ToString("N0")

                Dim newItemCnt As Integer
                newItemCnt = 20 'Prepare to go thru the inventory loop
                ' Finds the first empty slot; the full check above ensures one exists at or before
                ' slot 30.
                Do Until paintPlayer(newItemCnt) = Nothing
                    newItemCnt += 1
                Loop
                paintPlayer(newItemCnt) = intItemNumber


                btnConfirm.Text = "CONFIRM BUY the selected item again!"
                If paintPlayer(30) <> Nothing Then
                    strMessage &= "After this buy, you are currently holding maximum limits of your inventory."
                End If
                Dim frmBuyMessage As New frmMessage
                pstrMtitle = "BUY"
                pstrDisplay = strMessage
                frmBuyMessage.ShowDialog()
            Case "SELL"
                btnConfirm.Visible = False
                Dim strMess As String
                strMess = "You sold " & lblItem.Text & " " & lblCoin.Text
                Dim frmSellMessage As New frmMessage
                pstrMtitle = "SELL"
                pstrDisplay = strMess
                frmSellMessage.ShowDialog()

                ' The gold credit uses the same quarter rate shown in lblCoin.
                paintPlayer(5) += 0.25 * paintItemCoin(intItemNumber)
                lblPlayerCoin.Text = paintPlayer(5).ToString("N0")

                'then, deduce the selected item
                paintPlayer(lstItem.SelectedIndex + 20) = Nothing

                'shift the inventory up one position
                intCnt = lstItem.SelectedIndex + 20
                ' Shifts later slots up to keep the inventory packed, which the list filling and
                ' the buy slot search rely on; selling slot 22 moves 23 into 22 and so on until 30
                ' moves into 29, then slot 30 is cleared.
                Do Until intCnt = 30
                    paintPlayer(intCnt) = paintPlayer(intCnt + 1)
                    intCnt += 1
                Loop
                paintPlayer(30) = Nothing

                ' The list is rebuilt so rows line up with slots again; no row is selected
                ' afterward, so confirm stays hidden until a new choice.
                btnConfirm.Visible = False
                lstItem.Items.Clear()
                'REGENERATE INVENTORY LIST
                For intCnt = 20 To 30
                    If paintPlayer(intCnt) = Nothing Then Exit For
                    lstItem.Items.Add(pastrItem(CInt(paintPlayer(intCnt))))
                Next
        End Select
        lstItem.Focus()
    End Sub

    Public Sub DISPLAYCLEAR()
        lstItem.Items.Clear()
        lblStatus.Text = ""
        lblDesc.Text = ""
        lblItem.Text = ""
        lblCoin.Text = ""
        ' Shows the player's gold from slot 5.
        lblPlayerCoin.Text = paintPlayer(5).ToString("N0")
    End Sub

    Private Sub btnPotion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPotion.Click
        ' Potion group, items 150 to 177.
        intItemGroup = 1
        TABULATELIST()

    End Sub

    Private Sub btnWeapon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWeapon.Click
        intItemGroup = 2
        TABULATELIST()

    End Sub

    Private Sub btnSpell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpell.Click
        intItemGroup = 3
        TABULATELIST()

    End Sub

    Private Sub btnArmour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArmour.Click
        intItemGroup = 4
        TABULATELIST()

    End Sub

End Class
